Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports LormeLia

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the slip number of the row being checked in the validation pass, so afterwards it
    ''' keeps the last checked row's number.
    ''' </summary>
    Public mJunNo As Integer
    Dim cmd전표 As OleDbCommand
    Dim fp그리드유틸 As fp유틸
    Public ParamConn As OleDbConnection
    Dim da전표 As OleDbDataAdapter
    Dim rd전표 As OleDbDataReader
    Dim dt전표 As DataTable
    ''' <summary>
    ''' Holds the 확정_주영구분 text of the row currently being checked.
    ''' </summary>
    Dim apag As String

    ''' <summary>
    ''' Every sheet pass looks only at rows whose column 0 is ticked and that are visible, so a
    ''' ticked row hidden by a filter is never checked or moved.
    ''' </summary>
    Private Sub F전표시트이동(ByVal a연월일 As Date)
        With Me
            Dim arrList As New ArrayList
            Dim i As Integer, a대표일자 As String, a건수 As Integer
            Dim b타연간이동 As Boolean
            Dim r As Integer
            If .fps.RowCount = 0 Then Exit Sub
            ' Accepts only target years within one of the virtual clock's year: with clock year Y,
            ' the years Y-1, Y and Y+1 pass, while Y+2 or Y-2 shows the date message and stops.
            If a연월일.Year > config.x가상시계.Year + 1 Or a연월일.Year < config.x가상시계.Year - 1 Then MsgBox("전표일자 확인") : Exit Sub

            Dim junData As String
            Dim junData2 As String
            Dim S_srcSheet As String
            Dim 신규시트 As TIOSHEET
            Dim junDanWi As String
            Dim junType As Integer
            Dim junjunNo As Integer
            Dim junSub As Integer
            Dim ILB As IL91_BIGO2

            Dim a확정일 As String

            ' A move counts as backward when a ticked slip's date starts with clock year Y and the
            ' target falls in Y-1.
            For i = 0 To .fps.RowCount - 1
                With .fps
                    If .Cells(i, 0).Value = True AndAlso .Rows(i).Visible Then
                        junData = drLEFT(.Cells(i, fp그리드유틸.pos("전표일자", True, True)).Text, 4)
                        If util.drVAL(junData, True) = config.x가상시계.Year And a연월일.Year = (config.x가상시계.Year - 1) Then
                            b타연간이동 = True
                        End If
                    End If
                End With
            Next
            ' Only for a backward move, offers to set IL_LastConfirmedDate to the server clock's
            ' date when the stored value differs; answering No keeps the old value and the move
            ' still goes on.
            If b타연간이동 Then
                a확정일 = util.cfgRead("IL_LastConfirmedDate", "", "")
                If a확정일 <> util.DTOC(config.x서버시계, False, 0) Then
                    junData2 = "현재 마지막 전표확정일을 변경할까요?"
                    If MsgBox(junData2, vbYesNo, "품목 2 그룹 전표 확정") = vbYes Then
                        cfg("IL_LastConfirmedDate", DTOC(config.x서버시계, False, 0))
                    End If
                End If
            End If

            ' A target year after the clock year runs Make새해IL on the same connection, and this
            ' happens before the user confirms.
            If a연월일.Year > config.x가상시계.Year Then
                Make새해IL(Me.ParamConn)
            End If
            For i = 0 To .fps.RowCount - 1
                If .fps.Cells(i, 0).Value = True AndAlso .fps.Rows(i).Visible Then
                    a건수 = a건수 + 1
                End If
            Next
            junDanWi = DTOC(a연월일, False, 0)
            ' junDanWi, the target date formatted by DTOC, serves later as the new CompID, the
            ' suffix of the target IL table and the log text; answering No ends the move here.
            If MsgBox("선택된 전표 " & a건수 & "개를 " & YEAR4(junDanWi) & "년 확정하시겠어요", vbYesNo, "전표 확정") = vbNo Then Exit Sub
            For i = 0 To .fps.RowCount - 1
                With .fps
                    If .Cells(i, 0).Value = True AndAlso .Rows(i).Visible Then
                        junData = SUBS(.Cells(i, fp그리드유틸.pos("확정_대체분개", True, True)).Text, 3, 10000000)
                        mJunNo = CInt(drVAL(.Cells(i, fp그리드유틸.pos("확정_전표번호", True, True)).Text, True))
                        apag = .Cells(i, fp그리드유틸.pos("확정_주영구분", True, True)).Text
                        a대표일자 = .Cells(i, fp그리드유틸.pos("대표", True, True)).Text
                        If a대표일자 = "대표" Or a대표일자 = "사용중" Then MsgBox("대표일자는 이동시킬수 없어요") : Exit Sub
                        ' A row in il91 for this CompID and JunNo means another PC holds the slip,
                        ' and the whole move stops at the first such slip.
                        cmd전표 = ParamConn.CreateCommand
                        cmd전표.CommandText = "select sb0.성명, 접속시간" &
                        " from il91 as il91" &
                        " left join sb0 as sb0" &
                        " on il91.grpCompID = sb0.번호" &
                        " where il91.CompID = ? and il91.JunNo = ?"
                        cmd전표.Parameters.AddWithValue("@CompID", junData)
                        cmd전표.Parameters.AddWithValue("@JunNo", mJunNo)
                        rd전표 = cmd전표.ExecuteReader
                        If rd전표.Read Then
                            MsgBox("다른 PC에서 작업중, " & Chr(&HA) & Chr(&HD) & " 작업자 : " & rd전표("성명") & Chr(&HA) & Chr(&HD) & "접속시간 : " & util.NullToStr(rd전표("접속시간")) & " !! 오류 !!" & Chr(&HA) & Chr(&HD) & " 명색에" & " 오류(왜냐하면, 다른 PC에서 작업중이라서요.)", MsgBoxStyle.Critical, "")
                            ' The reader is closed on both branches because cmd전표 runs its next
                            ' query on the same connection.
                            rd전표.Close()
                            Exit Sub
                        Else
                            rd전표.Close()
                        End If

                        ' Checks that the slip still exists in its own year's table. The table
                        ' name is built from drLEFT of the key and cannot be passed as a
                        ' parameter; a count of zero stops the move.
                        cmd전표.CommandText = "select count(*) from IL" & drLEFT((junData), 2) & " where compid=? and junno=?"
                        ' OleDb binds ? markers by position, so the il91 parameters must be
                        ' cleared before this query's two are added.
                        cmd전표.Parameters.Clear()
                        cmd전표.Parameters.Add("@CompID", OleDbType.Integer).Value = junData
                        cmd전표.Parameters.Add("@JunNo", OleDbType.Integer).Value = mJunNo
                        If cmd전표.ExecuteScalar = 0 Then
                            MsgBox("전표없슴... 오류구요.",
                            MsgBoxStyle.Critical, "")
                            Exit Sub
                        End If

                        Select Case apag
                            Case ""
                            Case "완료"
                            Case "재고통보"
                            Case "확인요망"
                            Case "100%"
                            Case "생산중"
                            Case "미통보"
                            Case "주영구분"
                        End Select
                        If .RowCount = 0 Then MsgBox("며 포국뒤도 좀 없오") : Exit Sub
                        arrList.Add(mJunNo)
                    End If
                End With
            Next
            ' Stops when the validation pass collected no slip numbers.
            If arrList.Count = 0 Then MsgBox("며, 먼일 아무것도 없오", MsgBoxStyle.Critical, "며 보장못해요") : Exit Sub
            ' The target date may be at most svDAY_OVER days after the virtual clock, and its year
            ' no earlier than svSTARTYEAR; otherwise SIGN is shown and nothing is copied.
            If a연월일.Date > config.x가상시계.AddDays(config.svDAY_OVER) Or a연월일.Year < config.svSTARTYEAR Then
                SIGN("과거전표확인", 2D, "잘못된 날자", True, False, True) : Exit Sub
            End If
            If F과거전표권한체크(a연월일.Date) = False Then Exit Sub

            신규시트 = New TIOSHEET
            ILB = New IL91_BIGO2

            ' One command is set up once and reused for every line of every slip. Because OleDb
            ' binds by position, the order of these Add calls is the order in which the values
            ' fill the statement's markers.
            cmd전표 = ParamConn.CreateCommand()
            cmd전표.Parameters.Add("@CompID", OleDbType.Integer)
            cmd전표.Parameters.Add("@grpCompID", OleDbType.Integer)
            cmd전표.Parameters.Add("@YYMMDD", OleDbType.VarChar, 8)
            cmd전표.Parameters.Add("@OrderNo", OleDbType.Integer)
            cmd전표.Parameters.Add("@PumNo", OleDbType.Integer)
            cmd전표.Parameters.Add("@covrate", OleDbType.Integer)
            cmd전표.Parameters.Add("@pumNM", OleDbType.VarChar, 255)
            cmd전표.Parameters.Add("@coQty", OleDbType.Decimal)
            cmd전표.Parameters.Add("@coPrice", OleDbType.Decimal)
            cmd전표.Parameters.Add("@포장량", OleDbType.Decimal)
            cmd전표.Parameters.Add("@area", OleDbType.Decimal)
            cmd전표.Parameters.Add("@coIO", OleDbType.Integer)
            cmd전표.Parameters.Add("@검사", OleDbType.Integer)
            cmd전표.Parameters.Add("@설비가동율", OleDbType.Decimal)
            cmd전표.Parameters.Add("@작업자", OleDbType.Integer)
            cmd전표.Parameters.Add("@Bigo", OleDbType.VarChar, 255)
            cmd전표.Parameters.Add("@PumPath", OleDbType.VarWChar, 255)
            cmd전표.Parameters.Add("@단위포장수", OleDbType.Integer)

            ' Copy pass. Rows marked 대표 or 사용중 are already refused in the validation pass,
            ' before anything is written.
            For i = 0 To .fps.RowCount - 1
                With .fps
                    If .Cells(i, 0).Value = True AndAlso .Rows(i).Visible Then
                        junData = SUBS(.Cells(i, fp그리드유틸.pos("확정_대체분개", True, True)).Text, 3, 10000000)
                        junjunNo = CInt(drVAL(.Cells(i, fp그리드유틸.pos("확정_전표번호", True, True)).Text, True))
                        junType = CInt(drVAL(.Cells(i, fp그리드유틸.pos("확정_전표구분", True, True)).Text, True))
                        S_srcSheet = .Cells(i, fp그리드유틸.pos("확정_원시트", True, True)).Text
                        ' Reads every line of the slip that matches CompID, JunNo and JunType from
                        ' the source year's table.
                        da전표 = New OleDbDataAdapter("Select * from IL" & drLEFT(junData, 2) & " Where CompID = ? and JunNo=? and JunType=?", ParamConn)
                        da전표.SelectCommand.Parameters.Add("@CompID", OleDbType.Integer).Value = junData
                        da전표.SelectCommand.Parameters.Add("@JunNo", OleDbType.Integer).Value = junjunNo
                        da전표.SelectCommand.Parameters.Add("@JunType", OleDbType.Integer).Value = junType
                        dt전표 = New DataTable
                        da전표.Fill(dt전표)
                        ' A new number in the target key is taken once per slip, so all lines of
                        ' one slip share junSub.
                        junSub = 신규시트.F신규번호(ParamConn, junDanWi, "", "", True)
                        For r = 0 To dt전표.Rows.Count - 1
                            Dim row As DataRow = dt전표.Rows(r)
                            ' Each line's values are copied as read, except CompID, which becomes
                            ' the target key, and grpCompID, which becomes the new slip number.
                            cmd전표.Parameters("@CompID").Value = junDanWi
                            cmd전표.Parameters("@grpCompID").Value = junSub
                            cmd전표.Parameters("@YYMMDD").Value = row("YYMMDD")
                            cmd전표.Parameters("@OrderNo").Value = row("OrderNo")
                            cmd전표.Parameters("@PumNo").Value = row("PumNo")
                            cmd전표.Parameters("@covrate").Value = row("covrate")
                            cmd전표.Parameters("@pumNM").Value = row("pumNM")
                            cmd전표.Parameters("@coQty").Value = row("coQty")
                            cmd전표.Parameters("@coPrice").Value = row("coPrice")
                            cmd전표.Parameters("@포장량").Value = row("포장량")
                            cmd전표.Parameters("@area").Value = row("area")
                            cmd전표.Parameters("@coIO").Value = row("coIO")
                            cmd전표.Parameters("@검사").Value = row("검사")
                            cmd전표.Parameters("@설비가동율").Value = row("설비가동율")
                            cmd전표.Parameters("@작업자").Value = row("작업자")
                            With ILB
                                ' Bigo is decoded into ILB, given the current time stamp and a 검수량
                                ' of 0, then encoded again, so a moved line carries no inspected
                                ' quantity.
                                .Decoding(CStr(row("Bigo")))
                                .TimeStamp = util.TimeStamp()
                                .검수량 = 0
                                cmd전표.Parameters("@Bigo").Value = .Encoding()
                            End With
                            cmd전표.Parameters("@PumPath").Value = row("PumPath")
                            cmd전표.Parameters("@단위포장수").Value = row("단위포장수")
                            ' The statement goes to the IL table for the target key and is rebuilt
                            ' for every line, although its text is the same each time.
                            cmd전표.CommandText = "Update IL" & drLEFT(junDanWi, 2) & " set " & REPL("JUNno,SUBno,YYMMDD,OrderNo,PumNo,covrate,pumNM,coQty,coPrice,포장량,area,coIO,검사,설비가동율,작업자,Bigo,PumPath,단위포장수", 17) & "=?," & "" & " where " & "CompID=? And JunNo = ? and SubNo = ?"
                            cmd전표.ExecuteNonQuery()
                        Next
                        ' Writes one log entry per slip, pairing the source key, number and sheet
                        ' with the target key and new number.
                        F작업로그기록(ParamConn, junData & "-" & junjunNo & " " & S_srcSheet & " → " & junDanWi & "-" & junSub, "전표년도이동", False, junData, junjunNo, "이동")
                    End If
                End With
            Next
            ' The refreshes run once after all slips; the closing message shows only the last
            ' slip's junSub.
            Call MISUCHECK("", junDanWi, Nothing)
            Call F일결산표시(ParamConn, junDanWi, False)
            FFF검색(False)
            MsgBox("이동완료", MsgBoxStyle.Information, YEAR4(junDanWi) & "년  " & junSub)
        End With
    End Sub

End Class
