Imports System.Data.OleDb
''' <summary>
''' Dialog state lives in public fields: is수정추가 chooses between loading and updating an existing row
''' or inserting a new one, 사업자Autokey is concatenated into the select query in both DataSetting and
''' bt저장_Click, and isSaved ends True once a save path runs.
''' </summary>
Public Class 회사선택_추가
    Public isSaved As Boolean = False
    Public 사업자Autokey As String
    Public is수정추가 As String

    Private Sub 회사선택_추가_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only in edit mode are the controls filled from the stored row before the form is shown,
        ' so saving then writes those loaded values back unless they were changed.
        If is수정추가 = StringTable.Decrypt(3977616) Then '수정
            Call DataSetting()
        End If
    End Sub
    ''' <summary>
    ''' Re-reads the row for 사업자Autokey, then either appends a new row or edits row 0, and writes
    ''' the table back with da.Update.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim dr As DataRow
        Dim da As New OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim strSQL As String
        Dim conn As New OleDbConnection(config.ConnStr)
        Dim tbl As DataTable

        strSQL = StringTable.Decrypt(3977624) & 사업자Autokey & StringTable.Decrypt(3977706)
        da = New OleDbDataAdapter(strSQL, conn)
        ' The command builder derives the insert and update commands that da.Update runs from the
        ' select statement.
        cb = New OleDbCommandBuilder(da)
        tbl = New DataTable
        da.Fill(tbl)

        If is수정추가 = StringTable.Decrypt(3977712) Then  'Insert
            ' A new row is added only when the query returned no rows.
            If tbl.Rows.Count = 0 Then
                dr = tbl.NewRow()


                If rb법인.Checked = True Then
                    dr(StringTable.Decrypt(3977720)) = StringTable.Decrypt(3977752)
                Else
                    dr(StringTable.Decrypt(3977758)) = StringTable.Decrypt(3977790)
                End If
                dr(StringTable.Decrypt(3977796)) = tb상호.Text
                dr(StringTable.Decrypt(3977812)) = J_drVAL(tb사업자번호.Text, True)
                dr(StringTable.Decrypt(3977830)) = btn대표자.Text

                tbl.Rows.Add(dr)
                da.Update(tbl)
                isSaved = True
                MsgBox(StringTable.Decrypt(3977842))
            Else
                MsgBox("이미 등록된 사업자입니다.")
                Exit Sub
            End If
        Else 'update

            ' Changing row 0 in place leaves it marked Modified, so da.Update issues an update
            ' rather than an insert.
            With tbl.Rows(0)
                If rb법인.Checked = True Then
                    .Item(StringTable.Decrypt(3977878)) = StringTable.Decrypt(3977910)
                Else
                    .Item(StringTable.Decrypt(3977916)) = StringTable.Decrypt(3977948)
                End If
                .Item(StringTable.Decrypt(3977954)) = tb상호.Text
                .Item(StringTable.Decrypt(3977970)) = J_drVAL(tb사업자번호.Text, True)
                tb사업자번호.Enabled = False
                .Item(StringTable.Decrypt(3977988)) = btn대표자.Text
                da.Update(tbl)
                isSaved = True
                MsgBox(StringTable.Decrypt(3978000))
            End With
        End If

        ' The form closes on every path that reaches this point.
        isSaved = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything, so isSaved keeps its current value.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub DataSetting()
        Dim strSQL As String
        Dim da As OleDbDataAdapter
        Dim conn As New OleDbConnection(config.ConnStr)
        Dim tbl As DataTable

        strSQL = StringTable.Decrypt(3978042) & 사업자Autokey & StringTable.Decrypt(3978124)
        da = New OleDbDataAdapter(strSQL, conn)
        tbl = New DataTable
        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed.
        da.Fill(tbl)

        With tbl.DefaultView
            ' If neither expected value matches, the designer default (rb법인 checked) stays.
            If NullToStr(.Item(0)(StringTable.Decrypt(3978130))) = StringTable.Decrypt(3978162) Then
                rb법인.Checked = True
            ElseIf NullToStr(.Item(0)(StringTable.Decrypt(3978168))) = StringTable.Decrypt(3978200) Then
                rb개인.Checked = True
            End If

            tb상호.Text = NullToStr(.Item(0)(StringTable.Decrypt(3978206)))
            tb사업자번호.Text = NullToStr(.Item(0)(StringTable.Decrypt(3978222)))
            btn대표자.Text = NullToStr(.Item(0)(StringTable.Decrypt(3978240)))
        End With

    End Sub
End Class
