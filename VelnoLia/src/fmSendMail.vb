Imports System.Net.Mail

Public Class fmSendMail
    ''' <summary>
    ''' Path of the file attached to the mail, set once by the constructor and read only by
    ''' SendEmail.
    ''' </summary>
    Dim strAttachFileName As String
    ''' <summary>
    ''' HTML template holding the ##FromName## and ##body## placeholders; btSend_Click fills a copy
    ''' of it on each press, so a send retried after a failure takes the edited fields.
    ''' </summary>
    Dim strMailBody As String

    Public Sub New(ByVal Filename As String, ByVal strMailBody As String)

        MyBase.New()

        Call InitializeComponent()

        ' InitializeComponent() 호출 후 초기화 코드를 추가하십시오.
        Me.strAttachFileName = Filename
        Me.strMailBody = strMailBody

    End Sub

    ''' <summary>
    ''' Restores the sender name, address and print-or-save choice saved by the last successful
    ''' send, then builds the default subject.
    ''' </summary>
    Private Sub frmSendMail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        PnSending.Visible = False

        tbAddrFrom.Text = SetInfo.EmailFrom
        tbNameFrom.Text = SetInfo.EmailFromName

        rbPrint.Checked = SetInfo.EmailPrint
        ' Setting both buttons keeps the pair consistent whichever value is stored.
        rbSave.Checked = Not SetInfo.EmailPrint

        ' Uses whatever name lblNameTo holds when the form loads; if it is blank, the subject is
        ' just the suffix added below.
        If lblNameTo.Text.Trim.Length > 0 Then
            tbSubject.Text = lblNameTo.Text + "님 검진결과 안내드립니다."
        End If

        tbSubject.Text = tbSubject.Text + "건강증진센타"

    End Sub

    Private Sub btSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSend.Click
        If tbAddrTo.Text.Contains("@") = False Or tbAddrTo.Text.Contains(".") = False Then
            MessageBox.Show("정확한 받는사람 메일주소를 입력해 주십시오.", "이메일 주소확인", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbAddrTo.Focus()
            Exit Sub
        End If

        If tbAddrTo.Text.Length < 9 Then
            MessageBox.Show("정확한 받는사람 메일주소를 입력해 주십시오.", "이메일 주소확인", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbAddrTo.Focus()
            Exit Sub
        End If

        If tbAddrFrom.Text.Contains("@") = False Or tbAddrFrom.Text.Contains(".") = False Then
            MessageBox.Show("정확한 보내는사람 메일주소를 입력해 주십시오.", "이메일 주소확인", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbAddrFrom.Focus()
            Exit Sub
        End If

        If tbAddrFrom.Text.Length < 9 Then
            MessageBox.Show("정확한 보내는사람 메일주소를 입력해 주십시오.", "이메일 주소확인", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbAddrFrom.Focus()
            Exit Sub
        End If

        PnSending.Visible = True
        ' Refresh paints the waiting panel now, because Send runs on the UI thread and blocks
        ' repainting until it returns.
        Me.Refresh()

        Dim strBody As String = strMailBody.Replace("##FromName##", tbNameFrom.Text)
        ' The body is sent as HTML, so <BR> tags separate the greeting from the staff's message.
        strBody = strBody.Replace("##body##", "<BR><BR>" + lblNameTo.Text + "님 첨부되어 있는 검진결과 파일을 확인해 주시길 바랍니다.<BR><BR>" + tbBody.Text)

        If Not SendEmail(tbAddrFrom.Text.Trim, tbNameFrom.Text.Trim, tbAddrTo.Text.Trim, tbSubject.Text.Trim, strBody, strAttachFileName) Then
            PnSending.Visible = False
            Exit Sub
        End If

        ' Sender details and the print choice are stored after a successful send, so the next
        ' Load restores them.
        SetInfo.EmailFrom = tbAddrFrom.Text
        SetInfo.EmailFromName = tbNameFrom.Text
        SetInfo.EmailPrint = rbPrint.Checked

        Me.Visible = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Function SendEmail(ByVal MailFrom As String, ByVal MailNameFrom As String, _
         ByVal MailTo As String, _
         ByVal Subject As String, _
         ByVal MailBody As String, _
         ByVal Filename As String) As Boolean

        Dim objMail As New MailMessage
        ' The server, login and the address used as From come from SetInfo.DecodeStr rather than
        ' from the form.
        Dim strSmtpServer As String = SetInfo.DecodeStr("`[W[`T0W")
        Dim strAttachFile As String = Filename

        Dim o_attach As Attachment

        Dim strMailUserName As String = SetInfo.DecodeStr("P1>6RJ")
        Dim strMailPws As String = SetInfo.DecodeStr("N>MPPFR45L")
        Dim strToName As String
        Dim strSubject As String
        strToName = SetInfo.DecodeStr("XX344:PXPT6PJS")
        strSubject = Subject + "(자동발송)"

        ' Mail always goes out under the fixed account's address with the staff-entered display
        ' name; ReplyTo below routes answers to the staff-entered address.
        Dim smtpMail As SmtpClient = Nothing
        Try
        objMail.Sender = New MailAddress(strToName, MailNameFrom)
        objMail.From = New MailAddress(strToName, MailNameFrom)
        objMail.To.Add(MailTo)
        objMail.Subject = strSubject
        objMail.Body = MailBody

        o_attach = New Attachment(strAttachFile)

        objMail.Attachments.Add(o_attach)
        objMail.Priority = System.Net.Mail.MailPriority.High
        objMail.ReplyTo = New System.Net.Mail.MailAddress(MailFrom, MailNameFrom)

        smtpMail = New SmtpClient(strSmtpServer)
        smtpMail.Credentials = New System.Net.NetworkCredential(strMailUserName, strMailPws)
        smtpMail.DeliveryMethod = SmtpDeliveryMethod.Network

        objMail.IsBodyHtml = True

            smtpMail.Send(objMail)
            Return True
        Catch ex As Exception
            ' Failures are shown to the user here and yield False instead of propagating the
            ' exception.
            MessageBox.Show(ex.Message, "이메일 보내기에 문제가 발생하였습니다.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Disposing the message also releases the attachment's open file.
            objMail.Dispose()
            If smtpMail IsNot Nothing Then smtpMail.Dispose()
        End Try

    End Function

End Class
