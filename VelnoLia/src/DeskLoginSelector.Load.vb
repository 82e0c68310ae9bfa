Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports LormeLia
Imports System.Drawing.Printing
Imports System.IO.StringWriter
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    Private Sub DeskLoginSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' flag is passed by value, so LoadDate cannot clear it, and InitForm runs whenever
            ' LoadDate returns without throwing.
            Dim flag = True
            LoadDate(flag)
            If flag Then InitForm()

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(exp.Message)
        End Try
        ' This is a separate Try, so both browsers still navigate even if filling the lists
        ' failed; navigation errors are ignored silently.
        Try
            ' Script errors on the loaded pages are not shown as dialogs.
            wb로그인.ScriptErrorsSuppressed = True
            wb로그인.Refresh(WebBrowserRefreshOption.Completely)
            wb로그인.Navigate(platform)


            wb베너.ScriptErrorsSuppressed = True
            wb베너.Refresh(WebBrowserRefreshOption.Completely)
            wb베너.Navigate(platform베너)
        Catch exp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 로그인 화면시 ComboBox 셋팅
    ''' </summary>
    Private Sub LoadDate(Optional ByVal flag As Boolean = True)
        ' Jc(99) holds 100 entries, indices 0 to 99, each being its index plus one: Jc(0) = "1"
        ' and Jc(99) = "100".
        Dim Jc(99) As String
        Dim i As Integer
        For i = 0 To 99
            Jc(i) = CStr(i + 1)
        Next
        ' Each list is cleared first so repeated calls do not duplicate items, then preset to
        ' index 0, which shows "1".
        cb메인화면.Items.Clear()
        cb메인화면.Items.AddRange(Jc)
        cb메인화면.SelectedIndex = 0
        cb공지화면.Items.Clear()
        cb공지화면.Items.AddRange(Jc)
        cb공지화면.SelectedIndex = 0
        cb베너화면.Items.Clear()
        cb베너화면.Items.AddRange(Jc)
        cb베너화면.SelectedIndex = 0

    End Sub

End Class
