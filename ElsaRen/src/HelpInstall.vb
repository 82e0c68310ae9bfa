Imports System.Windows.Forms
Imports System.Data.OleDb

Public Class HelpInstall
    ''' <summary>
    ''' Filled once in Load, and rows keep the same order as the combo box items, so a combo box
    ''' index is also a row index in dt도움말.
    ''' </summary>
    Dim ap As OleDbDataAdapter
    Dim dt도움말 As DataTable

    Private userDPI As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the help board entry with the given autokey in a modal QNAhelp window; the wait cursor
    ''' stays on this form until that dialog is closed.
    ''' </summary>
    Sub F브라우저(ByVal cid As Integer)
        Cursor = Cursors.WaitCursor
        Using help As New QNAhelp
            help.url = "http://www.vendor.example/comm/board/dr_help.asp?autokey=" & cid
            help.StartPosition = FormStartPosition.CenterParent
            help.ShowDialog()
        End Using
        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt세부내용보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt세부내용보기.Click
        ' An index of -1 means nothing is selected, and the row lookup below would fail.
        If cb자주사용.SelectedIndex < 0 Then Exit Sub
        F브라우저(CInt(dt도움말.Rows(cb자주사용.SelectedIndex).Item("autokey")))
    End Sub

    Private Sub HelpInstall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlstr As String
        Dim i As Integer
        Using g As System.Drawing.Graphics = Me.CreateGraphics
            userDPI = CType(g.DpiX, Integer)
        End Using
        ' This shared flag stays true while this window is open, and Closing sets it back to
        ' false.
        Config.is설치도움말창 = True
        Try
            ' Selects open topics of kind 0 whose subject starts with the six-character tag, with
            ' the most-read topics first.
            sqlstr = "select autokey,subject from drhelp where left(subject,6)='[통합설치]' and isopen=1 and kind=0 order by nread desc"
            ' The table is created before the connection, so the loop after Catch always has a
            ' table, even when Fill fails.
            dt도움말 = New DataTable
            Dim conn As New OleDbConnection(Config.HostConnStr)
            ap = New OleDbDataAdapter(sqlstr, conn)
            ap.Fill(dt도움말)
        Catch ex As Exception
            MsgBox(ex.Message)
            bt세부내용보기.Enabled = False
            cb자주사용.Enabled = False
        End Try
        For i = 0 To dt도움말.Rows.Count - 1
            cb자주사용.Items.Add(dt도움말.Rows(i).Item("subject"))
        Next
        If dt도움말.Rows.Count > 0 Then
            cb자주사용.SelectedIndex = 0
        End If
    End Sub

    Private Sub HelpInstall_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Config.is설치도움말창 = False
    End Sub
End Class
