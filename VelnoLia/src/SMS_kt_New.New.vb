Partial Public Class SMS_kt_New

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " 화면 상태 "
    ''' <summary>
    ''' Setting keys of the tab and message row the screen reopens at and of the forced area code.
    ''' </summary>
    Private Const cfg_시작화면key문서1_선택탭번호 As String = "SMS_kt_New:선택탭번호"
    Private Const cfg_시작화면key문서1_선택행번호 As String = "SMS_kt_New:선택행번호"
    Private Const cfg_Fp메시지설정키ds전화번호1 As String = "SMS_kt_New:강제지역번호"
    ''' <summary>
    ''' fw keeps the screen's grid widths and general options (util.C폼환경); 이전선택행 is the message
    ''' row last saved, 자료인식 turns on once Load has filled the screen, i등록전화선택 is the
    ''' registered phone restored from fw, and is송신중단 stops a running send.
    ''' </summary>
    Private fw As util.C폼환경
    Private 이전선택행 As Integer = -1
    Private 자료인식 As Boolean
    Private i등록전화선택 As Integer
    Private is송신중단 As Boolean
    ''' <summary>
    ''' Test mode of the phone result texts; off in the program.
    ''' </summary>
    Private gb_FuncTest As Boolean = False
#End Region

End Class
