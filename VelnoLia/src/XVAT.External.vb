Partial Public Class XVAT
    Inherits System.Windows.Forms.Form


#Region " 멤버 정의 "

    ''' <summary>
    ''' Set to the index of the first checked row in each handler, since it is assigned only while
    ''' cnt is still 0.
    ''' </summary>
    Dim m_i매출_행번호 As Integer
    ''' <summary>
    ''' DefaultView.Find searches this view's sort key, so the view must be sorted on the column
    ''' that holds gID or Find throws.
    ''' </summary>
    Dim m_dt매출 As DataTable
    ''' <summary>
    ''' Holds the result of the last Find, where -1 means no loaded sales record matched.
    ''' </summary>
    Dim m_i매출_인덱스 As Integer

#End Region


    ''' <summary>
    ''' Works in two passes over the grid: the first checks every checked row and can abort before
    ''' anything is written, and the second runs one command per checked row after the user
    ''' confirms.
    ''' </summary>
    Private Sub ctm외부계산서지정_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm외부계산서지정.Click
        Dim irow As Integer

        Dim cmd As OleDb.OleDbCommand
        Dim cnt As Integer

        If fpS.RowCount = 0 Then Exit Sub

        ' Runs only while rdtab종이계산서 is selected; otherwise a message is shown and nothing
        ' changes.
        If rdtab종이계산서.Checked = False Then
            MsgBox("", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        Dim connECSERVER As OleDb.OleDbConnection
        Dim bTran As Boolean = False

        connECSERVER = New OleDb.OleDbConnection(config.ConnStr)
        ' The connection is built here but opened only after the confirmation, so every early exit
        ' leaves it unopened.
        Call DBConn(connECSERVER, True, False)

        Dim svKey As String
        Dim svNum As String
        Dim svName As String
        Dim svXn As String
        Dim svUP As String

        Dim gID As Integer
        Dim pSEQ As Integer

        For irow = 0 To fpS.RowCount - 1

            ' Only cells whose value equals True count; unchecked or empty check cells are
            ' skipped.
            If fpS.Cells(irow, 0).Value = True Then

                gID = CInt(util.drVAL(fpS.Cells(irow, f.pos("", True, True)).Text, True))


                'tax_id로 계약번호 찾기
                m_i매출_인덱스 = m_dt매출.DefaultView.Find(gID)

                ' A row with no matching sales record stops the handler, and the message gives a
                ' 1-based row number, e.g. irow 4 shows 5.
                If m_i매출_인덱스 = -1 Then
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    MsgBox("" & irow + 1, MsgBoxStyle.Critical, "")
                    Exit Sub
                End If


                If cnt = 0 Then
                    m_i매출_행번호 = irow
                End If

                ' Counts checked rows that passed the lookup, which the confirmation prompt shows.
                cnt += 1

                svXn = fpS.Cells(irow, f.pos("", True, True)).Text
                svKey = fpS.Cells(irow, f.pos("", True, True)).Text
                svNum = fpS.Cells(irow, f.pos("", True, True)).Text
                svName = fpS.Cells(irow, f.pos("", True, True)).Text
                svUP = fpS.Cells(irow, f.pos("", True, True)).Text
                ' Only the first character of the cell text is converted, via drLEFT(..., 1).
                pSEQ = CInt(util.drVAL(util.drLEFT(fpS.Cells(irow, f.pos("", True, True)).Text, 1), True))
                gID = CInt(util.drVAL(fpS.Cells(irow, f.pos("", True, True)).Text, True))
                ' One already uploaded row aborts the whole batch, even when earlier checked rows
                ' passed, because no write has happened yet.
                If svXn <> "" Then    ''업로드 된 건
                    MsgBox("", MsgBoxStyle.Information, "" & irow + 1 & "" & svXn & "" & svName & "" & svUP)
                    Exit Sub
                End If

            End If
        Next

        ' No checked rows: the cursor is reset, SIGN is called and the handler returns.
        If cnt = 0 Then
            Me.Cursor = Cursors.Arrow
            Call util.SIGN("", 2, "", True, False, True)
            Exit Sub
        End If

        ' Answering No leaves the data unchanged.
        If MsgBox(cnt & "", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Exit Sub

        connECSERVER.Open()
        cmd = connECSERVER.CreateCommand


        ' The second pass reads the check cells again rather than keeping a list from the first
        ' pass.
        For irow = 0 To fpS.RowCount - 1

            If fpS.Cells(irow, 0).Value = True Then

                ' Here gID comes from the cell Value with CInt directly, not through drVAL.
                gID = CInt(fpS.Cells(irow, f.pos("", True, True)).Value)

                '기재하면 수자료 업데이트 한다.
                Try

                    ' The command text is built by appending gID, one ExecuteNonQuery per row.
                    cmd.CommandText = "" & gID
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' A failing row shows its error and the loop moves on, so rows already run
                    ' keep their update.
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "")
                End Try


            End If

        Next

        connECSERVER.Close()

        ' Reached only after the update pass, never on an early exit.
        F읽기("")

    End Sub

    ''' <summary>
    ''' Same two-pass flow as ctm외부계산서지정_Click, with a different tab requirement and command text.
    ''' </summary>
    Private Sub ctm외부계산서취소_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm외부계산서취소.Click
        Dim irow As Integer

        Dim cmd As OleDb.OleDbCommand
        Dim cnt As Integer

        If fpS.RowCount = 0 Then Exit Sub

        ' Runs only while rdtab외부전자계산서 is selected.
        If rdtab외부전자계산서.Checked = False Then
            MsgBox("", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        Dim connECSERVER As OleDb.OleDbConnection
        Dim bTran As Boolean = False

        connECSERVER = New OleDb.OleDbConnection(config.ConnStr)
        Call DBConn(connECSERVER, True, False)

        Dim svKey As String
        Dim svNum As String
        Dim svName As String
        Dim svXn As String
        Dim svUP As String

        Dim gID As Integer
        Dim pSEQ As Integer

        For irow = 0 To fpS.RowCount - 1

            If fpS.Cells(irow, 0).Value = True Then

                gID = CInt(util.drVAL(fpS.Cells(irow, f.pos("", True, True)).Text, True))


                'tax_id로 계약번호 찾기
                m_i매출_인덱스 = m_dt매출.DefaultView.Find(gID)

                If m_i매출_인덱스 = -1 Then
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    MsgBox("" & irow + 1, MsgBoxStyle.Critical, "")
                    Exit Sub
                End If


                If cnt = 0 Then
                    m_i매출_행번호 = irow
                End If

                cnt += 1

                svXn = fpS.Cells(irow, f.pos("", True, True)).Text
                svKey = fpS.Cells(irow, f.pos("", True, True)).Text
                svNum = fpS.Cells(irow, f.pos("", True, True)).Text
                svName = fpS.Cells(irow, f.pos("", True, True)).Text
                svUP = fpS.Cells(irow, f.pos("", True, True)).Text
                pSEQ = CInt(util.drVAL(util.drLEFT(fpS.Cells(irow, f.pos("", True, True)).Text, 1), True))
                gID = CInt(util.drVAL(fpS.Cells(irow, f.pos("", True, True)).Text, True))
                ' As in the other handler, a non-empty svXn stops the batch before any write.
                If svXn <> "" Then    ''업로드 된 건
                    MsgBox("", MsgBoxStyle.Information, "" & irow + 1 & "" & svXn & "" & svName & "" & svUP)
                    Exit Sub
                End If

            End If
        Next

        If cnt = 0 Then
            Me.Cursor = Cursors.Arrow
            Call util.SIGN("", 2, "", True, False, True)
            Exit Sub
        End If

        ' The count shown is the number of checked rows that passed validation.
        If MsgBox(cnt & "", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Exit Sub

        connECSERVER.Open()
        cmd = connECSERVER.CreateCommand


        For irow = 0 To fpS.RowCount - 1

            If fpS.Cells(irow, 0).Value = True Then

                gID = CInt(fpS.Cells(irow, f.pos("", True, True)).Value)

                '기재하면 수자료 업데이트 한다.
                Try

                    ' Each checked row's gID is appended to the command text and run on its own.
                    cmd.CommandText = "" & gID
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "")
                End Try


            End If

        Next

        connECSERVER.Close()

        ' Called only when the update loop has run.
        F읽기("")
    End Sub

End Class
