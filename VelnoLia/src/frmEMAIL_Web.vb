Imports VelnoLia.DrCommon
Imports VelnoLia.util
Imports System.Net.Mail
Imports System.Net

''' <summary>
''' Builds one HTML body from a fixed greeting, the company name, phone and address read from the
''' Dr_Web object, and the caller's text, then sends a separate copy to each recipient through
''' Smtp송신. From is a fixed address, while the caller's address is used only as Reply-To. Both
''' methods report failure by returning False and leaving the exception text in ErrorMsg.
''' </summary>
Public Class frmEMAIL_Web
    Public p이메일거래처 As Integer = 0

    Public p문서명 As String = ""
    Public pa첨부파일() As String = {}
    ''' <summary>
    ''' Holds the message of the last exception caught by either method; the shown code never clears
    ''' it on success.
    ''' </summary>
    Public ErrorMsg As String = ""
    Dim pnw As String = "smtp.example"


    ''' <summary>
    ''' A new client is built on each call and sends synchronously; the Boolean comes back as
    ''' Object, so the caller compares it with False.
    ''' </summary>
    Function Smtp송신(ByVal o메일 As MailMessage, Optional ByVal is메시지 As Boolean = True) As Object
        Try
            Using sc As New SmtpClient()
            sc.Host = "smtp.example"
            sc.Credentials = New NetworkCredential(My.MySettings.Default.웹메일계정, My.MySettings.Default.웹메일암호)
            sc.DeliveryMethod = SmtpDeliveryMethod.Network

            sc.Send(o메일)
            Return True
            End Using

        Catch ex As Exception
            ErrorMsg = ex.Message
            Return False
        End Try

    End Function
    Public Function F메일송신(ByVal oDr As Dr_Web, ByVal p보내는메일 As String, ByVal a받는메일() As String, ByVal p메일제목 As String, ByVal p메일본문 As String, ByVal a첨부파일() As String) As Boolean
        '보내는사람
        Dim reply As String = p보내는메일.Trim
        ' The caller's trimmed address survives only in reply, for the Reply-To header.
        p보내는메일 = "sender@mail.example"
        Dim msg As String = "<font color=blue size=2 face=ARIAL> 안녕하십니까 홍길동입니다. <br><br>"
        msg &= STRT(oDr.svCOMPANY, "", "").Trim + "<br>"
        msg &= "전화 : " + STRT(oDr.svCOMPTEL, "", "").Trim + "<br>"
        msg &= "주소 : " + STRT(oDr.svCOMPJUSO2, "", "").Trim + "<br>"

        ' The caller's text goes in as HTML without escaping, so it may carry its own markup.
        msg &= p메일본문.Trim
        msg &= "<br></font>"
        Try

            '받는사람

            For Each oTo As String In a받는메일
                ' MailAddress throws on a malformed or empty address, which jumps to the Catch and
                ' ends the loop.
                Using mail As New MailMessage(New MailAddress(p보내는메일.Trim), New MailAddress(oTo))

                mail.SubjectEncoding = System.Text.Encoding.UTF8
                mail.BodyEncoding = System.Text.Encoding.UTF8
                mail.Subject = p메일제목.Trim
                mail.Body = msg
                mail.Priority = Net.Mail.MailPriority.High
                mail.ReplyTo = New MailAddress(reply)
                mail.IsBodyHtml = True
                For Each osFILE As String In a첨부파일
                    ' Empty entries are skipped; a path to a missing file makes the Attachment
                    ' constructor throw.
                    If osFILE <> "" Then
                        Dim atc As New System.Net.Mail.Attachment(osFILE) '첨부할 파일
                        mail.Attachments.Add(atc)
                    End If
                Next
                ' A failed send returns at once, so later recipients get nothing while earlier
                ' ones were already sent.
                If Smtp송신(mail) = False Then Return False
                End Using
            Next

            Return True

        Catch ex As Exception
            ErrorMsg = ex.Message
            Return False
        End Try

    End Function


End Class
