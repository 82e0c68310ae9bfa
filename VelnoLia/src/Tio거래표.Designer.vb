<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tio거래표
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tio거래표))
        Me.bt미리보기 = New System.Windows.Forms.Button
        Me.bt인터넷팩스 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt양식변경날짜란 = New System.Windows.Forms.Button
        Me.gb출력방법 = New System.Windows.Forms.GroupBox
        Me.gb합계금액란 = New System.Windows.Forms.GroupBox
        Me.rd출고액 = New System.Windows.Forms.RadioButton
        Me.rd합계금액공란 = New System.Windows.Forms.RadioButton
        Me.rd총잔액 = New System.Windows.Forms.RadioButton
        Me.ck적요세액란인쇄 = New System.Windows.Forms.CheckBox
        Me.ck품목란두줄인쇄 = New System.Windows.Forms.CheckBox
        Me.ck2회반복인쇄 = New System.Windows.Forms.CheckBox
        Me.ck수량란박스인쇄 = New System.Windows.Forms.CheckBox
        Me.ck도트1회 = New System.Windows.Forms.CheckBox
        Me.bt여백환경 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rd매출과세면세광고 = New System.Windows.Forms.RadioButton
        Me.rd거래처비고2 = New System.Windows.Forms.RadioButton
        Me.rd회사등록계좌 = New System.Windows.Forms.RadioButton
        Me.rd사원비고인쇄 = New System.Windows.Forms.RadioButton
        Me.rd매출정보광고 = New System.Windows.Forms.RadioButton
        Me.rd잔액정보인쇄 = New System.Windows.Forms.RadioButton
        Me.rd회사등록광고 = New System.Windows.Forms.RadioButton
        Me.rd거래명세표대표비고 = New System.Windows.Forms.RadioButton
        Me.rd광고인쇄안함 = New System.Windows.Forms.RadioButton
        Me.bt양식변경품목란 = New System.Windows.Forms.Button
        Me.ck미수금액표시 = New System.Windows.Forms.CheckBox
        Me.ck수량란단위인쇄 = New System.Windows.Forms.CheckBox
        Me.ck단가금액인쇄 = New System.Windows.Forms.CheckBox
        Me.gbSelFrm = New System.Windows.Forms.GroupBox
        Me.cb양식지 = New System.Windows.Forms.ComboBox
        Me.rd기타주문양식 = New System.Windows.Forms.RadioButton
        Me.rd간이영수증 = New System.Windows.Forms.RadioButton
        Me.rd15라인 = New System.Windows.Forms.RadioButton
        Me.rd48라인 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rd자동 = New System.Windows.Forms.RadioButton
        Me.rd영수공란 = New System.Windows.Forms.RadioButton
        Me.rd청구 = New System.Windows.Forms.RadioButton
        Me.rd영수 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.bt공지123색상 = New System.Windows.Forms.Button
        Me.bt공지123폰트 = New System.Windows.Forms.Button
        Me.ck15광고3 = New System.Windows.Forms.CheckBox
        Me.bt더비 = New System.Windows.Forms.Button
        Me.ck15광고2 = New System.Windows.Forms.CheckBox
        Me.ck15광고1 = New System.Windows.Forms.CheckBox
        Me.tb광고3 = New System.Windows.Forms.TextBox
        Me.tb광고2 = New System.Windows.Forms.TextBox
        Me.tb광고1 = New System.Windows.Forms.TextBox
        Me.rd여백있을때만 = New System.Windows.Forms.RadioButton
        Me.rd항상 = New System.Windows.Forms.RadioButton
        Me.ck13라인광고인쇄 = New System.Windows.Forms.CheckBox
        Me.bt메일발송 = New System.Windows.Forms.Button
        Me.lb복수공급자선택 = New System.Windows.Forms.Label
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox
        Me.bt팩스도움말 = New System.Windows.Forms.Button
        Me.bt이메일도움말 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt휴대폰문자송신도움말 = New System.Windows.Forms.Button
        Me.bt휴대폰문자송신 = New System.Windows.Forms.Button
        Me.lb거래표날짜형식 = New System.Windows.Forms.Label
        Me.cb거래표날짜형식 = New System.Windows.Forms.ComboBox
        Me.lb품목정렬기준 = New System.Windows.Forms.Label
        Me.cb품목정렬기준 = New System.Windows.Forms.ComboBox
        Me.bt출고대장 = New System.Windows.Forms.Button
        Me.lb품목합산인쇄 = New System.Windows.Forms.Label
        Me.cb품목합산인쇄 = New System.Windows.Forms.ComboBox
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.ck일괄발행입금내역 = New System.Windows.Forms.CheckBox
        Me.gb출력방법.SuspendLayout()
        Me.gb합계금액란.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbSelFrm.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt미리보기
        '
        Me.bt미리보기.BackColor = System.Drawing.Color.Transparent
        Me.bt미리보기.Image = CType(resources.GetObject("bt미리보기.Image"), System.Drawing.Image)
        Me.bt미리보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt미리보기.Location = New System.Drawing.Point(416, 54)
        Me.bt미리보기.Name = "bt미리보기"
        Me.bt미리보기.Size = New System.Drawing.Size(120, 39)
        Me.bt미리보기.TabIndex = 2
        Me.bt미리보기.Text = "미리보기"
        Me.bt미리보기.UseVisualStyleBackColor = False
        '
        'bt인터넷팩스
        '
        Me.bt인터넷팩스.BackColor = System.Drawing.Color.Transparent
        Me.bt인터넷팩스.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인터넷팩스.ForeColor = System.Drawing.Color.Blue
        Me.bt인터넷팩스.Image = CType(resources.GetObject("bt인터넷팩스.Image"), System.Drawing.Image)
        Me.bt인터넷팩스.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인터넷팩스.Location = New System.Drawing.Point(416, 95)
        Me.bt인터넷팩스.Name = "bt인터넷팩스"
        Me.bt인터넷팩스.Size = New System.Drawing.Size(97, 39)
        Me.bt인터넷팩스.TabIndex = 1
        Me.bt인터넷팩스.Text = "인터넷팩스"
        Me.ToolTip1.SetToolTip(Me.bt인터넷팩스, "팩스오면은날짜기록을 -> Dr마스터->상단작은버튼(관리1)-> [팩스송신 전표처리]를 " & _
                "꼭 해주세요, 인터넷팩스 문의 02-0000-0000 (토요일. 일요일 휴) ")
        Me.bt인터넷팩스.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(416, 264)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 43)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(416, 12)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 39)
        Me.bt인쇄.TabIndex = 0
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt양식변경날짜란
        '
        Me.bt양식변경날짜란.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경날짜란.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경날짜란.Image = CType(resources.GetObject("bt양식변경날짜란.Image"), System.Drawing.Image)
        Me.bt양식변경날짜란.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경날짜란.Location = New System.Drawing.Point(16, 223)
        Me.bt양식변경날짜란.Name = "bt양식변경날짜란"
        Me.bt양식변경날짜란.Size = New System.Drawing.Size(119, 34)
        Me.bt양식변경날짜란.TabIndex = 167
        Me.bt양식변경날짜란.Text = "양식변경(날짜란)"
        Me.bt양식변경날짜란.UseVisualStyleBackColor = False
        '
        'gb출력방법
        '
        Me.gb출력방법.Controls.Add(Me.ck일괄발행입금내역)
        Me.gb출력방법.Controls.Add(Me.gb합계금액란)
        Me.gb출력방법.Controls.Add(Me.ck적요세액란인쇄)
        Me.gb출력방법.Controls.Add(Me.ck품목란두줄인쇄)
        Me.gb출력방법.Controls.Add(Me.ck2회반복인쇄)
        Me.gb출력방법.Controls.Add(Me.ck수량란박스인쇄)
        Me.gb출력방법.Controls.Add(Me.ck도트1회)
        Me.gb출력방법.Controls.Add(Me.bt여백환경)
        Me.gb출력방법.Controls.Add(Me.bt도움말)
        Me.gb출력방법.Controls.Add(Me.GroupBox4)
        Me.gb출력방법.Controls.Add(Me.bt양식변경품목란)
        Me.gb출력방법.Controls.Add(Me.ck미수금액표시)
        Me.gb출력방법.Controls.Add(Me.ck수량란단위인쇄)
        Me.gb출력방법.Controls.Add(Me.bt양식변경날짜란)
        Me.gb출력방법.Controls.Add(Me.ck단가금액인쇄)
        Me.gb출력방법.Controls.Add(Me.gbSelFrm)
        Me.gb출력방법.Controls.Add(Me.GroupBox2)
        Me.gb출력방법.Location = New System.Drawing.Point(12, 6)
        Me.gb출력방법.Name = "gb출력방법"
        Me.gb출력방법.Size = New System.Drawing.Size(392, 305)
        Me.gb출력방법.TabIndex = 168
        Me.gb출력방법.TabStop = False
        Me.gb출력방법.Text = "[출력 및 광고 옵션]"
        '
        'gb합계금액란
        '
        Me.gb합계금액란.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb합계금액란.Controls.Add(Me.rd출고액)
        Me.gb합계금액란.Controls.Add(Me.rd합계금액공란)
        Me.gb합계금액란.Controls.Add(Me.rd총잔액)
        Me.gb합계금액란.Location = New System.Drawing.Point(308, 126)
        Me.gb합계금액란.Name = "gb합계금액란"
        Me.gb합계금액란.Size = New System.Drawing.Size(76, 81)
        Me.gb합계금액란.TabIndex = 83
        Me.gb합계금액란.TabStop = False
        Me.gb합계금액란.Text = "합계금액인쇄"
        '
        'rd출고액
        '
        Me.rd출고액.Checked = True
        Me.rd출고액.Location = New System.Drawing.Point(6, 13)
        Me.rd출고액.Name = "rd출고액"
        Me.rd출고액.Size = New System.Drawing.Size(64, 24)
        Me.rd출고액.TabIndex = 81
        Me.rd출고액.TabStop = True
        Me.rd출고액.Text = "출고액"
        '
        'rd합계금액공란
        '
        Me.rd합계금액공란.Location = New System.Drawing.Point(6, 55)
        Me.rd합계금액공란.Name = "rd합계금액공란"
        Me.rd합계금액공란.Size = New System.Drawing.Size(55, 24)
        Me.rd합계금액공란.TabIndex = 80
        Me.rd합계금액공란.Text = "공란"
        '
        'rd총잔액
        '
        Me.rd총잔액.Location = New System.Drawing.Point(6, 34)
        Me.rd총잔액.Name = "rd총잔액"
        Me.rd총잔액.Size = New System.Drawing.Size(64, 24)
        Me.rd총잔액.TabIndex = 79
        Me.rd총잔액.Text = "총잔액"
        '
        'ck적요세액란인쇄
        '
        Me.ck적요세액란인쇄.Location = New System.Drawing.Point(16, 177)
        Me.ck적요세액란인쇄.Name = "ck적요세액란인쇄"
        Me.ck적요세액란인쇄.Size = New System.Drawing.Size(119, 16)
        Me.ck적요세액란인쇄.TabIndex = 175
        Me.ck적요세액란인쇄.Text = "적요세액란 인쇄"
        '
        'ck품목란두줄인쇄
        '
        Me.ck품목란두줄인쇄.Location = New System.Drawing.Point(16, 155)
        Me.ck품목란두줄인쇄.Name = "ck품목란두줄인쇄"
        Me.ck품목란두줄인쇄.Size = New System.Drawing.Size(119, 16)
        Me.ck품목란두줄인쇄.TabIndex = 174
        Me.ck품목란두줄인쇄.Text = "품목란 두줄 인쇄"
        '
        'ck2회반복인쇄
        '
        Me.ck2회반복인쇄.AutoSize = True
        Me.ck2회반복인쇄.Location = New System.Drawing.Point(16, 133)
        Me.ck2회반복인쇄.Name = "ck2회반복인쇄"
        Me.ck2회반복인쇄.Size = New System.Drawing.Size(90, 16)
        Me.ck2회반복인쇄.TabIndex = 173
        Me.ck2회반복인쇄.Text = "2회 반복인쇄"
        '
        'ck수량란박스인쇄
        '
        Me.ck수량란박스인쇄.Location = New System.Drawing.Point(16, 64)
        Me.ck수량란박스인쇄.Name = "ck수량란박스인쇄"
        Me.ck수량란박스인쇄.Size = New System.Drawing.Size(112, 16)
        Me.ck수량란박스인쇄.TabIndex = 172
        Me.ck수량란박스인쇄.Text = "수량란 박스인쇄"
        '
        'ck도트1회
        '
        Me.ck도트1회.Location = New System.Drawing.Point(16, 109)
        Me.ck도트1회.Name = "ck도트1회"
        Me.ck도트1회.Size = New System.Drawing.Size(119, 16)
        Me.ck도트1회.TabIndex = 171
        Me.ck도트1회.Text = "도트프린터 1회만"
        '
        'bt여백환경
        '
        Me.bt여백환경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt여백환경.Image = CType(resources.GetObject("bt여백환경.Image"), System.Drawing.Image)
        Me.bt여백환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt여백환경.Location = New System.Drawing.Point(308, 228)
        Me.bt여백환경.Name = "bt여백환경"
        Me.bt여백환경.Size = New System.Drawing.Size(75, 28)
        Me.bt여백환경.TabIndex = 170
        Me.bt여백환경.Text = "여백환경"
        Me.bt여백환경.UseVisualStyleBackColor = True
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(308, 263)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(75, 26)
        Me.bt도움말.TabIndex = 170
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.rd매출과세면세광고)
        Me.GroupBox4.Controls.Add(Me.rd거래처비고2)
        Me.GroupBox4.Controls.Add(Me.rd회사등록계좌)
        Me.GroupBox4.Controls.Add(Me.rd사원비고인쇄)
        Me.GroupBox4.Controls.Add(Me.rd매출정보광고)
        Me.GroupBox4.Controls.Add(Me.rd잔액정보인쇄)
        Me.GroupBox4.Controls.Add(Me.rd회사등록광고)
        Me.GroupBox4.Controls.Add(Me.rd거래명세표대표비고)
        Me.GroupBox4.Controls.Add(Me.rd광고인쇄안함)
        Me.GroupBox4.Location = New System.Drawing.Point(142, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(158, 191)
        Me.GroupBox4.TabIndex = 83
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "광고 인쇄 관련"
        '
        'rd매출과세면세광고
        '
        Me.rd매출과세면세광고.Location = New System.Drawing.Point(11, 166)
        Me.rd매출과세면세광고.Name = "rd매출과세면세광고"
        Me.rd매출과세면세광고.Size = New System.Drawing.Size(141, 19)
        Me.rd매출과세면세광고.TabIndex = 87
        Me.rd매출과세면세광고.Text = "매출과세/면세금액광고"
        '
        'rd거래처비고2
        '
        Me.rd거래처비고2.Location = New System.Drawing.Point(11, 148)
        Me.rd거래처비고2.Name = "rd거래처비고2"
        Me.rd거래처비고2.Size = New System.Drawing.Size(113, 16)
        Me.rd거래처비고2.TabIndex = 86
        Me.rd거래처비고2.Text = "거래처비고2인쇄"
        '
        'rd회사등록계좌
        '
        Me.rd회사등록계좌.Location = New System.Drawing.Point(11, 129)
        Me.rd회사등록계좌.Name = "rd회사등록계좌"
        Me.rd회사등록계좌.Size = New System.Drawing.Size(113, 16)
        Me.rd회사등록계좌.TabIndex = 85
        Me.rd회사등록계좌.Text = "회사계좌광고인쇄"
        '
        'rd사원비고인쇄
        '
        Me.rd사원비고인쇄.Location = New System.Drawing.Point(11, 110)
        Me.rd사원비고인쇄.Name = "rd사원비고인쇄"
        Me.rd사원비고인쇄.Size = New System.Drawing.Size(113, 16)
        Me.rd사원비고인쇄.TabIndex = 84
        Me.rd사원비고인쇄.Text = "사원비고인쇄"
        '
        'rd매출정보광고
        '
        Me.rd매출정보광고.Location = New System.Drawing.Point(11, 92)
        Me.rd매출정보광고.Name = "rd매출정보광고"
        Me.rd매출정보광고.Size = New System.Drawing.Size(113, 16)
        Me.rd매출정보광고.TabIndex = 83
        Me.rd매출정보광고.Text = "매출정보광고"
        '
        'rd잔액정보인쇄
        '
        Me.rd잔액정보인쇄.Location = New System.Drawing.Point(11, 73)
        Me.rd잔액정보인쇄.Name = "rd잔액정보인쇄"
        Me.rd잔액정보인쇄.Size = New System.Drawing.Size(113, 16)
        Me.rd잔액정보인쇄.TabIndex = 82
        Me.rd잔액정보인쇄.Text = "잔액정보인쇄"
        '
        'rd회사등록광고
        '
        Me.rd회사등록광고.Checked = True
        Me.rd회사등록광고.Location = New System.Drawing.Point(11, 17)
        Me.rd회사등록광고.Name = "rd회사등록광고"
        Me.rd회사등록광고.Size = New System.Drawing.Size(113, 16)
        Me.rd회사등록광고.TabIndex = 81
        Me.rd회사등록광고.TabStop = True
        Me.rd회사등록광고.Text = "회사등록광고"
        '
        'rd거래명세표대표비고
        '
        Me.rd거래명세표대표비고.Location = New System.Drawing.Point(11, 35)
        Me.rd거래명세표대표비고.Name = "rd거래명세표대표비고"
        Me.rd거래명세표대표비고.Size = New System.Drawing.Size(113, 16)
        Me.rd거래명세표대표비고.TabIndex = 79
        Me.rd거래명세표대표비고.Text = "거래명세표 대표비고"
        '
        'rd광고인쇄안함
        '
        Me.rd광고인쇄안함.Location = New System.Drawing.Point(11, 54)
        Me.rd광고인쇄안함.Name = "rd광고인쇄안함"
        Me.rd광고인쇄안함.Size = New System.Drawing.Size(113, 16)
        Me.rd광고인쇄안함.TabIndex = 78
        Me.rd광고인쇄안함.Text = "광고인쇄안함"
        '
        'bt양식변경품목란
        '
        Me.bt양식변경품목란.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경품목란.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경품목란.Image = CType(resources.GetObject("bt양식변경품목란.Image"), System.Drawing.Image)
        Me.bt양식변경품목란.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경품목란.Location = New System.Drawing.Point(16, 260)
        Me.bt양식변경품목란.Name = "bt양식변경품목란"
        Me.bt양식변경품목란.Size = New System.Drawing.Size(119, 34)
        Me.bt양식변경품목란.TabIndex = 169
        Me.bt양식변경품목란.Text = "양식변경(품목란)"
        Me.bt양식변경품목란.UseVisualStyleBackColor = False
        '
        'ck미수금액표시
        '
        Me.ck미수금액표시.Checked = True
        Me.ck미수금액표시.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck미수금액표시.Location = New System.Drawing.Point(16, 21)
        Me.ck미수금액표시.Name = "ck미수금액표시"
        Me.ck미수금액표시.Size = New System.Drawing.Size(112, 16)
        Me.ck미수금액표시.TabIndex = 168
        Me.ck미수금액표시.Text = "미수금액표시"
        '
        'ck수량란단위인쇄
        '
        Me.ck수량란단위인쇄.Location = New System.Drawing.Point(16, 42)
        Me.ck수량란단위인쇄.Name = "ck수량란단위인쇄"
        Me.ck수량란단위인쇄.Size = New System.Drawing.Size(112, 16)
        Me.ck수량란단위인쇄.TabIndex = 167
        Me.ck수량란단위인쇄.Text = "수량란 단위인쇄"
        '
        'ck단가금액인쇄
        '
        Me.ck단가금액인쇄.Checked = True
        Me.ck단가금액인쇄.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck단가금액인쇄.Location = New System.Drawing.Point(16, 86)
        Me.ck단가금액인쇄.Name = "ck단가금액인쇄"
        Me.ck단가금액인쇄.Size = New System.Drawing.Size(112, 16)
        Me.ck단가금액인쇄.TabIndex = 166
        Me.ck단가금액인쇄.Text = "단가금액인쇄"
        '
        'gbSelFrm
        '
        Me.gbSelFrm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSelFrm.Controls.Add(Me.cb양식지)
        Me.gbSelFrm.Controls.Add(Me.rd기타주문양식)
        Me.gbSelFrm.Controls.Add(Me.rd간이영수증)
        Me.gbSelFrm.Controls.Add(Me.rd15라인)
        Me.gbSelFrm.Controls.Add(Me.rd48라인)
        Me.gbSelFrm.Location = New System.Drawing.Point(142, 213)
        Me.gbSelFrm.Name = "gbSelFrm"
        Me.gbSelFrm.Size = New System.Drawing.Size(158, 80)
        Me.gbSelFrm.TabIndex = 83
        Me.gbSelFrm.TabStop = False
        Me.gbSelFrm.Text = "거래표 종류"
        '
        'cb양식지
        '
        Me.cb양식지.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식지.Items.AddRange(New Object() {"양식지A4", "양식지A4(2매)", "양식지A5"})
        Me.cb양식지.Location = New System.Drawing.Point(75, 55)
        Me.cb양식지.MaxDropDownItems = 100
        Me.cb양식지.Name = "cb양식지"
        Me.cb양식지.Size = New System.Drawing.Size(77, 20)
        Me.cb양식지.TabIndex = 193
        '
        'rd기타주문양식
        '
        Me.rd기타주문양식.AutoSize = True
        Me.rd기타주문양식.Location = New System.Drawing.Point(9, 57)
        Me.rd기타주문양식.Name = "rd기타주문양식"
        Me.rd기타주문양식.Size = New System.Drawing.Size(47, 16)
        Me.rd기타주문양식.TabIndex = 83
        Me.rd기타주문양식.Text = "기타"
        '
        'rd간이영수증
        '
        Me.rd간이영수증.AutoSize = True
        Me.rd간이영수증.Location = New System.Drawing.Point(9, 37)
        Me.rd간이영수증.Name = "rd간이영수증"
        Me.rd간이영수증.Size = New System.Drawing.Size(112, 16)
        Me.rd간이영수증.TabIndex = 82
        Me.rd간이영수증.Text = "간이영수증양식"
        '
        'rd15라인
        '
        Me.rd15라인.AutoSize = True
        Me.rd15라인.Checked = True
        Me.rd15라인.Location = New System.Drawing.Point(9, 17)
        Me.rd15라인.Name = "rd15라인"
        Me.rd15라인.Size = New System.Drawing.Size(59, 16)
        Me.rd15라인.TabIndex = 81
        Me.rd15라인.TabStop = True
        Me.rd15라인.Text = "15라인"
        '
        'rd48라인
        '
        Me.rd48라인.AutoSize = True
        Me.rd48라인.Location = New System.Drawing.Point(90, 18)
        Me.rd48라인.Name = "rd48라인"
        Me.rd48라인.Size = New System.Drawing.Size(59, 16)
        Me.rd48라인.TabIndex = 79
        Me.rd48라인.Text = "48라인"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.rd자동)
        Me.GroupBox2.Controls.Add(Me.rd영수공란)
        Me.GroupBox2.Controls.Add(Me.rd청구)
        Me.GroupBox2.Controls.Add(Me.rd영수)
        Me.GroupBox2.Location = New System.Drawing.Point(308, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(76, 99)
        Me.GroupBox2.TabIndex = 82
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "대표타이틀"
        '
        'rd자동
        '
        Me.rd자동.Checked = True
        Me.rd자동.Location = New System.Drawing.Point(6, 12)
        Me.rd자동.Name = "rd자동"
        Me.rd자동.Size = New System.Drawing.Size(48, 24)
        Me.rd자동.TabIndex = 81
        Me.rd자동.TabStop = True
        Me.rd자동.Text = "자동"
        '
        'rd영수공란
        '
        Me.rd영수공란.Location = New System.Drawing.Point(6, 71)
        Me.rd영수공란.Name = "rd영수공란"
        Me.rd영수공란.Size = New System.Drawing.Size(48, 24)
        Me.rd영수공란.TabIndex = 80
        Me.rd영수공란.Text = "공란"
        '
        'rd청구
        '
        Me.rd청구.Location = New System.Drawing.Point(6, 32)
        Me.rd청구.Name = "rd청구"
        Me.rd청구.Size = New System.Drawing.Size(48, 24)
        Me.rd청구.TabIndex = 79
        Me.rd청구.Text = "청구"
        '
        'rd영수
        '
        Me.rd영수.Location = New System.Drawing.Point(6, 52)
        Me.rd영수.Name = "rd영수"
        Me.rd영수.Size = New System.Drawing.Size(48, 24)
        Me.rd영수.TabIndex = 78
        Me.rd영수.Text = "영수"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bt공지123색상)
        Me.GroupBox3.Controls.Add(Me.bt공지123폰트)
        Me.GroupBox3.Controls.Add(Me.ck15광고3)
        Me.GroupBox3.Controls.Add(Me.bt더비)
        Me.GroupBox3.Controls.Add(Me.ck15광고2)
        Me.GroupBox3.Controls.Add(Me.ck15광고1)
        Me.GroupBox3.Controls.Add(Me.tb광고3)
        Me.GroupBox3.Controls.Add(Me.tb광고2)
        Me.GroupBox3.Controls.Add(Me.tb광고1)
        Me.GroupBox3.Controls.Add(Me.rd여백있을때만)
        Me.GroupBox3.Controls.Add(Me.rd항상)
        Me.GroupBox3.Controls.Add(Me.ck13라인광고인쇄)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 361)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(524, 132)
        Me.GroupBox3.TabIndex = 169
        Me.GroupBox3.TabStop = False
        '
        'bt공지123색상
        '
        Me.bt공지123색상.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt공지123색상.Image = CType(resources.GetObject("bt공지123색상.Image"), System.Drawing.Image)
        Me.bt공지123색상.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt공지123색상.Location = New System.Drawing.Point(391, 18)
        Me.bt공지123색상.Name = "bt공지123색상"
        Me.bt공지123색상.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt공지123색상.Size = New System.Drawing.Size(57, 21)
        Me.bt공지123색상.TabIndex = 189
        Me.bt공지123색상.Text = "색상"
        Me.ToolTip1.SetToolTip(Me.bt공지123색상, "글자 색상을 변경합니다")
        '
        'bt공지123폰트
        '
        Me.bt공지123폰트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt공지123폰트.Image = CType(resources.GetObject("bt공지123폰트.Image"), System.Drawing.Image)
        Me.bt공지123폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt공지123폰트.Location = New System.Drawing.Point(454, 18)
        Me.bt공지123폰트.Name = "bt공지123폰트"
        Me.bt공지123폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt공지123폰트.Size = New System.Drawing.Size(57, 21)
        Me.bt공지123폰트.TabIndex = 188
        Me.bt공지123폰트.Text = "폰트"
        Me.ToolTip1.SetToolTip(Me.bt공지123폰트, "글자 폰트를 변경합니다")
        '
        'ck15광고3
        '
        Me.ck15광고3.Location = New System.Drawing.Point(16, 100)
        Me.ck15광고3.Name = "ck15광고3"
        Me.ck15광고3.Size = New System.Drawing.Size(16, 21)
        Me.ck15광고3.TabIndex = 174
        '
        'bt더비
        '
        Me.bt더비.Location = New System.Drawing.Point(339, 17)
        Me.bt더비.Name = "bt더비"
        Me.bt더비.Size = New System.Drawing.Size(30, 23)
        Me.bt더비.TabIndex = 187
        Me.bt더비.Text = "더비"
        Me.bt더비.UseVisualStyleBackColor = True
        Me.bt더비.Visible = False
        '
        'ck15광고2
        '
        Me.ck15광고2.Location = New System.Drawing.Point(16, 73)
        Me.ck15광고2.Name = "ck15광고2"
        Me.ck15광고2.Size = New System.Drawing.Size(16, 21)
        Me.ck15광고2.TabIndex = 173
        '
        'ck15광고1
        '
        Me.ck15광고1.Location = New System.Drawing.Point(16, 46)
        Me.ck15광고1.Name = "ck15광고1"
        Me.ck15광고1.Size = New System.Drawing.Size(16, 21)
        Me.ck15광고1.TabIndex = 172
        '
        'tb광고3
        '
        Me.tb광고3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb광고3.Location = New System.Drawing.Point(33, 100)
        Me.tb광고3.Name = "tb광고3"
        Me.tb광고3.Size = New System.Drawing.Size(478, 21)
        Me.tb광고3.TabIndex = 171
        '
        'tb광고2
        '
        Me.tb광고2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb광고2.Location = New System.Drawing.Point(33, 73)
        Me.tb광고2.Name = "tb광고2"
        Me.tb광고2.Size = New System.Drawing.Size(478, 21)
        Me.tb광고2.TabIndex = 170
        '
        'tb광고1
        '
        Me.tb광고1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb광고1.Location = New System.Drawing.Point(33, 46)
        Me.tb광고1.Name = "tb광고1"
        Me.tb광고1.Size = New System.Drawing.Size(478, 21)
        Me.tb광고1.TabIndex = 169
        '
        'rd여백있을때만
        '
        Me.rd여백있을때만.Checked = True
        Me.rd여백있을때만.Location = New System.Drawing.Point(243, 16)
        Me.rd여백있을때만.Name = "rd여백있을때만"
        Me.rd여백있을때만.Size = New System.Drawing.Size(119, 24)
        Me.rd여백있을때만.TabIndex = 168
        Me.rd여백있을때만.TabStop = True
        Me.rd여백있을때만.Text = "여백있을때만"
        '
        'rd항상
        '
        Me.rd항상.Location = New System.Drawing.Point(179, 15)
        Me.rd항상.Name = "rd항상"
        Me.rd항상.Size = New System.Drawing.Size(48, 24)
        Me.rd항상.TabIndex = 167
        Me.rd항상.Text = "항상"
        '
        'ck13라인광고인쇄
        '
        Me.ck13라인광고인쇄.Location = New System.Drawing.Point(16, 16)
        Me.ck13라인광고인쇄.Name = "ck13라인광고인쇄"
        Me.ck13라인광고인쇄.Size = New System.Drawing.Size(137, 24)
        Me.ck13라인광고인쇄.TabIndex = 166
        Me.ck13라인광고인쇄.Text = "13라인 광고인쇄"
        '
        'bt메일발송
        '
        Me.bt메일발송.BackColor = System.Drawing.Color.Transparent
        Me.bt메일발송.Image = CType(resources.GetObject("bt메일발송.Image"), System.Drawing.Image)
        Me.bt메일발송.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메일발송.Location = New System.Drawing.Point(416, 138)
        Me.bt메일발송.Name = "bt메일발송"
        Me.bt메일발송.Size = New System.Drawing.Size(97, 39)
        Me.bt메일발송.TabIndex = 170
        Me.bt메일발송.Text = "메일발송"
        Me.ToolTip1.SetToolTip(Me.bt메일발송, "※사용전 반듯이 도움말 문서나 마스터 창의 가이드 동영상을 봐주세요~효과(사무실. " & _
                "공장. 영업소  업무에서 팩스발주 이메일발주 저장기능)")
        Me.bt메일발송.UseVisualStyleBackColor = False
        '
        'lb복수공급자선택
        '
        Me.lb복수공급자선택.ForeColor = System.Drawing.Color.Black
        Me.lb복수공급자선택.Location = New System.Drawing.Point(12, 346)
        Me.lb복수공급자선택.Name = "lb복수공급자선택"
        Me.lb복수공급자선택.Size = New System.Drawing.Size(94, 17)
        Me.lb복수공급자선택.TabIndex = 181
        Me.lb복수공급자선택.Text = "복수공급자선택"
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(113, 343)
        Me.cb복수공급자선택.MaxDropDownItems = 100
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(214, 20)
        Me.cb복수공급자선택.TabIndex = 180
        '
        'bt팩스도움말
        '
        Me.bt팩스도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt팩스도움말.Image = CType(resources.GetObject("bt팩스도움말.Image"), System.Drawing.Image)
        Me.bt팩스도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt팩스도움말.Location = New System.Drawing.Point(512, 95)
        Me.bt팩스도움말.Name = "bt팩스도움말"
        Me.bt팩스도움말.Size = New System.Drawing.Size(24, 39)
        Me.bt팩스도움말.TabIndex = 174
        Me.bt팩스도움말.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt팩스도움말, "인터넷팩스 전송시에는 팩스오면은날짜이 기록되므로 마스터->상단작은버튼(관리1)-> [팩스송신 전" & _
                "표처리] 를 꼭 해주세요, 인터넷팩스 문의: 02-0000-0000(토요 공휴일 휴)")
        Me.bt팩스도움말.UseVisualStyleBackColor = False
        '
        'bt이메일도움말
        '
        Me.bt이메일도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt이메일도움말.Image = CType(resources.GetObject("bt이메일도움말.Image"), System.Drawing.Image)
        Me.bt이메일도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt이메일도움말.Location = New System.Drawing.Point(512, 138)
        Me.bt이메일도움말.Name = "bt이메일도움말"
        Me.bt이메일도움말.Size = New System.Drawing.Size(24, 39)
        Me.bt이메일도움말.TabIndex = 182
        Me.bt이메일도움말.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt이메일도움말, "※사용전 반듯이 도움말 문서나 마스터창의 가이드 동영상을 봐주세요~ 효과(사무실. 영업소" & _
                "  주문장용 쇼핑몰에서 이메일발주 저장/방식 공장에서는 팩스,이메일 양식지 활용)")
        Me.bt이메일도움말.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt휴대폰문자송신도움말
        '
        Me.bt휴대폰문자송신도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt휴대폰문자송신도움말.Image = CType(resources.GetObject("bt휴대폰문자송신도움말.Image"), System.Drawing.Image)
        Me.bt휴대폰문자송신도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt휴대폰문자송신도움말.Location = New System.Drawing.Point(512, 180)
        Me.bt휴대폰문자송신도움말.Name = "bt휴대폰문자송신도움말"
        Me.bt휴대폰문자송신도움말.Size = New System.Drawing.Size(24, 39)
        Me.bt휴대폰문자송신도움말.TabIndex = 192
        Me.bt휴대폰문자송신도움말.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt휴대폰문자송신도움말, "※사용전 반듯이 도움말 문서나 마스터창의 가이드 동영상을 봐주세요~ 효과(휴대폰문" & _
                "자 바로 송신)")
        Me.bt휴대폰문자송신도움말.UseVisualStyleBackColor = False
        '
        'bt휴대폰문자송신
        '
        Me.bt휴대폰문자송신.BackColor = System.Drawing.Color.Transparent
        Me.bt휴대폰문자송신.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt휴대폰문자송신.ForeColor = System.Drawing.Color.Blue
        Me.bt휴대폰문자송신.Image = CType(resources.GetObject("bt휴대폰문자송신.Image"), System.Drawing.Image)
        Me.bt휴대폰문자송신.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt휴대폰문자송신.Location = New System.Drawing.Point(416, 180)
        Me.bt휴대폰문자송신.Name = "bt휴대폰문자송신"
        Me.bt휴대폰문자송신.Size = New System.Drawing.Size(97, 39)
        Me.bt휴대폰문자송신.TabIndex = 191
        Me.bt휴대폰문자송신.Text = "휴대폰문자송신"
        Me.ToolTip1.SetToolTip(Me.bt휴대폰문자송신, "※사용전 반듯이 도움말 문서나 마스터창의 가이드 동영상을 봐주세요~ 효과(휴대폰문" & _
                "자 바로 송신)")
        Me.bt휴대폰문자송신.UseVisualStyleBackColor = False
        '
        'lb거래표날짜형식
        '
        Me.lb거래표날짜형식.ForeColor = System.Drawing.Color.Black
        Me.lb거래표날짜형식.Location = New System.Drawing.Point(12, 320)
        Me.lb거래표날짜형식.Name = "lb거래표날짜형식"
        Me.lb거래표날짜형식.Size = New System.Drawing.Size(101, 17)
        Me.lb거래표날짜형식.TabIndex = 184
        Me.lb거래표날짜형식.Text = "거래표날짜형식"
        '
        'cb거래표날짜형식
        '
        Me.cb거래표날짜형식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래표날짜형식.Location = New System.Drawing.Point(113, 317)
        Me.cb거래표날짜형식.MaxDropDownItems = 100
        Me.cb거래표날짜형식.Name = "cb거래표날짜형식"
        Me.cb거래표날짜형식.Size = New System.Drawing.Size(136, 20)
        Me.cb거래표날짜형식.TabIndex = 183
        '
        'lb품목정렬기준
        '
        Me.lb품목정렬기준.ForeColor = System.Drawing.Color.Black
        Me.lb품목정렬기준.Location = New System.Drawing.Point(333, 321)
        Me.lb품목정렬기준.Name = "lb품목정렬기준"
        Me.lb품목정렬기준.Size = New System.Drawing.Size(80, 17)
        Me.lb품목정렬기준.TabIndex = 186
        Me.lb품목정렬기준.Text = "품목정렬기준"
        '
        'cb품목정렬기준
        '
        Me.cb품목정렬기준.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬기준.Location = New System.Drawing.Point(416, 317)
        Me.cb품목정렬기준.MaxDropDownItems = 100
        Me.cb품목정렬기준.Name = "cb품목정렬기준"
        Me.cb품목정렬기준.Size = New System.Drawing.Size(120, 20)
        Me.cb품목정렬기준.TabIndex = 185
        '
        'bt출고대장
        '
        Me.bt출고대장.BackColor = System.Drawing.Color.Transparent
        Me.bt출고대장.Image = CType(resources.GetObject("bt출고대장.Image"), System.Drawing.Image)
        Me.bt출고대장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출고대장.Location = New System.Drawing.Point(416, 222)
        Me.bt출고대장.Name = "bt출고대장"
        Me.bt출고대장.Size = New System.Drawing.Size(120, 39)
        Me.bt출고대장.TabIndex = 188
        Me.bt출고대장.Text = "출고대장"
        Me.bt출고대장.UseVisualStyleBackColor = False
        '
        'lb품목합산인쇄
        '
        Me.lb품목합산인쇄.ForeColor = System.Drawing.Color.Black
        Me.lb품목합산인쇄.Location = New System.Drawing.Point(333, 347)
        Me.lb품목합산인쇄.Name = "lb품목합산인쇄"
        Me.lb품목합산인쇄.Size = New System.Drawing.Size(80, 17)
        Me.lb품목합산인쇄.TabIndex = 190
        Me.lb품목합산인쇄.Text = "품목합산인쇄"
        '
        'cb품목합산인쇄
        '
        Me.cb품목합산인쇄.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목합산인쇄.Location = New System.Drawing.Point(416, 343)
        Me.cb품목합산인쇄.MaxDropDownItems = 100
        Me.cb품목합산인쇄.Name = "cb품목합산인쇄"
        Me.cb품목합산인쇄.Size = New System.Drawing.Size(120, 20)
        Me.cb품목합산인쇄.TabIndex = 189
        '
        'ck일괄발행입금내역
        '
        Me.ck일괄발행입금내역.AutoSize = True
        Me.ck일괄발행입금내역.Location = New System.Drawing.Point(16, 199)
        Me.ck일괄발행입금내역.Name = "ck일괄발행입금내역"
        Me.ck일괄발행입금내역.Size = New System.Drawing.Size(120, 16)
        Me.ck일괄발행입금내역.TabIndex = 176
        Me.ck일괄발행입금내역.Text = "일괄발행입금내역"
        '
        'Tio거래표
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 501)
        Me.Controls.Add(Me.bt휴대폰문자송신도움말)
        Me.Controls.Add(Me.bt휴대폰문자송신)
        Me.Controls.Add(Me.lb품목합산인쇄)
        Me.Controls.Add(Me.cb품목합산인쇄)
        Me.Controls.Add(Me.bt출고대장)
        Me.Controls.Add(Me.lb품목정렬기준)
        Me.Controls.Add(Me.cb품목정렬기준)
        Me.Controls.Add(Me.cb거래표날짜형식)
        Me.Controls.Add(Me.bt이메일도움말)
        Me.Controls.Add(Me.bt팩스도움말)
        Me.Controls.Add(Me.lb복수공급자선택)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.bt메일발송)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gb출력방법)
        Me.Controls.Add(Me.bt미리보기)
        Me.Controls.Add(Me.bt인터넷팩스)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.lb거래표날짜형식)
        Me.MaximizeBox = False
        Me.Name = "Tio거래표"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래표인쇄 요청옵션"
        Me.gb출력방법.ResumeLayout(False)
        Me.gb출력방법.PerformLayout()
        Me.gb합계금액란.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.gbSelFrm.ResumeLayout(False)
        Me.gbSelFrm.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt인터넷팩스 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt양식변경날짜란 As System.Windows.Forms.Button
    Friend WithEvents gb출력방법 As System.Windows.Forms.GroupBox
    Friend WithEvents gbSelFrm As System.Windows.Forms.GroupBox
    Friend WithEvents rd15라인 As System.Windows.Forms.RadioButton
    Friend WithEvents rd48라인 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rd자동 As System.Windows.Forms.RadioButton
    Friend WithEvents rd영수공란 As System.Windows.Forms.RadioButton
    Friend WithEvents rd청구 As System.Windows.Forms.RadioButton
    Friend WithEvents rd영수 As System.Windows.Forms.RadioButton
    Friend WithEvents ck미수금액표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck수량란단위인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck단가금액인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ck13라인광고인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents rd여백있을때만 As System.Windows.Forms.RadioButton
    Friend WithEvents rd항상 As System.Windows.Forms.RadioButton
    Friend WithEvents tb광고3 As System.Windows.Forms.TextBox
    Friend WithEvents tb광고2 As System.Windows.Forms.TextBox
    Friend WithEvents tb광고1 As System.Windows.Forms.TextBox
    Friend WithEvents bt양식변경품목란 As System.Windows.Forms.Button
    Friend WithEvents bt여백환경 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rd회사등록광고 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래명세표대표비고 As System.Windows.Forms.RadioButton
    Friend WithEvents rd광고인쇄안함 As System.Windows.Forms.RadioButton
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents rd잔액정보인쇄 As System.Windows.Forms.RadioButton
    Friend WithEvents bt메일발송 As System.Windows.Forms.Button
    Friend WithEvents rd매출정보광고 As System.Windows.Forms.RadioButton
    Friend WithEvents rd간이영수증 As System.Windows.Forms.RadioButton
    Friend WithEvents ck도트1회 As System.Windows.Forms.CheckBox
    Friend WithEvents lb복수공급자선택 As System.Windows.Forms.Label
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents ck수량란박스인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck2회반복인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents bt팩스도움말 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt이메일도움말 As System.Windows.Forms.Button
    Friend WithEvents ck품목란두줄인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents rd기타주문양식 As System.Windows.Forms.RadioButton
    Friend WithEvents lb거래표날짜형식 As System.Windows.Forms.Label
    Friend WithEvents cb거래표날짜형식 As System.Windows.Forms.ComboBox
    Friend WithEvents rd사원비고인쇄 As System.Windows.Forms.RadioButton
    Friend WithEvents lb품목정렬기준 As System.Windows.Forms.Label
    Friend WithEvents cb품목정렬기준 As System.Windows.Forms.ComboBox
    Friend WithEvents ck15광고3 As System.Windows.Forms.CheckBox
    Friend WithEvents ck15광고2 As System.Windows.Forms.CheckBox
    Friend WithEvents ck15광고1 As System.Windows.Forms.CheckBox
    Friend WithEvents ck적요세액란인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents gb합계금액란 As System.Windows.Forms.GroupBox
    Friend WithEvents rd출고액 As System.Windows.Forms.RadioButton
    Friend WithEvents rd합계금액공란 As System.Windows.Forms.RadioButton
    Friend WithEvents rd총잔액 As System.Windows.Forms.RadioButton
    Friend WithEvents bt더비 As System.Windows.Forms.Button
    Friend WithEvents rd회사등록계좌 As System.Windows.Forms.RadioButton
    Friend WithEvents bt출고대장 As System.Windows.Forms.Button
    Friend WithEvents lb품목합산인쇄 As System.Windows.Forms.Label
    Friend WithEvents cb품목합산인쇄 As System.Windows.Forms.ComboBox
    Friend WithEvents rd거래처비고2 As System.Windows.Forms.RadioButton
    Friend WithEvents bt공지123폰트 As System.Windows.Forms.Button
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents rd매출과세면세광고 As System.Windows.Forms.RadioButton
    Friend WithEvents bt휴대폰문자송신도움말 As System.Windows.Forms.Button
    Friend WithEvents bt휴대폰문자송신 As System.Windows.Forms.Button
    Friend WithEvents cb양식지 As System.Windows.Forms.ComboBox
    Friend WithEvents bt공지123색상 As System.Windows.Forms.Button
    Friend WithEvents ck일괄발행입금내역 As System.Windows.Forms.CheckBox

End Class
