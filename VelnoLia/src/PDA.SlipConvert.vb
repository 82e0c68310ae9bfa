Option Explicit On

Imports System.Text.RegularExpressions
Imports OpenNETCF.Desktop.Communication


Partial Public Class PDA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Progress counter, raised once per voucher date during the insert loop.
    ''' </summary>
    Dim aisa As Integer
    Dim aisb As String
    ''' <summary>
    ''' Set to True on the read-error, empty-data and no-date exits and after a completed
    ''' conversion.
    ''' </summary>
    Dim aisc As Boolean

    ''' <summary>
    ''' Reads the device export PDA.xml into a DataSet, checks every row's dates, then inserts each
    ''' row grouped by voucher date into a per-account TIOSHEET table. After the inserts it runs
    ''' MISUCHECK, F일결산표시 and the work log on the open connection, runs JEGOCHECK after closing it,
    ''' and finally prints the ledger restricted to the newly inserted IDs.
    ''' </summary>
    Sub F전표변환()
        Dim ijc As New ArrayList
        Dim ije As New ArrayList
        Dim isi As Decimal
        Dim isj As Decimal
        Dim isk As Decimal
        Dim isl As Decimal

        Dim cmd As OleDb.OleDbCommand
        Dim con As OleDb.OleDbConnection

        Dim i전표일 As Date, i집계일 As Date

        Dim ds As New DataSet
        Dim dt As New DataTable

        ' A missing or malformed file ends the conversion here, before any database work.
        Try
            ds.ReadXml(XDIR & "PDA.xml")
        Catch ex As Exception
            MsgBox(ex.Message & " : 파일에러", MsgBoxStyle.Critical, "PDA DATA 확인요망")
            aisc = True
            Exit Sub
        End Try

        dt = ds.Tables("PDA")
        If dt Is Nothing OrElse dt.DefaultView.Count = 0 Then
            MsgBox("데이터가 없습니다", MsgBoxStyle.Information, "")
            aisc = True
            Exit Sub
        End If
        ' Counts the rows whose 구분 is 0 for the messages below; the filter must be cleared before
        ' the full scan, or that scan would see only those rows.
        dt.DefaultView.RowFilter = "구분 = 0"
        Dim siCount% = dt.DefaultView.Count
        dt.DefaultView.RowFilter = ""


        Me.Cursor = Cursors.WaitCursor

        ' The first pass writes nothing to the database: it builds the distinct voucher dates in
        ' ijc and the distinct five-character account prefixes in ije, and prompts for any row
        ' whose dates fall outside the allowed years.
        For inx As Integer = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(inx)
                .Item("고객CODE") = RSPACE("C" & .Item("고객번호"), 7)
                i전표일 = CTOD(.Item("전표일"))
                If i전표일.Year < SvSTARTYEAR Then GoTo 다음전표
                i집계일 = CTOD(.Item("집계일"))
                If i집계일.Year > x가상시계.Year Then
                    GoTo 다음전표
                End If
                ' ijc drives the insert loop, so each date is processed exactly once.
                If ijc.IndexOf(.Item("전표일")) = -1 Then ijc.Add(.Item("전표일"))
                If ije.IndexOf(SUBS(.Item("계정"), 1, 5)) = -1 Then
                    ije.Add(SUBS(.Item("계정"), 1, 5))
                End If
            End With
            GoTo 다음마결
다음전표:
            If MsgBox("날짜 확인요망", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, dt.DefaultView.Item(inx).Item("고객CODE")) = MsgBoxResult.No Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
다음마결:
        Next
        ' When no row passed the date checks, the only action offered is deleting the device
        ' files, and only if 구분 = 0 rows exist.
        If ijc.Count = 0 Then
            MsgBox("입력된 전표가 없습니다" + vbCrLf + "변환없이 종료합니다", MsgBoxStyle.Information, "PDA 전표변환")
            If siCount > 0 Then
                If MsgBox("입력잠재분전표 " & siCount & "건이 있습니다" + vbCrLf + "삭제하려면 YES, 종료하려면 NO", MsgBoxStyle.YesNo, "PDA 전표변환") = MsgBoxResult.Yes Then
                    Try
                        airj.DeleteDeviceFile(aisf)
                        airj.DeleteDeviceFile(STRT(aisf, "\", ""))
                    Catch ex As Exception
                        MsgBox("화일을 지워주세요", MsgBoxStyle.Critical, "")
                    End Try
                End If
            End If
            Me.Cursor = Cursors.Arrow
            aisc = True
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim ISheetNo As TIOSHEET

        ISheetNo = New TIOSHEET()
        con = New OleDb.OleDbConnection(ConnStr)
        con.Open()


        cmd = con.CreateCommand()
        With cmd
            .Parameters.Add("@전표일", OleDb.OleDbType.Integer)
            .Parameters.Add("@집계일", OleDb.OleDbType.Integer)
            .Parameters.Add("@계정", OleDb.OleDbType.VarChar, 8)
            .Parameters.Add("@차변", OleDb.OleDbType.Integer)
            .Parameters.Add("@대변", OleDb.OleDbType.Integer)
            .Parameters.Add("@잔고", OleDb.OleDbType.Integer)
            .Parameters.Add("@적요", OleDb.OleDbType.VarChar, 255)
            .Parameters.Add("@m수량", OleDb.OleDbType.Decimal)
            .Parameters.Add("@단가", OleDb.OleDbType.Decimal)
            .Parameters.Add("@외화금액", OleDb.OleDbType.Decimal)
            .Parameters.Add("@w수량", OleDb.OleDbType.Decimal)
            .Parameters.Add("@vat", OleDb.OleDbType.Integer)
            .Parameters.Add("@마감", OleDb.OleDbType.Integer)
            .Parameters.Add("@금액", OleDb.OleDbType.Decimal)
            .Parameters.Add("@적요2", OleDb.OleDbType.VarChar, 255)
            .Parameters.Add("@입력방법", OleDb.OleDbType.Integer)
        End With
        PBar1.Maximum = ijc.Count
        aisa = 0
        Me.Cursor = Cursors.Arrow
        Dim aijArray As New ArrayList, siArray1 As New ArrayList, siArray2 As New ArrayList
        ' Integer 구분 values for which the row's 계정 is collected for the stock check.
        Dim sai%() = {16, 17, 18, 19, 20, 22, 23, 26, 27, 28, 31}, saj As Integer
        Dim otil As IL91_BIGO2 = New IL91_BIGO2
        For i As Integer = 0 To ijc.Count - 1
            aisb = "전표내역입력 중 ... " & i + 1 & "/" & ijc.Count & "..."
            aisa = aisa + 1
            ' Restricts the view to one voucher date, so each pass of the inner loop inserts only
            ' that date's rows.
            dt.DefaultView.RowFilter = "전표일 = '" & ijc.Item(i) & "'"
            dt.DefaultView.Sort = "고객번호,전표일"

            ' One base number is drawn per date; each row adds its 순번 to it, e.g. base 100 and 순번
            ' 3 give 102.
            Dim iRec% = ISheetNo.F신규번호(con, ijc(i), "", "", True)

            For iy As Integer = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView.Item(iy)
                    If CTOD(.Item("집계일")).Year > x가상시계.Year Then Continue For
                    Dim isb2% = .Item("구분")
                    Dim i계정% = .Item("계정")
                    Dim i단가% = .Item("단가")
                    Dim i적요% = .Item("적요코드")
                    ' These four totals accumulate across all dates and are never reset; they
                    ' become the printed subtitle as supply value, VAT, sales proceeds and
                    ' deposits.
                    Select Case isb2
                        Case 1, 3, 22
                            isi += drVAL(.Item("차변"), True) + drVAL(.Item("대변"), True)
                        Case 2, 4, 23
                            isj += drVAL(.Item("차변"), True) + drVAL(.Item("대변"), True)
                        Case 5, 11, 28
                            isk += drVAL(.Item("대변"), True)
                        Case 6, 12, 31
                            isl += drVAL(.Item("차변"), True)

                    End Select
                    cmd.Parameters.Item("@전표일").Value = iRec + .Item("순번") - 1 '순번
                    cmd.Parameters.Item("@집계일").Value = iy + 1 '라인수
                    cmd.Parameters.Item("@계정").Value = .Item("계정")
                    cmd.Parameters.Item("@차변").Value = i적요
                    cmd.Parameters.Item("@대변").Value = i계정
                    cmd.Parameters.Item("@잔고").Value = isb2
                    cmd.Parameters.Item("@적요").Value = NullToStr(.Item("적요")) + "//"
                    cmd.Parameters.Item("@m수량").Value = .Item("m수량")
                    cmd.Parameters.Item("@단가").Value = .Item("m단가")
                    cmd.Parameters.Item("@w수량").Value = .item("w수량")
                    cmd.Parameters.Item("@외화금액").Value = .Item("wPOP")
                    cmd.Parameters.Item("@금액").Value = .Item("금액")
                    cmd.Parameters.Item("@vat").Value = i단가
                    cmd.Parameters.Item("@마감").Value = 0


                    ' When CFGFJUNINP5 equals 5, every inserted row gets 마감 = 1 instead of 0.
                    If CFGFJUNINP5 = 5 Then
                        cmd.Parameters.Item("@마감").Value = 1 '강제마감표식
                    End If

                    otil.TimeStamp = TimeStamp()

                    otil.PDA_엑셀변환표식 = "자동"
                    cmd.Parameters.Item("@입력방법").Value = otil.Encoding
                    cmd.Parameters.Item("@적요2").Value = 0
                    cmd.CommandText = "insert into TIOSHEET" & Regex.Replace(drLEFT(.Item("계정"), 2) & "", "[^\p{L}\p{N}]", "") & " (전표일,집계일,계정,차변,대변,잔고,적요,m수량,단가,외화금액,w수량,vat,마감,금액,적요2,입력방법) values(" & REPL("?,", 15) & "?)"
                    Try
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "select @@identity"
                        Dim siID As Integer
                        ' Each new row's identity is kept so the ledger printout can be limited to
                        ' exactly these rows.
                        siID = cmd.ExecuteScalar()
                        aijArray.Add(siID)
                    Catch ex As Exception
                        MsgBox(ex.Message & " : 입력오류")
                        con.Close()
                        Exit Sub
                    End Try
                    ' siArray1 gets each distinct positive 적요코드; siArray2 gets 계정 for the 구분
                    ' values in sai, plus 단가 when 구분 is 20 or 26.
                    If i적요 > 0 AndAlso siArray1.IndexOf(i적요) = -1 Then siArray1.Add(i적요)
                    If ASCAN(sai, isb2) > -1 AndAlso siArray2.IndexOf(i계정) = -1 Then siArray2.Add(i계정)
                    If ASCAN(New Integer() {20, 26}, isb2) > -1 AndAlso siArray2.IndexOf(i단가) = -1 Then
                        siArray2.Add(i단가)
                    End If
                End With
            Next
        Next
        ISheetNo.Dispose()

        ' The trailing % turns each prefix into a pattern, e.g. prefix 11010 becomes "11010%".
        For saj = 0 To ije.Count - 1
            MISUCHECK("", ije(saj) & "%", Nothing)
        Next
        For iy As Integer = 0 To ijc.Count - 1
            ILUTIL.F일결산표시(con, ijc(iy), False)
        Next

        F작업로그기록(con, Text, "PDA 전표변환", False, "", 0, "")


        con.Close()
        Me.Cursor = Cursors.Arrow

        ' JEGOCHECK is called only after the connection is closed, and only when at least one
        ' summary code was collected.
        If siArray1.Count > 0 Then
            JEGOCHECK(siArray1, siArray2)
        End If

        aisc = True


        ' Answering Yes only deletes both device files; the ledger printout below runs whatever
        ' the answer.
        ijc.Sort()
        If MsgBox("PDA 입력 " & aijArray.Count & "건이 변환 되었습니다" & vbCrLf & ijc(0) & " ~ " & ijc(ijc.Count - 1) & vbCrLf & " 분개장을 인쇄 하시겠습니까" & vbCrLf & "원장을 출력하려면 정답유지", MsgBoxStyle.YesNo, "PDA 전표변환") = MsgBoxResult.Yes Then
            Try
                airj.DeleteDeviceFile(aisf)
                airj.DeleteDeviceFile(STRT(aisf, "\", ""))
            Catch ex As Exception
                MsgBox("화일을 지워주세요", MsgBoxStyle.Critical, "")
            End Try
        End If

        ' IDs 5, 6 and 7 become "5,6,7," and then, after the trailing comma is cut, the condition
        ' "ID IN (5,6,7)".
        If aijArray.Count > 0 Then
            Dim sqlCondi$ = ""
            For i As Integer = 0 To aijArray.Count - 1
                sqlCondi = sqlCondi & aijArray(i) & ","
            Next
            sqlCondi = drLEFT(sqlCondi, sqlCondi.Length - 1)
            sqlCondi = "ID IN (" + sqlCondi + ")"

            ' ijc was sorted above, so its ends give the ledger's date range.
            MsgBox(ijc(0) & "~" & ijc(ijc.Count - 1))

            ' The ledger form prints all accounts without daily totals, filtered by the external
            ' ID condition and titled with the four running totals.
            Dim fm As New WONJANG
            fm.F로딩초기화()
            fm.ck전체계정.Checked = True
            fm.dt1.Value = util.CTOD(CStr(ijc(0)))
            fm.dt2.Value = util.CTOD(CStr(ijc(ijc.Count - 1)))
            fm.ck일계출력.Checked = False
            fm.cb양식.SelectedIndex = 2
            fm.sqlCONDI외부 = sqlCondi
            fm.p외부제목 = "PDA 전표"

            fm.p외부제목SubTitle = "공급가액 : " + TRG(isi, xxPICGUM, "0").Trim + " 부가세 : " + TRG(isj, xxPICGUM, "0").Trim + " 매출대금 : " + TRG(isk, xxPICGUM, "0").Trim + " 입금 : " + TRG(isl, xxPICGUM, "0").Trim


            fm.F인쇄()
        Else
            ' Reached when no insert returned an ID, so there is nothing to print.
            MsgBox("변환 시스템 오류")
        End If



    End Sub

End Class
