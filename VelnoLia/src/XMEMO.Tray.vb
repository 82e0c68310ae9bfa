Imports LormeLia

Partial Public Class XMEMO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the sheet that F제목옵션저장 reads the selected memo from: Fps개인메모 when True, fps대화
    ''' otherwise.
    ''' </summary>
    Private 개인메모 As Boolean
    ''' <summary>
    ''' While False, toggling ck자동실행 does not write the 자동실행 setting.
    ''' </summary>
    Private 로딩완료 As Boolean
    Private fp As fp유틸

    ''' <summary>
    ''' Rewrites the selected memo's 제목 record. Character 1 is filled from the 공개 check, 65 from 팝업,
    ''' 85 from 화면고정 and 86 from 간단한화면. The other segments (2–31, 32–46, 47–50, 51–54, 55–59, 60–64,
    ''' 66–68, 69–83 and 84) are copied from the old 제목 at their start and width.
    ''' </summary>
    Private Sub F제목옵션저장()
        Dim ado As System.Data.OleDb.OleDbDataAdapter
        Dim 번호 As Integer
        Dim 제목 As String
        Dim cbd As System.Data.OleDb.OleDbCommandBuilder
        Dim conn As System.Data.OleDb.OleDbConnection
        Dim DT As System.Data.DataTable
        Dim R As System.Data.DataRow
        Dim strSQL As String

        Dim 시트 As FarPoint.Win.Spread.SheetView

        If 개인메모 Then
            시트 = Fps개인메모
        Else
            시트 = fps대화
        End If

        ' With no rows there is no active row to read a 번호 from.
        If 시트.RowCount = 0 Then Return


        Dim inRow As Integer = 시트.ActiveRowIndex

        번호 = CInt(시트.Cells(inRow, fp.pos("번호", True, True)).Value)
        conn = New System.Data.OleDb.OleDbConnection(ConnStr)
        strSQL = "SELECT * From XBENCH_MEMO Where   번호= " & CStr(번호)
        ado = New System.Data.OleDb.OleDbDataAdapter(strSQL, conn)
        ' The command builder derives the UPDATE that ado.Update runs later from this SELECT.
        cbd = New System.Data.OleDb.OleDbCommandBuilder(ado)
        DT = New System.Data.DataTable
        Try
            ado.Fill(DT)
        Catch ex As Exception
            ' On a read failure the method returns before writing, and the lists are not reloaded.
            F에러리포트("파일읽기실패:" & ex.Message, "XMEMO", False)
            Return
        End Try

        ' If no row matches 번호, nothing is written, but the lists are still reloaded.
        If DT.Rows.Count > 0 Then
            R = DT.Rows(0)

            제목 = CStr(R("제목"))

            Dim MEMO As String = ""
            MEMO &= (StrIF(공개ToolStripMenuItem.Checked, "1", "0"))
            MEMO &= (ASPACE(SUBS(제목, 2, 30), 30))

            MEMO &= (ASPACE(SUBS(제목, 32, 15), 15))
            MEMO &= (ASPACE(SUBS(제목, 47, 4), 4))
            MEMO &= (ASPACE(SUBS(제목, 51, 4), 4))
            MEMO &= (ASPACE(SUBS(제목, 55, 5), 5))
            MEMO &= (ASPACE(SUBS(제목, 60, 5), 5))
            MEMO &= (StrIF(팝업ToolStripMenuItem.Checked, "1", "0"))
            MEMO &= (ASPACE(SUBS(제목, 66, 3), 3))
            MEMO &= (ASPACE(SUBS(제목, 69, 15), 15))
            MEMO &= (ASPACE(SUBS(제목, 84, 1), 1))
            MEMO &= (StrIF(화면고정ToolStripMenuItem.Checked, "1", "0"))
            MEMO &= (StrIF(간단한화면ToolStripMenuItem.Checked, "1", "0"))

            R("제목") = MEMO

            ado.Update(DT)

            R = Nothing

        End If


        ' Reloads the lists so they show the saved flags.
        Call XMEMO개인조회(Nothing, "")
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' The icon is disposed, so this restore path runs once per icon.
        NotifyIcon1.Visible = False
        NotifyIcon1.Dispose()

        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub

    Private Sub ck자동실행_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck자동실행.CheckedChanged
        If 로딩완료 Then
            cfg("자동실행", StrIF(ck자동실행.Checked, "1", "0"))
        End If
    End Sub

    ''' <summary>
    ''' Gray text marks the placeholder state that tb검색_MouseClick checks.
    ''' </summary>
    Private Sub 검색어찾기일러주기()
        If Me.tb검색.Text = "" Then
            Me.tb검색.Text = "검색어"
            Me.tb검색.ForeColor = System.Drawing.Color.Gray
            Me.tb검색.Font = New Font("Tahoma", 9)
        End If
    End Sub

    Private Sub tb검색_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb검색.MouseClick
        ' Black text is a real search term, so it is selected; any other color means the
        ' placeholder is showing, so it is cleared.
        If tb검색.ForeColor = System.Drawing.Color.Black Then
            tb검색.SelectAll()
            tb검색.ForeColor = System.Drawing.Color.Black
        Else
            tb검색.Text = ""
            tb검색.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub tb검색_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.Leave
        ' Puts the placeholder back, the same way 검색어찾기일러주기 does, when focus leaves the box empty.
        If Me.tb검색.Text = "" Then
            Me.tb검색.Text = "검색어"
            Me.tb검색.ForeColor = System.Drawing.Color.Gray
            Me.tb검색.Font = New Font("Tahoma", 9)
        End If
    End Sub
End Class
