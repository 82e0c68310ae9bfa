Imports System.Data.OleDb
Imports System.Text

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    Private Sub 마감처리(ByVal 날자 As Date)
        Dim Arr과거ARRAY As New ArrayList
        If fps.RowCount = 0 Then Return

        ' The target date must fall within one year of x가상시계's year: if that year is Y, only years
        ' Y-1, Y and Y+1 pass, and anything else stops with a message before any database work.
        If 날자.Year > x가상시계.Year + 1 Or 날자.Year < x가상시계.Year - 1 Then
            MsgBox("적용일자가 올바르지 않습니다.", MsgBoxStyle.OkOnly, Nothing)
            Return
        End If

        Dim 옛날부터이전 As Boolean = False
        Dim 작년건에대해서 As Boolean = False

        Dim i As Integer = 0
        Dim mIlja, A As String
        ' This is the first pass over the grid, and it only sets flags. A row counts only when its
        ' check cell is True and the row is visible. The first four characters of the voucher
        ' number are read as the voucher's year.
        For i = 0 To fps.RowCount - 1
            If (fps.Cells(i, 0).Value = True) AndAlso fps.Rows(i).Visible = True Then
                mIlja = drLEFT(fps.Cells(i, fpsCols.pos("전표번호", True, True)).Text, 4)
                ' Flags a move of a last-year voucher into the current year, or of a current-year
                ' voucher back into last year. Same-year moves set neither flag.
                If drVAL(mIlja, True) = x가상시계.Year - 1 And 날자.Year = x가상시계.Year Then
                    옛날부터이전 = True
                ElseIf drVAL(mIlja, True) = x가상시계.Year And 날자.Year = x가상시계.Year - 1 Then
                    작년건에대해서 = True
                End If
            End If
        Next

        ' Only cross-year moves offer to align the LASTJURYO setting with the server clock's date.
        ' Answering No still lets the move continue.
        If (옛날부터이전 = True Or 작년건에대해서 = True) Then

            Dim LastJuryoYMD, bufstr As String
            LastJuryoYMD = cfgRead("LASTJURYO", "", "")
            If LastJuryoYMD <> DTOC(x서버시계, False, 0) Then
                bufstr = "진료기간마감 설정을 마지막 처리 일자 전표에 맞게 설정 하시겠습니까?"
                If (MsgBox(bufstr, MsgBoxStyle.YesNo, "셋팅") = MsgBoxResult.Yes) Then
                    cfg("LASTJURYO", DTOC(x서버시계, False, 0))
                End If
            End If

        End If


        ' When the target year is past the clock year, Make새해IL runs on the connection before any
        ' voucher is checked or copied.
        If 날자.Year > x가상시계.Year Then
            DBUtil.Make새해IL(ParamConn)
        End If

        ' The count of checked, visible rows appears only in the confirmation prompt. Answering No
        ' ends the method with nothing written.
        Dim nCount As Integer = 0
        For i = 0 To fps.RowCount - 1
            If (fps.Cells(i, 0).Value = True) AndAlso fps.Rows(i).Visible = True Then
                nCount += 1
            End If
        Next

        ' A, the formatted target date, serves three purposes: it becomes the new IWILJA, it is
        ' compared with each source date, and its first two characters pick the ILWON table to
        ' insert into.
        A = DTOC(날자, False, 0)
        If MsgBox("전표선택은 " & nCount & "건 이며 적용일자는 " & YEAR4(A) & "년도에 전표" & vbCrLf & "추가발생 하시겠습니까?", MsgBoxStyle.YesNo, "마감처리 확인") = MsgBoxResult.No Then Return

        ' This validation pass checks every selected row before any row is written, so a failure
        ' here leaves the data untouched. A row fails if an ILWON entry already has the same date
        ' and group number, if it has no ILMGD record, if its 입력원 is not allowed, or if its date
        ' equals A.
        For i = 0 To fps.RowCount - 1
            If (fps.Cells(i, 0).Value = True) AndAlso fps.Rows(i).Visible = True Then
                ' The voucher-number text from position 3 onward is the date key, compared against
                ' IWILJA, IMILJA and JOILJA.
                mIlja = SUBS(fps.Cells(i, fpsCols.pos("전표번호", True, True)).Text, 3, 10000000)
                mJunNo = CInt(drVAL(fps.Cells(i, fpsCols.pos("군번", True, True)).Text, True))
                m입력원 = fps.Cells(i, fpsCols.pos("입력원", True, True)).Text
                cmdIL = ParamConn.CreateCommand()
                cmdIL.CommandText = "select * from ILWON where IWILJA=? and IWNO=" & mJunNo
                cmdIL.Parameters.AddWithValue("IWILJA", mIlja)

                rdIL = cmdIL.ExecuteReader
                If rdIL.Read = True Then
                    ' The reader is closed before returning because cmdIL and the connection are
                    ' reused later.
                    MsgBox(mIlja & "-" & mJunNo & "번 전표번호는 중복된 전표번호가 있습니다 [" & rdIL("IWSAYONG") & "]" & "//" & "[" & NullToStr(rdIL("IWCODE")) & "]" & vbCrLf & "전표번호를 수정후에 " & vbCrLf & "과거건 추가하기를 하여 주시기 바랍니다.", MsgBoxStyle.Critical, "마감(과거건추가) 오류")
                    rdIL.Close()
                    Return
                End If
                rdIL.Close()
                ' Parameters are cleared because the same command object is reused. IMLID receives
                ' the first two characters of the date key.
                cmdIL.CommandText = "select COUNT(*) from ILMGD where IMLID=? and IMILJA=? and IMNO=" & mJunNo
                cmdIL.Parameters.Clear()
                cmdIL.Parameters.AddWithValue("IMLID", drLEFT(mIlja, 2))
                cmdIL.Parameters.AddWithValue("IMILJA", mIlja)
                If cmdIL.ExecuteScalar = 0 Then
                    MsgBox("마감 테이블에서 전표번호를 찾을수 없습니다." & vbCrLf & "과거건 추가하기시 전표번호 수정이 잘못 되었습니다", MsgBoxStyle.Critical, "마감처리 오류")
                    Return
                End If

                ' An empty 입력원 is accepted along with the listed sources. The error title shows
                ' the 1-based grid row.
                Select Case m입력원
                    Case "", "금융", "전표복사", "예금계좌", "출납전표", "자금이체", "약품전표", "약품재정"
                    Case Else
                        MsgBox("금융 입력 전표만 과거건 추가하기가 가능합니다.", MsgBoxStyle.Critical, "入力元:" & (i + 1))
                        Return
                End Select

                If (fps.RowCount = 0 Or mIlja = A) Then
                    MsgBox("같은 일자로는 과거건 추가하기를 할 수 없습니다.", MsgBoxStyle.OkOnly, Nothing)
                    Return
                End If

                If fps.Cells(i, fpsCols.pos("계정", True, True)).Text = "受信" Or fps.Cells(i, fpsCols.pos("계정", True, True)).Text = "貸金" Then
                    MsgBox("마감 후에는 추가할 수 없는 계정입니다.", MsgBoxStyle.OkOnly, Nothing)
                    Return
                End If
                If fps.Cells(i, fpsCols.pos("마감", True, True)).Value = True Then
                    MsgBox("마감된 전표를 선택하셨습니다.마감이 선택된 전표는 이동이 불가능 합니다." & vbCrLf & "업데이트 하세요.", MsgBoxStyle.OkOnly, Nothing)
                    Return
                End If

                ' Only the count of this list is used, to detect that no row was selected.
                Arr과거ARRAY.Add(mJunNo)
            End If
        Next

        If Arr과거ARRAY.Count = 0 Then
            MsgBox("선택된 전표가 없습니다.", MsgBoxStyle.Critical, "마감처리")
            Return
        End If
        ' This is a second date check, against the clock plus config.svDAY_OVER days and against
        ' svSTARTYEAR.
        If 날자.Date > x가상시계.AddDays(config.svDAY_OVER) Or 날자.Year < svSTARTYEAR Then
            SIGN("날자오류", 2, "선택된 날자는 경리거래처에 있으나 정상적인 날자가 아닙니다. help@support.example", True, False, True)
            Return
        End If


        ' F과거전표권한체크 returning False ends the method without a message here.
        If F과거전표권한체크(날자) = False Then Return

        ' Every early return below resets the cursor to Arrow itself.
        Cursor = Cursors.WaitCursor


        ' The parameters are declared once and their values overwritten for each entry. OleDb
        ' binds ? placeholders by position, so the order of these Add calls must match the
        ' insert's column list. For example, the parameter named IWCODE, which holds JOCODE2,
        ' fills column IWCODE2.
        Dim TS As New TIOSHEET
        Dim drJJJ As String
        Dim j, ilNO, ino, junNo As Integer
        Dim oBigo2 As New IL91_BIGO2
        cmdIL = ParamConn.CreateCommand()
        cmdIL.Parameters.Add("CODE", OleDbType.Integer)
        cmdIL.Parameters.Add("NO", OleDbType.Integer)
        cmdIL.Parameters.Add("IWILJA", OleDbType.VarChar, 8)
        cmdIL.Parameters.Add("IWDEPART", OleDbType.Integer)
        cmdIL.Parameters.Add("IWOUTAME", OleDbType.Integer)
        cmdIL.Parameters.Add("IWOUTIN", OleDbType.Integer)
        cmdIL.Parameters.Add("IWSAYONG", OleDbType.VarChar, 255)
        cmdIL.Parameters.Add("IWMONEY", OleDbType.Decimal)
        cmdIL.Parameters.Add("IWLIMITMONEY", OleDbType.Decimal)
        cmdIL.Parameters.Add("IWTOTALMONEY", OleDbType.Decimal)
        cmdIL.Parameters.Add("IWMONEY2", OleDbType.Decimal)
        cmdIL.Parameters.Add("IWCODE", OleDbType.Integer)
        cmdIL.Parameters.Add("IWDRCODE", OleDbType.Integer)
        cmdIL.Parameters.Add("IWJJJ", OleDbType.Decimal)
        cmdIL.Parameters.Add("IWJUCODE", OleDbType.Integer)
        cmdIL.Parameters.Add("IWBIGO", OleDbType.VarChar, 255)
        cmdIL.Parameters.Add("IWBIGO2", OleDbType.VarWChar, 255)
        cmdIL.Parameters.Add("IWUPDATENAME", OleDbType.Integer)

        ' This is the write pass. The account and 마감 checks run in the validation pass above, so
        ' no row is moved when any selected row would be rejected.
        For i = 0 To fps.RowCount - 1
            If (fps.Cells(i, 0).Value = True) AndAlso fps.Rows(i).Visible = True Then
                mIlja = SUBS(fps.Cells(i, fpsCols.pos("전표번호", True, True)).Text, 3, 10000000)
                ino = CInt(drVAL(fps.Cells(i, fpsCols.pos("군번", True, True)).Text, True))
                junNo = CInt(drVAL(fps.Cells(i, fpsCols.pos("전표번호", True, True)).Text, True))
                drJJJ = fps.Cells(i, fpsCols.pos("JJJ", True, True)).Text
                ' The ILJOY table suffix comes from the source date's first two characters.
                ' Entries are selected by date, group number ino and voucher number junNo.
                daIL = New OleDbDataAdapter("select * from ILJOY" & drLEFT(mIlja, 2) & " where JOILJA=? and JONO=" & ino & " and JOJUNNO=" & junNo, ParamConn)
                daIL.SelectCommand.Parameters.AddWithValue("JOILJA", mIlja)
                dtIL = New DataTable
                daIL.Fill(dtIL)
                ' One new number is taken per selected row, and every entry of that row shares it.
                ' Only the last value reaches the final message.
                ilNO = TS.F신규번호(ParamConn, A, "", "", True)

                For j = 0 To dtIL.Rows.Count - 1
                    With dtIL.Rows(j)
                        cmdIL.Parameters("IWILJA").Value = A
                        cmdIL.Parameters("NO").Value = ilNO
                        cmdIL.Parameters("CODE").Value = .Item("JOCODE")
                        cmdIL.Parameters("IWDEPART").Value = .Item("JODEPART")
                        cmdIL.Parameters("IWOUTAME").Value = .Item("JOOUTAME")
                        cmdIL.Parameters("IWOUTIN").Value = .Item("JOOUTIN")
                        cmdIL.Parameters("IWSAYONG").Value = .Item("JOSAYONG")
                        cmdIL.Parameters("IWMONEY").Value = .Item("JOMONEY")
                        cmdIL.Parameters("IWLIMITMONEY").Value = .Item("JOLIMITMONEY")
                        cmdIL.Parameters("IWTOTALMONEY").Value = .Item("JOTOTALMONEY")
                        cmdIL.Parameters("IWMONEY2").Value = .Item("JOMONEY2")
                        cmdIL.Parameters("IWCODE").Value = .Item("JOCODE2")
                        cmdIL.Parameters("IWDRCODE").Value = .Item("JODRCODE")
                        cmdIL.Parameters("IWJJJ").Value = .Item("JOJJJ")
                        cmdIL.Parameters("IWJUCODE").Value = .Item("JOJUCODE")
                        ' BIGO2 is decoded from the source and given a fresh timestamp, and 검수량 is
                        ' reset to 0 before it is re-encoded for the copy.
                        oBigo2.Decoding(.Item("JOBIGO2"))
                        oBigo2.TimeStamp = TimeStamp()
                        oBigo2.검수량 = 0
                        cmdIL.Parameters("IWBIGO2").Value = oBigo2.Encoding()
                        cmdIL.Parameters("IWBIGO").Value = .Item("JOBIGO")
                        cmdIL.Parameters("IWUPDATENAME").Value = .Item("JOUPDATENAME")
                    End With
                    ' The placeholder count must equal both the 18 columns and the 18 parameters
                    ' added above.
                    cmdIL.CommandText = "insert into ILWON" & drLEFT(A, 2) & " (IWCODE,IWNO,IWILJA,IWDEPART,IWOUTAME,IWOUTIN,IWSAYONG,IWMONEY,IWLIMITMONEY,IWTOTALMONEY,IWMONEY2,IWCODE2,IWDRCODE,IWJJJ,IWJUCODE,IWBIGO,IWBIGO2,IWUPDATENAME) values (" & REPL("?,", 17) & "?)"
                    cmdIL.ExecuteNonQuery()
                Next
                ' Once the copies exist, the source entries are deleted. The ILMGD record is then
                ' re-keyed from the old year and group number to the target year and new number.
                cmdIL2 = ParamConn.CreateCommand()
                cmdIL2.CommandText = "delete from ILJOY" & drLEFT(mIlja, 2) & " where JOILJA=? and JONO=" & ino & " and JOJUNNO=" & junNo
                cmdIL2.Parameters.AddWithValue("JOILJA", mIlja)
                cmdIL2.ExecuteNonQuery()
                cmdIL2.Parameters.Clear()
                cmdIL2.CommandText = "update ILMGD set IMYEAR=" & YEAR4(A) & ", IMNO=" & ilNO & " where IMYEAR=" & YEAR4(mIlja) & " and IMNO=" & ino & " and IMJUNNO=" & junNo
                cmdIL2.ExecuteNonQuery()

                ' The log detail reads old date, group number, JJJ, new date and new number, in
                ' that order.
                MainUT.F작업로그기록(ParamConn, mIlja & "," & ino & "," & drJJJ & "," & A & "," & ilNO, "과거건추가하기", False, mIlja, ino, "")

                ' Balances are refreshed for each source date inside the loop. The target date is
                ' refreshed only once, after the loop.
                MISUCHECK("", mIlja, Nothing)
                Call F일결산표시(ParamConn, mIlja, False)
            End If
        Next

        MISUCHECK("", A, Nothing)
        Call F일결산표시(ParamConn, A, False)
        ' The list is reset so the moved rows no longer show under their old dates.
        Call FFF검색(False)

        Cursor = Cursors.Arrow
        ' The title shows the target year and the last number assigned.
        MsgBox("과거건 추가하기가 완료되었습니다.", MsgBoxStyle.Information, YEAR4(A) & "년도 전표번호 " & ilNO)

    End Sub

End Class
