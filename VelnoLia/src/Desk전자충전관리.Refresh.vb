Option Strict Off
Option Explicit On

Imports common

Partial Public Class Desk전자충전관리
	Inherits System.Windows.Forms.Form

	Private Sub F계좌조회() '계좌조회
        ' Leaves the grid and the row selection as they are when this check returns True.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3952) Then Exit Sub
        Dim i어댑터 As System.Data.OleDb.OleDbDataAdapter
        Dim i연결 As System.Data.OleDb.OleDbConnection
        Dim i테이블 As DataTable, i행 As Int32
        Dim i거래처ID As Int32, i쿼리$, i조건$, i계좌01$, i계좌03$, i계좌02$, i전화ID$
        ' The client ID goes through drVAL. If it comes out as zero, it is set to 99999 further
        ' down. The row match on the client ID column then compares against 99999 rather than 0.
        i거래처ID = drVAL(read거래처정보(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847400)), True)
        i전화ID = read거래처정보(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847412))
        ' Each account value is upper-cased and run through STRT before being cut down. The three
        ' account values go through the same steps.
        i계좌03 = STRT(read거래처정보(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847422)).ToUpper, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847432), "") '03 '직거래 계좌번호
        i계좌02 = STRT(read거래처정보(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847438)).ToUpper, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847448), "") '02
        i계좌01 = STRT(read거래처정보(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847454)).ToUpper, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847462), "") '01
        ' Only the first three characters left after F순상호 are kept. Those three characters are
        ' what the query and drAT입금 use to match deposits.
        i계좌01 = drLEFT(F순상호(i계좌01), 3)
        i계좌03 = drLEFT(F순상호(i계좌03), 3)
        i계좌02 = drLEFT(F순상호(i계좌02), 3)
        ' An empty 02 or 03 value falls back to the 01 value. That way all three match slots use
        ' an account value, unless 01 is empty as well.
        If i계좌02 = "" Then i계좌02 = i계좌01
        If i계좌03 = "" Then i계좌03 = i계좌01
        If i거래처ID = 0 Then i거래처ID = 99999
        i연결 = New System.Data.OleDb.OleDbConnection(config.ConnStr)

        i쿼리 = "" : i조건 = ""
        ' Single quotes are doubled before each account value is placed inside the SQL text. This
        ' stops a quote in a value from ending the string literal early.
        i조건 = i조건 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847468) & _
                                            i거래처ID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847494) & _
                                            i계좌01.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847682) & _
                                            i계좌02.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847724) & _
                                            i계좌03.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847766)
        ' The cutoff is fourteen days before today, formatted by DTOC4. For example, if today is
        ' the 20th, the cutoff is the 6th of the same month.
        i조건 = i조건 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847780) & _
                        DTOC4(Today.AddDays(-14), False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847836)
        i쿼리 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847844) & i조건 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847912)

        i어댑터 = New System.Data.OleDb.OleDbDataAdapter(i쿼리, i연결)
        i테이블 = New DataTable

        ' If the fill fails, the error text is shown and the method returns. The grid keeps its
        ' previous rows.
        Try
            i어댑터.Fill(i테이블)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try


        ' The row count is set to zero before the new count. This drops the old rows along with
        ' the colors set on them.
        Me.Fp계좌조회S.RowCount = 0
        Me.Fp계좌조회S.RowCount = i테이블.Rows.Count
        ' Holds the index of the client's own matching row. It stays -1 if no row matches.
        Dim i자동충전금액 As Int32 = -1

        Dim i자료 As DataRow, i입금 As Int32, i입금자$

        For i행 = 0 To i테이블.Rows.Count - 1
            With i테이블
                i자료 = .Rows(i행)
            End With
            ' This is a string comparison against the first ten characters of the column. The
            ' whole row turns gray when the client value sorts higher.
            If read거래처정보(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847952)) > drLEFT(NullToStr(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847962))), 10) Then
                Fp계좌조회S.Rows(i행).ForeColor = System.Drawing.Color.Gray
            End If
            i입금자 = NullToStr(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847982)))
            i입금 = System.Convert.ToInt32(NullToNum(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(847996))))

            ' Only rows whose deposit value is zero get highlighted. VB's Or does not
            ' short-circuit, so all three drAT입금 calls always run.
            If i입금 = 0 And (drAT입금(i계좌03, i입금자) Or _
                                    drAT입금(i계좌01, i입금자) Or _
                                    drAT입금(i계좌02, i입금자)) Then
                Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848016), True, True)).BackColor = System.Drawing.Color.OrangeRed
                Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848026), True, True)).ForeColor = System.Drawing.Color.White
                ' The phone cells are highlighted only when the client phone equals the first ten
                ' characters of that column.
                If i전화ID = drLEFT(NullToStr(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848036))), 10) Then
                    Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848056), True, True)).BackColor = System.Drawing.Color.OrangeRed
                    Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848064), True, True)).ForeColor = System.Drawing.Color.White
                End If

                ' If several highlighted rows carry the client ID, the last one wins. That is the
                ' row selected after the loop.
                If CDec(i거래처ID) = NullToNum(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848072))) Then
                    i자동충전금액 = i행
                End If
            End If

            ' Each column index comes from fp계좌조회유틸.pos using a name string.
            Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848090), True, True)).Text = i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848100))
            Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848110), True, True)).Text = NullToStr(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848118))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848138) & NullToStr(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848144)))
            Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848164), True, True)).Text = NullToStr(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848174)))
            Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848188), True, True)).Text = TRA(NullToNum(i자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848198))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848216), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848250), 0, -1)

            ' A zero deposit value shows a fixed text. Any other value is written as the number
            ' itself.
            If i입금 = 0 Then
                Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848256), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848264)
            Else
                Fp계좌조회S.Cells(i행, Me.fp계좌조회유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848272), True, True)).Text = i입금
            End If
            i자료 = Nothing
        Next

        ' Makes the client's row active, selects its first cell, scrolls it to the middle of the
        ' view and passes its index to F계좌행선택.
        If i자동충전금액 > -1 And Fp계좌조회S.RowCount > 0 Then
            Fp계좌조회S.SetActiveCell(i자동충전금액, 0)
            Fp계좌조회S.AddSelection(i자동충전금액, 0, 1, 1)
            Fp계좌조회.ShowRow(0, i자동충전금액, FarPoint.Win.Spread.VerticalPosition.Center)
            F계좌행선택(i자동충전금액)
        End If

    End Sub

    ''' <summary>
    ''' Stores the current time in inh and resets the message bank. It then runs F목록읽기 with ES while
    ''' bt수정답하기 is hidden, and shows the button again once F목록읽기 returns.
    ''' </summary>
    Private Sub F목록새로고침(Optional ByVal ES As Integer = -1) '입금자료
        inh = Now
        config.OCommMsgBank.set초기화(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(848280))

        Me.bt수정답하기.Visible = False
        F목록읽기(ES)
        Me.bt수정답하기.Visible = True
    End Sub
End Class
