Partial Class SetupASP
    Inherits System.Windows.Forms.Form

    Friend WithEvents Pn제품등록 As System.Windows.Forms.Panel
    Friend WithEvents pn데이타베이스 As System.Windows.Forms.Panel
    Friend WithEvents pn제품선택 As System.Windows.Forms.Panel
    Friend WithEvents pn프로그램설치폴더 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pn페이지진행 As System.Windows.Forms.Panel
    Friend WithEvents pn다음 As System.Windows.Forms.Panel
    Friend WithEvents bt다음버튼 As System.Windows.Forms.Button
    Friend WithEvents bt설치시작 As System.Windows.Forms.Button
    Friend WithEvents bt첫페이지로 As System.Windows.Forms.Button
    Friend WithEvents pb설치정보 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CdUnZipNET1 As VelnoLia.CDUnZipNET
    Friend WithEvents ck인터넷팩스 As System.Windows.Forms.CheckBox
    Friend WithEvents cb클라우드 As System.Windows.Forms.ComboBox
    Friend WithEvents pn설치시작버튼 As System.Windows.Forms.Panel

End Class
