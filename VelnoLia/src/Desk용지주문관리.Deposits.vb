Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    Dim ibr As fp유틸
    ''' <summary>
    ''' Fills the sheet with the last 14 days of rmEvent rows whose 입금 text matches the partner
    ''' pattern, colors unpaid rows whose content mentions any account fragment, and selects the
    ''' matched row through F계좌조회행선택.
    ''' </summary>
    Private Sub F입금내역조회(ByVal a As OleDb.OleDbConnection)
        '출고 계좌정리
        Dim rdo거래처 As Integer = drVAL(read거래처정보("795114"), True)
        Dim str보내는사람 As String = read거래처정보("795126")
        Dim str거래처계좌번호 As String = STRT(read거래처정보("795136").ToUpper, "795146", "")
        Dim 계좌번호2 As String = STRT(read거래처정보("795152").ToUpper, "795160", "")
        Dim 계좌번호3 As String = STRT(read거래처정보("795166").ToUpper, "795176", "")
        계좌번호2 = drLEFT(F순상호(계좌번호2), 3)
        계좌번호3 = drLEFT(F순상호(계좌번호3), 3)
        str거래처계좌번호 = drLEFT(F순상호(str거래처계좌번호), 3)

        ' If the first account is empty, the second prefix stands in for it in both the pattern
        ' and the content check.
        If str거래처계좌번호 = "" Then str거래처계좌번호 = 계좌번호2

        ' A zero code becomes 99999 before it enters the pattern and the row comparison.
        If rdo거래처 = 0 Then rdo거래처 = 99999

        Dim bor2 As OleDb.OleDbDataAdapter, dt As New DataTable, 내용 As String
        Dim 입금 As Integer = 0, 추가 As String = ""
        Dim sql As String = ""
        Dim 검색조건 As String
        ' Wildcards separate every piece, so LIKE needs them in this order; code 123 with prefixes
        ' "ABC" and "XYZ" gives "%123%ABC%XYZ%".
        If 계좌번호3 = "" Then
            검색조건 = "%" & rdo거래처 & "%" & 계좌번호2 & "%" & str거래처계좌번호 & "%"
        Else
            검색조건 = "%" & rdo거래처 & "%" & 계좌번호2 & "%" & str거래처계좌번호 & "%" & 계좌번호3 & "%"
        End If
        sql = sql & "SELECT 주문번호, 거래처코드, 잔액, 내용, 입금 FROM rmEvent WHERE (입금 LIKE ?)"

        ' The send date is compared as text against the string that DTOC4 returns for fourteen
        ' days before today.
        sql = sql & " AND 발송 >= '" & DTOC4(Today.AddDays(-14), False) & "'"
        추가 = "795828" & sql & "795896"

        bor2 = New OleDb.OleDbDataAdapter(추가, a)
        ' OleDb binds parameters by position, so this one value fills the single ? in the LIKE
        ' clause.
        bor2.SelectCommand.Parameters.AddWithValue("?", 검색조건)
        Try
            bor2.Fill(dt)
        Catch ex As Exception
            ' On a failed query the message is shown and the sheet keeps its previous rows.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim targetRow As Integer = -1

        ' Dropping to zero rows first removes the old rows before the new count is set.
        Fp계좌조회S.RowCount = 0
        Fp계좌조회S.RowCount = dt.Rows.Count
        For i As Integer = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                If read거래처정보("795936") > drLEFT(NullToStr(.Item("795946")), 10) Then Fp계좌조회S.Rows(i).ForeColor = Color.Gray

                내용 = NullToStr(.Item("795966"))
                입금 = NullToNum(.Item("795980"))

                If 입금 = 0 And (drAT입금(str거래처계좌번호, 내용) Or drAT입금(계좌번호2, 내용) Or drAT입금(계좌번호3, 내용)) Then


                    Fp계좌조회S.Cells(i, ibr.pos("796000", True, True)).BackColor = Color.OrangeRed
                    Fp계좌조회S.Cells(i, ibr.pos("796010", True, True)).ForeColor = Color.White
                    If str보내는사람 = drLEFT(NullToStr(.Item("796020")), 10) Then
                        Fp계좌조회S.Cells(i, ibr.pos("796040", True, True)).BackColor = Color.OrangeRed
                        Fp계좌조회S.Cells(i, ibr.pos("796048", True, True)).ForeColor = Color.White

                    End If
                    ' The loop keeps going, so the last unpaid matching row with this code wins.
                    If rdo거래처 = NullToNum(.Item("796056")) Then targetRow = i

                End If
                Fp계좌조회S.Cells(i, ibr.pos("796074", True, True)).Text = .Item("796084")
                Fp계좌조회S.Cells(i, ibr.pos("796094", True, True)).Text = NullToStr(.Item("796102")) & vbCr & NullToStr(.Item("796128"))
                Fp계좌조회S.Cells(i, ibr.pos("796148", True, True)).Text = NullToStr(.Item("796158"))
                Fp계좌조회S.Cells(i, ibr.pos("796172", True, True)).Text = TRA(NullToNum(.Item("796182")), "796200", "796234", 0, True)
                If 입금 = 0 Then
                    Fp계좌조회S.Cells(i, ibr.pos("796240", True, True)).Text = "0"
                Else
                    Fp계좌조회S.Cells(i, ibr.pos("796256", True, True)).Text = 입금
                End If
            End With
        Next
        If targetRow > -1 Then
            If Fp계좌조회S.RowCount > 0 Then

                Fp계좌조회S.SetActiveCell(targetRow, 0)
                Fp계좌조회S.AddSelection(targetRow, 0, 1, 1)
                With Fp계좌조회
                    ' Scrolls so the selected row appears at the top of the view.
                    .ShowRow(0, targetRow, FarPoint.Win.Spread.VerticalPosition.Top)

                End With
                F계좌조회행선택(targetRow)
            End If

        End If
    End Sub
    Private m_새로고침시각 As Date
    ''' <summary>
    ''' Stamps the reload time in m_새로고침시각, resets the message state, and hides the button while F주문목록읽기
    ''' reloads, then shows it again.
    ''' </summary>
    Private Sub F목록새로고침(ByVal a As OleDb.OleDbConnection, Optional ByVal b As Integer = -1)
        m_새로고침시각 = Now()

        OCommMsgBank.set초기화("796264")
        bt수정답하기.Visible = False
        F주문목록읽기(a, b)
        bt수정답하기.Visible = True


    End Sub

End Class
