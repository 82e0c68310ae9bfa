Partial Class DB등록
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에 필요합니다. "

    Friend WithEvents bt업데이트 As System.Windows.Forms.Button
    Friend WithEvents btn다시읽기 As System.Windows.Forms.Button
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents rd파일저장 As System.Windows.Forms.RadioButton
    Friend WithEvents bt메일전송 As System.Windows.Forms.Button
    Friend WithEvents lb파일저장경로 As System.Windows.Forms.Label
    Friend WithEvents bt파일저장실행 As System.Windows.Forms.Button
    Friend WithEvents bt저장경로 As System.Windows.Forms.Button
    Friend WithEvents bt신규등록실행 As System.Windows.Forms.Button
    Friend WithEvents lbl이메일주소 As System.Windows.Forms.Label
    Friend WithEvents tp수정 As System.Windows.Forms.TabPage
    Friend WithEvents tbPWD수정전 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbDB이름수정전 As System.Windows.Forms.TextBox
    Friend WithEvents tbID수정전 As System.Windows.Forms.TextBox
    Friend WithEvents btDB서버업데이트 As System.Windows.Forms.Button
    Friend WithEvents cbDB서버수정전 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents bt서버확인local As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPWD수정후 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cbDB서버수정후 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tbDB이름수정후 As System.Windows.Forms.TextBox
    Friend WithEvents tbID수정후 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nud웹주문수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tp차단 As System.Windows.Forms.TabPage
    Friend WithEvents bt오프라인 As System.Windows.Forms.Button
    Friend WithEvents lb상태값 As System.Windows.Forms.Label
    Friend WithEvents btn상태확인 As System.Windows.Forms.Button
    Friend WithEvents bt차단해지 As System.Windows.Forms.Button
    Friend WithEvents tb구분 As System.Windows.Forms.TextBox
    Friend WithEvents bt구분찾기 As System.Windows.Forms.Button
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents gbWEBID정보 As System.Windows.Forms.GroupBox
    Friend WithEvents tbWEBID데이타베이스 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBID데이타소스 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBIDDB아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBID사업번호 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBID상호 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBID As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
#End Region

End Class
