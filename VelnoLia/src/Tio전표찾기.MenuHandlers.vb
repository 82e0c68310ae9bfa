Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    Dim apao As Integer
    Private apar As Boolean

    '-----------------------------------------------------------------------
    ' 복제 Procedures
    '-----------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm견적서복수거래처로일괄등록.Click

        Dim R, C As Integer
        Dim mCode As String

        Dim F As New SEL_CUST
        F.ShowDialog()
        If F.DialogResult <> DialogResult.OK Then Exit Sub
        If F.MARR Is Nothing OrElse F.MARR.Length <= 0 Then Exit Sub

        Dim stGUBUN, EJUNDATE, stDSSA As String

        EJUNDATE = util.DTOC(dt변경일자.Value, False, 0)

        Dim 변경일자 As Date = dt변경일자.Value
        With 변경일자
            ' The target date must fall no later than svDAY_OVER days past the virtual clock and
            ' no earlier than svSTARTYEAR. For example, with the clock on the 10th and svDAY_OVER
            ' = 3, the 13th passes and the 14th is rejected.
            If (.Date > config.x가상시계.AddDays(config.svDAY_OVER)) Or (.Year < config.svSTARTYEAR) Then
                util.SIGN("전표일자가 잘못되었습니다.", 2, "전표일자 확인", True, False, True)
                Exit Sub
            Else
                ' Past-date permission is checked only once the date is within range, and a
                ' refusal ends the copy with nothing written.
                If ILUTIL.F과거전표권한체크(.Date) = False Then Exit Sub

            End If
        End With

        If MsgBox("선택한 매출건에 대해서 '" & CStr(F.MARR.Length) & "'개 거래처에로 " & util.DTOC4(변경일자, False) & " 일자로 복제합니다 진행하겠습니까?", MsgBoxStyle.YesNo, "복제") = MsgBoxResult.No Then Exit Sub

        C = -1
        For R = 0 To fps.RowCount - 1
            If fps.Cells(R, 0).Value = True AndAlso fps.Rows(R).Visible Then
                C = R

                Exit For
            End If
        Next

        If C < 0 Then Exit Sub
        R = C

        ' mCode, mJunNo and apag are taken from the source row here and stay set on the form after
        ' the handler ends.
        mCode = util.SUBS(fps.Cells(R, fp그리드유틸.pos("매출번호", True, True)).Text, 3, 10000000)
        mJunNo = CInt(util.drVAL(fps.Cells(R, fp그리드유틸.pos("전표번호", True, True)).Text, True))
        apag = fps.Cells(R, fp그리드유틸.pos("비고", True, True)).Text

        stGUBUN = fps.Cells(R, fp그리드유틸.pos("구분", True, True)).Text
        If stGUBUN = "수주" Or stGUBUN = "매품" Then MsgBox("수주 매품은 복제할수 없습니다 !") : Exit Sub

        cmd전표 = ParamConn.CreateCommand
        ' A matching row in the plain tbl매출 table means the voucher was already transferred to a
        ' customer, and such vouchers cannot be copied.
        cmd전표.CommandText = "Select * from tbl매출 where 매출번호= ? and  전표번호=" & mJunNo
        cmd전표.Parameters.AddWithValue("@매출번호", mCode)

        rd전표 = cmd전표.ExecuteReader
        If rd전표.Read Then
            MsgBox(" 이미 거래처에로 매출이 이관된 매출 입니다.      " & vbCrLf &
                 "초기 전표 입력( " & rd전표("거래처명") & " )     " & vbCrLf &
                 "보조 전표 입력( " & util.NullToStr(rd전표("보조전표거래처명")) & " )" & vbCrLf &
                 "이관된 매출은 복제할수 없습니다." & vbCrLf &
                 "전표를 확인하여 주십시오.", MsgBoxStyle.Critical, "확인")
            ' The reader is closed on both paths because cmd전표 is reused for ExecuteScalar next.
            rd전표.Close()
            Exit Sub
        End If
        rd전표.Close()

        ' Sales lines are kept in tables named tbl매출 plus the first two characters of mCode, so
        ' the voucher must exist in its own table.
        cmd전표.CommandText = "select count(*) from tbl매출" & util.drLEFT(mCode, 2) & " where 매출번호= ? and 전표번호=" & mJunNo
        If cmd전표.ExecuteScalar = 0 Then MsgBox("매출테이블에 전표가 없습니다 !!", MsgBoxStyle.Critical, "확인") : Exit Sub

        ' The copy is written to the table picked by the target date's first two characters, so
        ' that prefix must match the source's.
        If (fps.RowCount = 0) Or (util.drLEFT(mCode, 2) <> util.drLEFT(EJUNDATE, 2)) Then MsgBox("옮기는 대상 거래처를 찾을수 없습니다 " & vbCrLf & "<!한다른 해에로도 매출을 옮길수 있습니다> ") : Exit Sub

        Dim H As New TIOSHEET
        Dim O As New IL91_BIGO2
        Dim mSEQ, 전표번호, mSEQ1, i As Integer

        cmd전표 = ParamConn.CreateCommand
        ' OLE DB binds the ? markers by position, so these parameters must be added in the same
        ' order as the column list in the INSERT below. They are added once and only their values
        ' change for each line.
        cmd전표.Parameters.Add("@SEQ1", OleDbType.Integer)
        cmd전표.Parameters.Add("@SEQ2", OleDbType.Integer)
        cmd전표.Parameters.Add("@JUNDATE", OleDbType.VarChar, 8)
        cmd전표.Parameters.Add("@PNTCUSTCODE", OleDbType.Integer)
        cmd전표.Parameters.Add("@CUSTCODE", OleDbType.Integer)
        cmd전표.Parameters.Add("@CUSTDANGA", OleDbType.Integer)
        cmd전표.Parameters.Add("@ITEMNAME", OleDbType.VarChar, 255)
        cmd전표.Parameters.Add("@QTY", OleDbType.Decimal)
        cmd전표.Parameters.Add("@DANGA", OleDbType.Decimal)
        cmd전표.Parameters.Add("@SANGWOL", OleDbType.Decimal)
        cmd전표.Parameters.Add("@GONGDAN", OleDbType.Decimal)
        cmd전표.Parameters.Add("@IOJPFLAG", OleDbType.Integer)
        cmd전표.Parameters.Add("@DCSU", OleDbType.Integer)
        cmd전표.Parameters.Add("@CHULGODANGA", OleDbType.Decimal)
        cmd전표.Parameters.Add("@JEPUMBIGO", OleDbType.VarChar, 255)
        cmd전표.Parameters.Add("@SNO", OleDbType.Integer)

        For R = 0 To F.MARR.Length - 1

            ' Every pass reads row C, so each selected customer receives a copy of the same source
            ' voucher.
            mCode = util.SUBS(fps.Cells(C, fp그리드유틸.pos("매출번호", True, True)).Text, 3, 10000000)
            mSEQ = CInt(util.drVAL(fps.Cells(C, fp그리드유틸.pos("일련번호", True, True)).Text, True))
            전표번호 = CInt(util.drVAL(fps.Cells(C, fp그리드유틸.pos("전표번호", True, True)).Text, True))

            ' The same 매출번호 key is bound as a parameter, while 일련번호 and 전표번호 are joined into the
            ' SQL text as numbers.
            da전표 = New OleDbDataAdapter("select 매출번호,pjno as 거래처,dnga as 단가,smoney as 상월,cmoney as 공단," &
            "qty as 수량,st as 수불구분,mjno as 매출구분,isnull(pnjno,'') as 메인거래처,DCSU as DC수,CHULGODANGA as 출고단가,MoREAD as 분류,t_cost as 건별거래처," &
            "Kucode as 관리코드,sno as 일련번호,sgname as 내역 from tbl매출" & util.drLEFT(mCode, 2) & " where 매출번호= ? and 일련번호=" & mSEQ & " and 전표번호=" & 전표번호, ParamConn)
            da전표.SelectCommand.Parameters.AddWithValue("@매출번호", mCode)
            dt전표 = New DataTable
            da전표.Fill(dt전표)

            ' One new number is drawn per customer, so all lines copied for that customer share
            ' mSEQ1.
            mSEQ1 = H.F신규번호(ParamConn, EJUNDATE, "", "", True)

            For i = 0 To dt전표.Rows.Count - 1
                With dt전표.Rows(i)
                    cmd전표.Parameters("@SEQ1").Value = .Item("매출구분")
                    cmd전표.Parameters("@SEQ2").Value = mSEQ1
                    cmd전표.Parameters("@JUNDATE").Value = EJUNDATE
                    cmd전표.Parameters("@PNTCUSTCODE").Value = .Item("거래처")
                    cmd전표.Parameters("@CUSTDANGA").Value = .Item("단가")
                    ' The customer column takes the picked customer code, and the remaining
                    ' columns come from the source line.
                    cmd전표.Parameters("@CUSTCODE").Value = F.MARR(R)
                    cmd전표.Parameters("@ITEMNAME").Value = .Item("내역")
                    cmd전표.Parameters("@QTY").Value = .Item("수량")
                    cmd전표.Parameters("@DANGA").Value = .Item("단가")
                    cmd전표.Parameters("@SANGWOL").Value = .Item("상월")
                    cmd전표.Parameters("@GONGDAN").Value = .Item("공단")
                    cmd전표.Parameters("@IOJPFLAG").Value = .Item("수불구분")
                    cmd전표.Parameters("@DCSU").Value = .Item("DC수")
                    cmd전표.Parameters("@CHULGODANGA").Value = .Item("출고단가")

                    ' The source 일련번호 is decoded, given the current timestamp, and re-encoded into
                    ' Sno, so each copy carries a fresh stamp.
                    O.Decoding(CStr(.Item("일련번호")))
                    O.TimeStamp = util.TimeStamp()
                    cmd전표.Parameters("@SNO").Value = O.Encoding()

                    cmd전표.Parameters("@JEPUMBIGO").Value = .Item("관리코드")

                End With

                With cmd전표
                    ' REPL adds 15 "?," markers and one final "?" follows them, one marker for
                    ' each of the 16 listed columns.
                    .CommandText = "insert into tbl매출" & util.drLEFT(EJUNDATE, 2) & "(SEQ1,SEQ2,JUNDATE,PNTCUSTCODE,CUSTCODE,CUSTDANGA,ITEMNAME,QTY,DANGA,SANGWOL,GONGDAN,IOJPFLAG,DCSU,CHULGODANGA,JEPUMBIGO,Sno) values(" &
                      util.REPL("?,", 15) & "?)"
                End With
                cmd전표.ExecuteNonQuery()

            Next

            ' The customer's DSSA value is read only to make the work-log entry readable.
            stDSSA = CStr(DBUtil.GuraeReadFast(ParamConn, "Select DSSA from tblja where code=", F.MARR(R), False, False))
            MainUt.F작업로그기록(ParamConn, mCode & ",전표번호=" & 전표번호 & ",거래처=" & stDSSA & ",전표일자=" & EJUNDATE & ",일련번호=" & mSEQ1, "전표옮기기", False, mCode, 전표번호, "mCode,mJunNo,stDSSA,EJUNDATE,일련번호")

        Next

        ' The receivables check and the daily settlement run once, after all customers are copied,
        ' for the single target date.
        MainUt.MISUCHECK("", EJUNDATE, Nothing)
        ILUTIL.F일결산표시(ParamConn, EJUNDATE, False)

        ' The statement view is rebuilt so the new copies appear in it.
        F거래표보기를_만든다(False)

        MsgBox("<자동차>  매출정보 거래처에로 복제 완료~~~", MsgBoxStyle.Information, util.YEAR4(EJUNDATE))

    End Sub

    Private Sub tb검색_TextChanged(sender As Object, e As EventArgs) Handles tb검색.TextChanged

        apao = 0
    End Sub


    Private Sub ctm간단한화면구성_Click(sender As Object, e As EventArgs) Handles ctm간단한화면구성.Click
        ctm간단한화면구성.Checked = Not ctm간단한화면구성.Checked
        ' The simple layout hides the period panel, and turning it off shows the panel again.
        pn기간.Visible = Not ctm간단한화면구성.Checked
    End Sub

    Private Sub cb정렬_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb정렬.SelectedIndexChanged
        ' Only sort indexes 2 and 3 change the label, and any other index keeps the last text.
        Select Case cb정렬.SelectedIndex
            Case 2 : ck개별거래처.Text = "개별거래처"
            Case 3 : ck개별거래처.Text = "거래처별" & config.SaName("거래처별")
        End Select
    End Sub

    Private Sub ctm거래표_수주만_Click(sender As Object, e As EventArgs) Handles ctm거래표_수주만.Click
        ' apar is set before the shared statement handler runs, and that handler reads it to show
        ' orders only.
        apar = True
        Call ctm거래표보기_Click(sender, e)
    End Sub

End Class
