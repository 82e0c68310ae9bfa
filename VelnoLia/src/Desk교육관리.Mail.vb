Imports System.Windows.forms
Imports System.Data.Odbc
Imports VelnoLia.util
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail



Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    Private Sub bt이수증전체이메일발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이수증전체이메일발송.Click
        Dim sname As String = "10.219.1.81"
        ' drLEFT with 10 yields the session code, sent as mesno.
        System.Diagnostics.Process.Start("iexplore.exe", sname & "/DOCBANK/sendmailAllCompl.aspx" & "?mesno=" & System.Net.WebUtility.UrlEncode(drLEFT(cb교육일정.Text, 10)))

    End Sub

    Private Sub bt강사용교육리스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt강사용교육리스트.Click
        Dim sname As String = "10.219.1.81"
        ' The same code is sent, but named edu_daycode.
        System.Diagnostics.Process.Start("iexplore.exe", sname & "/DOCBANK/08_Edu_List2.aspx" & "?edu_daycode=" & System.Net.WebUtility.UrlEncode(drLEFT(cb교육일정.Text, 10)))

    End Sub

    ''' <summary>
    ''' Empty, so changing the date picker leaves cb교육일정 unchanged.
    ''' </summary>
    Private Sub dt교육일정_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt교육일정.ValueChanged


    End Sub

End Class
