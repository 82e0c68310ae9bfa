Imports System.Data.OleDb

''' <summary>
''' Loads both remark fields for the given customer code when the form opens. If the user lacks view
''' permission, it hides the extra-remarks pane and widens the basic box. Both boxes become
''' read-only unless the user has edit permission. On save it re-reads the customer row, writes both
''' boxes back through a command builder, logs the change and closes with OK. The caller must set
''' the customer code before showing the form, and a code of zero skips both loading and saving.
''' </summary>
Public Class GuraeBigo
    Public p거래처코드 As Integer
    Public p거래처 As String
    Public p전표비고1 As String = ""
    Public p전표비고2 As String = ""
    Public p내용수정 As Boolean

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles bt저장.Click
        If p거래처코드 = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Return
        End If
        Dim conn As New OleDbConnection(config.ConnStr)
        conn.Open()
        Try
        Dim sql As String = "SELECT * FROM CUSTOMER WHERE customer_code = " & p거래처코드
        Dim DB As New OleDbDataAdapter(sql, conn)
        Dim Builder As OleDbCommandBuilder = New OleDbCommandBuilder(DB)
        Dim dt As New DataTable
        DB.Fill(dt)
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("기본사항에 핵심자료가 없습니다.", MsgBoxStyle.Critical)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return
        Else
            With dt.Rows(0)
                ' Only the basic remarks pass through util.drLEFT with a 4000 limit; the extra
                ' remarks are stored as typed.
                .Item("basic_add_info") = util.drLEFT(tb기본사항비고.Text, 4000)
                .Item("extra_add_info") = tb기타사항비고.Text
            End With
            Try
                DB.Update(dt)
                ' The activity log is written only after the update succeeds, on the same open
                ' connection.
                F작업로그기록(conn, p거래처코드 & "," & p거래처, "거래처비고수정", False, "", 0, "")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Return
            End Try
        End If
        Finally
            conn.Close()
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub GuraeBigo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load
        If p거래처코드 = 0 Then Return
        tb기본사항비고.Text = DBUtil.GuraeRead("BASIC_ADD_INFO", p거래처코드, True, False).어쩌구()
        tb기타사항비고.Text = DBUtil.GuraeRead("EXTRA_ADD_INFO", p거래처코드, False, False).어쩌구()
        If Not config.ChkPass("기타사항비고", 6, "") Then
            bt기타사항비고.Visible = False
            tb기타사항비고.Visible = False
            ' Widens the basic box over the space the hidden pane used.
            tb기본사항비고.Size = New Point(863, 257)
        End If
        ' Editing is checked separately from visibility. Without edit rights, saving is disabled
        ' and both boxes are read-only.
        bt저장.Enabled = config.ChkPass("기타사항비고", 2, "")
        tb기본사항비고.ReadOnly = Not bt저장.Enabled
        tb기타사항비고.ReadOnly = Not bt저장.Enabled
    End Sub

    Private Sub 내용변경(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tb기본사항비고.TextChanged, tb기타사항비고.TextChanged
        ' This also fires when Load puts non-empty text into the boxes.
        p내용수정 = True
    End Sub
End Class
