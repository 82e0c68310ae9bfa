Option Strict On

Imports CodeKernel
Imports CodeKernel.CtlLib

Partial Public Class HelpInstall
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the open support entries from the database into a drop-down when the form loads, then
    ''' opens a help browser window for the chosen entry. Items are added in row order, so the combo
    ''' box index doubles as the row index used to read its cid. A shared config flag is raised on
    ''' load and cleared on closing, marking the window as open.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Dim da As System.Data.OleDb.OleDbDataAdapter
    Dim dt As DataTable

    Sub F브라우저(ByVal cid As Integer)

        Me.Cursor = Cursors.WaitCursor
        Dim f As New QNAhelp
        f.url = "http://www.vendor.example:8080/ShopWeb/support/setupHelp.do?cmd=supportFrame&setupId=" & cid
        f.Show()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt세부내용보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt세부내용보기.Click
        ' The selected index is used directly as a row index into dt, matching the order the items
        ' were added in.
        If Me.cb자주사용.SelectedIndex < 0 Then Exit Sub
        Me.F브라우저(CInt(Me.dt.Rows(Me.cb자주사용.SelectedIndex).Item("cid")))
    End Sub

    Private Sub HelpInstall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        config.is설치도움말창 = True


        Try
            Dim sql As String
            sql = "SELECT *  FROM support_list WHERE open_state = 'open' ORDER BY state_index asc,support_index asc, setup_manager asc, cat ASC"
            Me.dt = New DataTable()
            Me.da = New OleDb.OleDbDataAdapter _
(sql, New OleDb.OleDbConnection(config.HostConnStr))

            Me.da.Fill(Me.dt)

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.bt세부내용보기.Enabled = False
            Me.cb자주사용.Enabled = False
        End Try
        ' dt is created before the query runs, so the loop still has a table to walk when the
        ' query fails.
        For i = 0 To Me.dt.Rows.Count - 1
            Me.cb자주사용.Items.Add(Me.dt.Rows(i).Item("support_name"))

        Next
        If Me.dt.Rows.Count > 0 Then
            Me.cb자주사용.SelectedIndex = 0
        End If
    End Sub

    Private Sub HelpInstall_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        config.is설치도움말창 = False
    End Sub
End Class
