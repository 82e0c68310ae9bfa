Imports System.Net.Json

Partial Public Class CMS

    ''' <summary>
    ''' Shows a payment application dialog. Loading fills in the business number, business name, a
    ''' default amount and billing days 1 to 30 from config. Applying validates the amount, reads
    ''' the payment method, opens the order page in the browser and closes the form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        MultiLanguage.LoadLanguage(Me)

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub

#Region "전역변수 및 초기설정"
    Private Sub CMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ErrCatch.DO_ERR_NO_EXE Then Exit Sub
        ' A value of zero keeps the system colour; any other value applies the configured menu
        ' colour and recolours the three buttons to match.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            Dim mBtn(2) As Button
            mBtn(0) = bt도움말 : mBtn(1) = bt신청 : mBtn(2) = bt취소 : util.F버튼색상처리(Me.BackColor, mBtn)
        End If
        lb사업번호.Text = config.svCOMPNO
        lb상호.Text = config.svCOMPANY
        tb이체금액.Text = "10000"


        For j As Integer = 1 To 30
            cb결재일.Items.Add(j)
        Next
        ' Selecting index 0 starts the list at day 1, so the billing day text is never empty.
        cb결재일.SelectedIndex = 0
    End Sub
#End Region

#Region "취소/신청 버튼/수정버튼 클릭 처리 함수"
    Private Sub bt신청_Click(sender As Object, e As EventArgs) Handles bt신청.Click
        If ErrCatch.DO_ERR_NO_EXE Then Exit Sub
        ' CMS 서비스를 신청합니다.
        ' 신청서 작성페이지로
        '성명, 이체계좌, 결재일, 이체금액 수신

        Dim val As Integer = CInt(util.drVAL(tb이체금액.Text, True))
        ' A zero amount shows a prompt, returns focus to the amount box and exits without opening
        ' anything.
        If val = 0 Then
            MsgBox("CMS 자동 이체 금액을 결정해 주십시오.")
            tb이체금액.Focus()
            Exit Sub
        End If
        ' 결재수단
        Dim pays As String = "자동이체"
        If rd신용카드.Checked = True Then
            pays = "신용카드"
        End If


        ' With day 15 and amount 10000 the query carries &parr=15&pprice=10000, since the selected
        ' day text and the amount are appended as they are.
        Dim gurl As String = "ordercompleted?sp=ordetail&" _
                                  & "&pcat=" & Uri.EscapeDataString(pays) _
                                  & "&pcode=" & Uri.EscapeDataString(util.STRT(config.svCOMPNO, "-", "")) _
                                  & "&parr=" & cb결재일.Text _
                                  & "&pprice=" & val _
                                  & "&pname=" & Uri.EscapeDataString(util.STRT(config.svCOMPANY, "-", ""))

        Process.Start("http://www.vendor.example/" & gurl)
        Me.Close()
    End Sub

    Private Sub bt취소_Click(sender As Object, e As EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub bt도움말_Click(sender As Object, e As EventArgs) Handles bt도움말.Click
        Dim qf As New QNAhelp
        qf.url = UtilWebService.url_Help(2528)
        qf.Show()
    End Sub

    Private Sub tb이체금액_Click(sender As Object, e As EventArgs) Handles tb이체금액.Click
        tb이체금액.SelectAll()
    End Sub

#End Region

End Class
