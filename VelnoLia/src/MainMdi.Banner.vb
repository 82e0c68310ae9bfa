Imports System.Text
Imports System.Security
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System.Threading
Imports Microsoft

Partial Public Class MainMdi : Inherits System.Windows.Forms.Form

#Region " 3. Thread "
    ''' <summary>
    ''' Builds three text values, turns each into UTF-8 bytes and then Base64, and joins them into
    ''' one address between fixed pieces from Licence.sCQ before navigating.
    ''' </summary>
    Public Sub Thread우하단배너()

        Dim cpu As String
        Dim cpuArray() As Byte
        Dim cpuBase64 As String

        Dim configInfo As String
        Dim configArray() As Byte
        Dim configBase64 As String

        Dim txt스크롤배너A3부분 As String
        Dim A3Array() As Byte
        Dim A3Base64 As String

        ' Returns before the visibility line at the end, so the browser is left exactly as it was.
        If Licence.sCQ(102000) = False Then
            Exit Sub
        End If

        ' When offline, no address is loaded, but the browser is still made visible below.
        If util.IsNetworkConnected = True Then

            cpu = VatUtil.sv공급자대체("", "", "", False, 0) + "/" + VatUtil.sv공급자대체(Licence.sCQ(102016), "", "", False, 0) + "/" + config.xCPU

            ' Only the "/" pieces add separators; the "" pieces join neighbouring values with
            ' nothing between them.
            configInfo = VatUtil.sv공급자대체("", "", "", False, 0) + "" + VatUtil.sv공급자대체("", "", "", False, 0) + "" + config.svCOMPZIP + "/" + VatUtil.sv공급자대체(Licence.sCQ(102026), "", "", False, 0) + "" + VatUtil.sv공급자대체("", "", "", False, 0) + "" + VatUtil.sv공급자대체("", "", "", False, 0) + "" + VatUtil.sv공급자대체("", "", "", False, 0) + "" + VatUtil.sv공급자대체("", "", "", False, 0) + "/" + config.short버전 + "/" + CStr(config.cfgFWORK) + "/" + config.svCOMPNO + "/" + config.svCOMPANY

            txt스크롤배너A3부분 = VatUtil.sv공급자대체(Licence.sCQ(102038), "", "", False, 0)

            ' Base64 carries the slashes and any non-ASCII text, such as a Korean company name, as
            ' plain ASCII; for example "AB" becomes "QUI=".
            cpuArray = System.Text.Encoding.UTF8.GetBytes(cpu)
            cpuBase64 = System.Convert.ToBase64String(cpuArray)

            configArray = System.Text.Encoding.UTF8.GetBytes(configInfo)
            configBase64 = System.Convert.ToBase64String(configArray)

            A3Array = System.Text.Encoding.UTF8.GetBytes(txt스크롤배너A3부분)
            A3Base64 = System.Convert.ToBase64String(A3Array)

            Try
                Me.web우하단배너.ScriptErrorsSuppressed = True

                ' Any exception here is swallowed, so a failed navigation never reaches the
                ' caller.
                Me.web우하단배너.Navigate(Licence.sCQ(102050) + cpuBase64 + Licence.sCQ(102172) + configBase64 + Licence.sCQ(102188) + A3Base64)

            Catch ex As Exception
            End Try


        End If
        ' Also reached when offline or after a swallowed error.
        web우하단배너.Visible = True
    End Sub

    ''' <summary>
    ''' Empty handler; nothing reacts when the banner page finishes loading.
    ''' </summary>
    Private Sub web우하단배너_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles web우하단배너.DocumentCompleted

    End Sub

#End Region

End Class
