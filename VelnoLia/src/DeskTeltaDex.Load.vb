Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On load, the form resolves its working folder, fetches and checks the files the banking
    ''' helper needs, and disables the fetch button and leaves the load early if any check fails.
    ''' When every check passes, it builds the three grids, applies the saved layout and the user's
    ''' permissions, and starts the first query.
    ''' </summary>
    Private Sub DeskTeltaDex_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Forces erm to end in a backslash, because every later path is built as erm & "name" or
        ' erm & "temp\..." with no separator of its own.
        If util.drRIGHT(Application.StartupPath, 1) = "\" Then
            erm = Application.StartupPath
        Else
            erm = Application.StartupPath & "\"
        End If

        Call ADDA_TABLE結果()

        Dim simcexx As String = erm & "simcexx.exe"
        Dim 외부프로그램명1 As String = "simcexx.exe"
        Dim 외부프로그램크기1 As Integer = 15872
        ' Both MainUt.F유틸다운로드 calls take a file name and an expected size; the load does not check
        ' their results.
        MainUt.F유틸다운로드(외부프로그램명1, 외부프로그램크기1, False, "", False)

        Dim 외부프로그램명2 As String = "msvbvm60.dll"
        Dim 외부프로그램크기2 As Integer = 2747392  '2,747,392
        MainUt.F유틸다운로드(외부프로그램명2, 외부프로그램크기2, False, "", False)

        Try
            ' Each of the three checks that follow shows a critical message, disables bt계좌거래내역 and
            ' exits Load. An exit here skips all grid and layout setup, so the grids stay
            ' unconfigured.
            If System.IO.File.Exists("C:\Windows\system32\KFTC_FB_RCV.TXT") = False Then
                MsgBox("KFTC_FB_RCV.TXT파일을 읽을수 없습니다." & vbCr & vbCr & "관리자에게 문의하시기 바랍니다.", MsgBoxStyle.Critical, "확인요망")
                Me.bt계좌거래내역.Enabled = False

                Exit Sub
            End If

            If System.IO.File.Exists("C:\Windows\system32\msvbvm60.dll") = False Then
                MsgBox("msvbvm60.dll파일을 읽을수 없습니다." & vbCr & vbCr & "관리자에게 문의하시기 바랍니다.", MsgBoxStyle.Critical, "확인요망")
                Me.bt계좌거래내역.Enabled = False
                Exit Sub
            End If

            If System.IO.Directory.Exists(erm & "temp") = False Then
                System.IO.Directory.CreateDirectory(erm & "temp")
            End If

            ' The copy to temp happens only when the target is missing, so an existing
            ' 118kfbrcv.dll is never refreshed from KFTC.dll. The check that follows catches a
            ' copy that did not produce the file.
            If System.IO.File.Exists(erm & "temp\118kfbrcv.dll") = False Then
                System.IO.File.Copy(erm & "KFTC.dll", erm & "temp\118kfbrcv.dll", True)
            End If

            If System.IO.File.Exists(erm & "temp\118kfbrcv.dll") = False Then
                MsgBox("118kfbrcv.dll파일을 읽을수 없습니다." & vbCr & vbCr & "관리자에게 문의하시기 바랍니다.", MsgBoxStyle.Critical, "확인요망")
                Me.bt계좌거래내역.Enabled = False
                Exit Sub
            End If

        Catch oE As Exception
            MsgBox(oE.Message)
            Me.bt계좌거래내역.Enabled = False
            Exit Sub
        End Try

        Dim oWriter As System.IO.StreamWriter
        Dim sTemp As String = "C:\Windows\system32\KFTC_FB_RCVOUT.TXT"

        ' eru is the request file that bt계좌거래내역_Click writes and passes to the helper. erv is the
        ' result file that tm결과찾기_Tick polls for, and both sit in erm\temp.
        eru = erm & "temp\KFTC_FB_RCV.TXT"
        erv = erm & "temp\KFTC_FB_RCVOUT.TXT"

        ' Runs only when simcexx is absent. The file is created and then overwritten with a single
        ' line holding the system32 output path in sTemp.
        If System.IO.File.Exists(simcexx) = False Then
            If System.IO.File.Exists(simcexx) = False Then
                Dim outfile = System.IO.File.Create(simcexx)
                outfile.Dispose()
            End If

            oWriter = New System.IO.StreamWriter(simcexx, False)
            oWriter.WriteLine(sTemp)
            oWriter.Close()
        End If

        '-------------------------------------------------------------------------------
        esg = New fp유틸(fp)
        esg.spFIELD = {{"No", "", ""}, _
                       {"거래일자", "", ""}, _
                       {"거래시간", "", ""}, _
                       {"입금금액", config.xxPICGUM, ""}, _
                       {"출금금액", config.xxPICGUM, ""}, _
                       {"잔액", config.xxPICGUM, ""}, _
                       {"거래구분", "", ""}, _
                       {"계좌번호", "", ""}, _
                       {"계좌번호20110623", "", ""}, _
                       {"거래점명", "", ""}, _
                       {"전자금융구분", "", ""}, _
                       {"결제수단", "", ""}, _
                       {"적요", "", ""}, _
                       {"입고타점구분", "", ""}, _
                       {"거래처코드", "", ""}, _
                       {"거래처명", config.xxPICGUM, ""}, _
                       {"메모", "", ""}}
        esg.spEXTEND = {{"거래일자", ""}, _
                        {"계좌번호", "V"}, _
                        {"거래시간", "V"}, _
                        {"잔액", "V"}, _
                        {"거래금액", "V"}, _
                        {"입금금액", ""}, _
                        {"거래구분", ""}, _
                        {"메모내용", ""}, _
                        {"적요", ""}}
        esg.fp정의(False, True)

        su복사 = New fp유틸(fpCopy)
        su복사.spFIELD = {{"No", "", ""}, _
                       {"거래일자", "", ""}, _
                       {"거래시간", "", ""}, _
                       {"입금금액", config.xxPICGUM, ""}, _
                       {"출금금액", config.xxPICGUM, ""}, _
                       {"잔액", config.xxPICGUM, ""}, _
                       {"거래구분", "", ""}, _
                       {"계좌번호", "", ""}, _
                       {"거래점명", "", ""}, _
                       {"적요", "", ""}}
        ' An empty two-dimensional array gives fpCopy no extended fields.
        su복사.spEXTEND = New String(-1, -1) {}
        su복사.fp정의(False, True)

        su가수금 = New fp유틸(fp가수금)
        ' su가수금 is given the same array references as esg, so fp가수금 has exactly the columns of fp.
        ' The later code indexes both grids with esg.pos and fpS.ColumnCount, and relies on that
        ' match.
        su가수금.spFIELD = esg.spFIELD
        su가수금.spEXTEND = esg.spEXTEND
        su가수금.fp정의(False, True)
        '---------------------------------------------------------------------------------
        fpS.Columns(esg.pos("메모", True, True)).Visible = False
        fp가수금S.Columns(esg.pos("메모", True, True)).Visible = False
        fpS.Columns.Item(esg.pos("입력", True, True)).Locked = False

        '-------------------------------------------------------------------------------
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fp가수금.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        '-------------------------------------------------------------------------------
        fp가수금S.ColumnHeader.Visible = False

        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.Locked = True
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell

        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        fp가수금S.Rows.Default.Resizable = False
        fp가수금S.DefaultStyle.Locked = True
        fp가수금S.DefaultStyle.CellType = util_Farpoint.TxtCell
        ' Uses fpS.ColumnCount for the second grid; this is correct only while the two grids share
        ' one field list.
        fp가수금S.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fp가수금S.ColumnHeader.Columns(0, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fp가수금S.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        fp가수금S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fp가수금S.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        ' A single loop enables auto-sort on both grids by index, which again assumes equal column
        ' counts.
        For I = 0 To fpS.ColumnCount - 1
            fpS.Columns(I).AllowAutoSort = True
            fp가수금S.Columns(I).AllowAutoSort = True
        Next I

        ' For any user other than "최고", every column from the 입력 position to the last one is
        ' hidden in both grids.
        If (config.xID <> "최고") Then
            fpS.Columns(esg.pos("입력", True, True), fpS.Columns.Count - 1).Visible = False
            fp가수금S.Columns(esg.pos("입력", True, True), fpS.Columns.Count - 1).Visible = False
        End If

        btSVC등록.Visible = erh
        bt메신저검색.Visible = erh
        bt메신저확인처리.Visible = erh

        ' eri acts as a mode switch. When it is empty, the Excel, transfer and sales-slip controls
        ' show; otherwise they hide and bt전표연결 is relabelled 출고등록.
        bt액셀출력.Visible = (eri = "")
        bt이체등록.Visible = (eri = "")
        gb매출전표작성.Visible = (eri = "")

        If eri = "" Then
        Else
            bt전표연결.Text = "출고등록"
        End If

        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        cb입출금.SelectedIndex = 0


        erz = Now
        esx = util.cfgRead("ck현황", "", "").Trim
        ' Keeps the saved esx only if it is no later than today's DTOC4 string, and otherwise
        ' clears it. The test compares strings, so it holds only while that format sorts in date
        ' order.
        esx = util.StrIF((esx >= "00000000") And (esx <= util.DTOC4(Today, False)), esx, "")
        ern = True
        Call lt기본출력()

        Dim 적용계정코드() As Integer = {4, 11, 17, 19, 21}
        ' tb규격 stays enabled only when config.cfgFITEMCODE is one of 4, 11, 17, 19 or 21; an ASCAN
        ' result of -1 or less disables it.
        If util.ASCAN(적용계정코드, config.cfgFITEMCODE) <= -1 Then
            tb규격.Enabled = False
        End If

        ' Empties both grids and the status labels, so no rows from an earlier session show before
        ' bt계좌거래내역_Click fills them.
        fpS.RowCount = 0
        fp가수금S.RowCount = 0
        lb조회일시.Text = ""
        lb안내.Text = ""
        lb예금주.Text = ""


        If Me.tb거래처.Text = "" Then
            lb거래처코드.Text = ""
        End If

        If Me.tb품명.Text = "" Then
            lb품목코드.Text = ""
        End If

        ern = True

        Call ENB단위기능(False)
        Call bt계좌거래내역_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Restores the form geometry and column widths from the config string s화면설정값. When the stored
    ''' value is blank, the default s화면설정기본값 is used instead.
    ''' </summary>
    Private Sub lt기본출력()
        '-----------------------------------------------------------------------------------
        '1. 폼의 속성 적용 구간 시작
        '-----------------------------------------------------------------------------------

        s화면설정값 = util.cfgRead(s화면설정키, s화면설정기본값, "")
        If s화면설정값.Trim = "" Then s화면설정값 = s화면설정기본값


        ' Fixed character positions in s화면설정값: chars 1-4, 5-8, 9-13 and 14-18 are parsed and passed
        ' to F폼조정_독립 in the order 9, 14, 5, 1.
        Call MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(s화면설정값, 9, 5), True)), CInt(util.drVAL(util.SUBS(s화면설정값, 14, 5), True)), CInt(util.drVAL(util.SUBS(s화면설정값, 5, 4), True)), CInt(util.drVAL(util.SUBS(s화면설정값, 1, 4), True)), False)    '폼 크기및 위치세팅

        ' From char 19 onward, s화면설정값 holds the column widths, three characters per column. If that
        ' part is blank, the widths come from the default s화면설정기본값.
        s열너비설정 = util.SUBS(s화면설정값, 19, 10000000)
        If s열너비설정.Trim.Length = 0 Then s열너비설정 = util.SUBS(s화면설정기본값, 19, 10000000)

        For I As Integer = 0 To fpS.Columns.Count - 1
            Dim 속성폭 As Integer
            속성폭 = CInt(util.drVAL(util.SUBS(s열너비설정, ((I * 3) + 1), 3), True))
            fpS.Columns(I).Width = IIf(속성폭 <= 0, 30, 속성폭)
            fp가수금S.Columns(I).Width = IIf(속성폭 <= 0, 30, 속성폭)
        Next I

        Dim str셀앵커 As String = util.SUBS(s열너비설정, (fpS.Columns.Count * 3) + 1, 10000000)
    End Sub

    ''' <summary>
    ''' Polls for the helper's result file on each tick and hands its text to the handler chosen
    ''' when the request was made.
    ''' </summary>
    Private Sub tm결과찾기_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm결과찾기.Tick
        Dim str검색조건 As String
        esb = Now.Subtract(esa)
        ' After 120 seconds, the request file is removed, the busy state ends and the timer stops.
        ' The code does not exit here, so a result file already present is still read on this
        ' tick.
        If esb.TotalSeconds > 120 Then
            Try
                System.IO.File.Delete(eru)
            Catch
            End Try

            Me.Cursor = Cursors.Arrow
            Call ENB단위기능(False)
            tm결과찾기.Enabled = False
            MsgBox("Shift Search가 불가능 합니다.")
        End If

        ' Until the helper writes erv, the tick does nothing further.
        If System.IO.File.Exists(erv) = False Then Exit Sub  '없으면 나간다.

        Try
            System.IO.File.Delete(eru)
        Catch
        End Try

        Me.Cursor = Cursors.Arrow
        ert.Dispose()
        tm결과찾기.Enabled = False

        Dim oReader As System.IO.StreamReader
        Try

            ' Reads with Encoding.Default, the system ANSI code page. Any read error yields an
            ' empty string and takes the "정보가 없습니다." path.
            oReader = New System.IO.StreamReader(erv, System.Text.Encoding.Default)
            str검색조건 = oReader.ReadToEnd
            oReader.Close()

        Catch e1 As Exception
            str검색조건 = ""
        Finally

        End Try

        If str검색조건.Trim.Length = 0 Then
            Call ENB단위기능(False)
            lb안내.Text = "정보가 없습니다."
            lb안내.ForeColor = Color.Red
            Exit Sub
        End If

        ' erx records which action launched the helper. Any other value leaves the text
        ' unprocessed but still ends the busy state.
        Select Case erx
            Case "기능"
                Call F기능처리(str검색조건)
            Case "조회"
                Call F조회처리(str검색조건)
        End Select
        Call ENB단위기능(False)
    End Sub

    ''' <summary>
    ''' Value True means busy: both query buttons are disabled and pb시디 is shown. False reverses
    ''' this.
    ''' </summary>
    Private Sub ENB단위기능(ByVal Value As Boolean)
        bt계좌거래내역.Enabled = Not Value
        bt예금주.Enabled = Not Value
        pb시디.Visible = Value
    End Sub

    Private Sub bt계좌거래내역_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt계좌거래내역.Click
        erz = Now

        ENB단위기능(True)

        erx = "기능"

        ' Compares DTOC4 strings and clamps both dates to no later than now before they go into
        ' the request.
        If util.DTOC4(dt1.Value, False) > util.DTOC4(Now, False) Then dt1.Value = Now
        If util.DTOC4(dt2.Value, False) > util.DTOC4(Now, False) Then dt2.Value = Now

        esa = Now
        Me.Cursor = Cursors.WaitCursor

        ' Removes the old request and result files first. Otherwise the timer could pick up a
        ' stale erv at once, and the append-mode writer would add to an old request.
        Try
            System.IO.File.Delete(eru)
            System.IO.File.Delete(erv)
        Catch
        End Try

        ' The request is one space-separated line: a fixed token, the five fields erj, erk, erq,
        ' err and erl, then the start and end dates.
        Dim args As String = "알림메세지 " & erj & " " _
            & erk & " " _
            & erq & " " _
            & err & " " _
            & erl & " " _
            & util.DTOC4(dt1.Value, True) & " " _
            & util.DTOC4(dt2.Value, True) & " "

        Dim oWriter = New System.IO.StreamWriter(eru, True)
        oWriter.WriteLine(args)
        oWriter.Close()


        ' The helper receives the request and result paths as its arguments and runs hidden with
        ' temp as its working folder.
        ers = New System.Diagnostics.ProcessStartInfo(erm & "KTBNAME.exe", _
            """" & eru & """ """ & erv & """")
        ers.WorkingDirectory = erm & "temp"
        ers.WindowStyle = ProcessWindowStyle.Hidden


        ert = System.Diagnostics.Process.Start(ers)
        ' The timer starts only after the helper is launched; esa, set above, is the start of its
        ' 120-second limit.
        tm결과찾기.Enabled = True

        lb안내.Text = ""
        fpS.RowCount = 0

    End Sub

    Private Sub bt오늘_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt금월.Click
        Try
            ' Builds the first day of the month by taking the first eight characters of
            ' config.x가상시계's DTOC string and appending "01". Any parse error is swallowed and
            ' leaves the dates unchanged.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전월_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전월.Click
        Try
            ' Steps back from the current dt1, not from today, so each click moves one more month
            ' back. dt2 is then derived from the new dt1, which makes the order of these two lines
            ' matter.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub


End Class
