' Runs the real-time deposit-history screen by handing queries to an outside program through
' files. The Load handler checks the licence and settings, makes sure the helper program, the ODBC
' driver and the local database copy exist, and then defines the three grids. A query button
' writes a request line to cpj, starts pwedid.exe with the request and result paths, and starts a
' timer. The timer polls for the result file cpk and passes its text to the handler chosen by the
' mode in cpm. F환경복원 reads back the window and column layout that FormClosing saves.
Option Explicit On

Imports System.IO
Imports FarPoint.Win.Spread


Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    Private Sub CustTeltaDex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        F시작설정()
        ' cpb always ends in a backslash, so the paths below can simply append "data\..." or
        ' "sys\...".
        If lormeLia.util.drRIGHT(Application.StartupPath, 1) = "\" Then cpb = Application.StartupPath Else cpb = Application.StartupPath & "\"

        Form_Load()

        Dim SAVEPATH As String = cpb + "data\cginf_date.dat"
        MainUt.F유틸다운로드("http://download.example/util/pwedid.exe", 15872, False, "", False)
        MainUt.F유틸다운로드("http://download.example/util/odbcjt32.dll", 2747392, False, "", False)

        Try
            ' These two checks use paths relative to the current directory, not cpb; if either
            ' file is missing, the account-history button is disabled and loading stops before the
            ' grids are defined.
            If Not File.Exists("pwedid.exe") Then
                MsgBox("데이타베이스를 사용할수 없습니다", MsgBoxStyle.Critical, "실시간입금내역")
                bt계좌거래내역.Enabled = False : Exit Sub
            Else
                If Not File.Exists("odbcjt32.dll") Then
                    MsgBox("ODBC DRIVER를 사용할수 없습니다", MsgBoxStyle.Critical, "실시간입금내역")
                    bt계좌거래내역.Enabled = False : Exit Sub
                End If
            End If

            If Not Directory.Exists(cpb + "sys") Then
                Directory.CreateDirectory(cpb + "sys")
            End If

            ' A missing working database is made from the template in the same folder; the second
            ' check then catches a copy that did not appear.
            If Not File.Exists(cpb + "sys\pweddb.mdb") Then
                File.Copy(cpb + "sys\LORMELIA_ODBC.mdb", cpb + "sys\pweddb.mdb", True)
            End If

            If Not File.Exists(cpb + "sys\pweddb.mdb") Then
                MsgBox("ODBC DATABASE에 대한 READ권한이 없습니다", MsgBoxStyle.Critical, "실시간입금내역")
                bt계좌거래내역.Enabled = False : Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            bt계좌거래내역.Enabled = False : Exit Sub
        End Try


        Dim cha이동일자 As String = "20041028"
        ' cpj is the request file the helper reads and cpk is the result file it writes; the query
        ' and the timer both depend on these two paths.
        cpj = cpb & "data\cginf_in.dat"
        cpk = cpb & "data\cginf_out.dat"


        ' The date file is written only once, with a fixed starting date, and is never overwritten
        ' later.
        If Not File.Exists(SAVEPATH) Then
            If Not File.Exists(SAVEPATH) Then File.Create(SAVEPATH).Dispose()
            Dim sw = New StreamWriter(SAVEPATH, False)

            sw.WriteLine(cha이동일자)
            sw.Close()
        End If

#Region "fp 정의"
        ''항목정의
        cpv = New fp유틸(Me.fp)
        cpv.spFIELD = New String(,) { _
                            {"일자", "", ""}, _
                            {"거래일자", "", ""}, _
                            {"거래시간", "", ""}, _
                            {"출금액", config.xxPICGUM, ""}, _
                            {"입금액", config.xxPICGUM, ""}, _
                            {"대출잔액", config.xxPICGUM, ""}, _
                            {"거래점", "", ""}, _
                            {"계좌", "", ""}, _
                            {"적요", "", ""}, _
                            {"상대방계좌번호", "", ""}, _
                            {"송금인", "", ""}, _
                            {"수취인", "", ""}, _
                            {"전표내용", "", ""}, _
                            {"거래구분", "", ""}, _
                            {"거래번호", "", ""}, _
                            {"취소일자", config.xxPICGUM, ""}, _
                            {"구분", "", ""} _
                        }

        cpv.spEXTEND = New String(,) { _
                                {"SAUPCODE", ""}, _
                                {"juno", ""}, _
                                {"ilja", ""}, _
                                {"sano", ""}, _
                                {"go7", ""}, _
                                {"testid", ""}, _
                                {"yyyymm", ""}, _
                                {"cgjuno", ""}, _
                                {"gb명세", ""} _
                            }

        cpv.fp정의(False, True)

        cpx = New fp유틸(Me.fpCopy)
        cpx.spFIELD = New String(,) { _
                            {"일자", "", ""}, _
                            {"거래일자", "", ""}, _
                            {"거래시간", "", ""}, _
                            {"출금액", config.xxPICGUM, ""}, _
                            {"입금액", config.xxPICGUM, ""}, _
                            {"대출잔액", config.xxPICGUM, ""}, _
                            {"거래점", "", ""}, _
                            {"계좌", "", ""}, _
                            {"적요", "", ""}, _
                            {"상대방계좌번호", "", ""} _
                            }

        cpx.spEXTEND = New String(,) {}
        cpx.fp정의(False, True)

        ''2.가수금
        cpw = New fp유틸(Me.fp가수금)

        ' cpw shares cpv's field and extend arrays rather than building new ones, so the deposit
        ' grid gets the same column layout as the main grid.
        cpw.spFIELD = cpv.spFIELD
        cpw.spEXTEND = cpv.spEXTEND

        cpw.fp정의(False, True)
#End Region

        ' Both grids are looked up by cpv's column positions; that works only because cpw has the
        ' same fields.
        fpS.Columns.Get(cpv.pos("전표내용", True, True)).Visible = False
        fp가수금S.Columns.Get(cpv.pos("전표내용", True, True)).Visible = False

        '전표내용 입력 가능하게 설정
        fpS.Columns.Get(cpv.pos("전표내용", True, True)).Locked = False

        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fp가수금.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        fp가수금S.ColumnHeader.Visible = False
        '행높이 조정금지
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.Locked = True
        fpS.DefaultStyle.CellType = TxtCell
        ' The header range runs from column 0 to the last column. The second grid also uses
        ' fpS.ColumnCount, which is fine while both grids keep the same columns.
        fpS.ColumnHeader.Columns.Get(0, fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
        fpS.ColumnHeader.Columns.Get(0, fpS.ColumnCount - 1).CellType = TxtCell
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        '행높이 조정금지
        fp가수금S.Rows.Default.Resizable = False
        fp가수금S.DefaultStyle.Locked = True
        fp가수금S.DefaultStyle.CellType = TxtCell
        fp가수금S.ColumnHeader.Columns.Get(0, fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
        fp가수금S.ColumnHeader.Columns.Get(0, fpS.ColumnCount - 1).CellType = TxtCell

        fp가수금S.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        fp가수금S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fp가수금S.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        For i As Integer = 0 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
            fp가수금S.Columns(i).AllowAutoSort = True
        Next

        ' For any other user, SAUPCODE and every column after it are hidden, since the range runs
        ' to the last column.
        If config.xID <> "devadmin" Then
            fpS.Columns.Get(cpv.pos("SAUPCODE", True, True), (fpS.Columns.Count - 1)).Visible = False
            fp가수금S.Columns.Get(cpv.pos("SAUPCODE", True, True), (fpS.Columns.Count - 1)).Visible = False
        End If

        bt액셀출력.Visible = cov = ""
        bt이체등록.Visible = cov = ""
        gb매출전표작성.Visible = cov = ""
        If cov <> "" Then
            bt전표연결.Text = "세금계산서/계산서정보 연결"
        End If

        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        '입출금 설정
        cb입출금.SelectedIndex = 0

        cpo = Now

        '과거 건 조회되지 않게 수정
        '20200204 초기거래가능 일자 조회 수정
        cqm = lormeLia.util.cfgRead("초기거래가능일자", "", "").Trim
        ' The stored start date is kept only if it falls between the fixed floor and today. This
        ' is a string comparison, so it holds only while both sides are equal-length digit dates;
        ' otherwise the floor is used.
        cqm = lormeLia.util.StrIF(((cqm >= "20200204") And (cqm <= DTOC4(Today, False))), cqm, "20200204")

        cpc = True

        'config화면 크기설정
        F환경복원()

        Dim i품목코드() As Integer = {4, 11, 17, 19, 21}
        ' The spec text box stays enabled only when the configured item-code setting is one of the
        ' five listed codes.
        If ASCAN(i품목코드, config.cfgFITEMCODE) <= -1 _
        Then tb규격.Enabled = False


        fpS.RowCount = 0
        fp가수금S.RowCount = 0

        lb조회일시.Text = ""
        lb안내.Text = ""
        lb예금주.Text = ""
        lb거래처코드.Text = ""
        lb품목코드.Text = ""
        cpc = True

        F시디회전(False)
    End Sub

#Region "환경복원"

    ''' <summary>
    ''' Restores the layout string built in FormClosing: height at 1–4, width at 5–8, top at 9–13
    ''' and left at 14–18. F폼조정_독립 receives them as top, left, width and height. A blank stored
    ''' value falls back to the default cpr.
    ''' </summary>
    Private Sub F환경복원()
        Dim i, nW As Integer

        cpt = lormeLia.util.cfgRead(cps, cpr, "")
        If cpt.Trim = "" Then cpt = cpr

        MainUt.F폼조정_독립(Me, lormeLia.util.drVAL(lormeLia.util.SUBS(cpt, 9, 5), True), lormeLia.util.drVAL(lormeLia.util.SUBS(cpt, 14, 5), True), lormeLia.util.drVAL(lormeLia.util.SUBS(cpt, 5, 4), True), lormeLia.util.drVAL(lormeLia.util.SUBS(cpt, 1, 4), True), False)

        ' Column widths start at position 19, three characters per column. For example, "080120"
        ' gives column 0 a width of 80 and column 1 a width of 120.
        cpu = lormeLia.util.SUBS(cpt, 19, 10000000)
        If cpu.Trim.Length = 0 Then cpu = lormeLia.util.SUBS(cpr, 19, 10000000)

        For i = 0 To fpS.Columns.Count - 1
            nW = lormeLia.util.drVAL(lormeLia.util.SUBS(cpu, i * 3 + 1, 3), True)
            ' A missing or zero width becomes 30, and the deposit grid is given the same widths as
            ' the main grid.
            fpS.Columns(i).Width = IIf(nW <= 0, 30, nW)
            fp가수금S.Columns(i).Width = IIf(nW <= 0, 30, nW)
        Next

        Dim sc1 As String
        sc1 = lormeLia.util.SUBS(cpu, fpS.Columns.Count * 3 + 1, 10000000)
    End Sub

#End Region

    Private Sub tm결과찾기_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm결과찾기.Tick
        ' cpp is set when the query starts, so this is the time spent waiting for the helper.
        cpq = Now - cpp

        '120초 이상
        If cpq.TotalSeconds > 120 _
        Then
            Try
                File.Delete(cpj)
            Catch exe As Exception

            End Try
            Cursor = Cursors.Arrow
            F시디회전(False)
            tm결과찾기.Enabled = False
            MsgBox("충분한 시간이 지나도 결과가 없습니다")
        End If


        ' The helper's run is treated as finished only when the result file exists; until then
        ' each tick does nothing more.
        If Not File.Exists(cpk) Then Exit Sub
        Try
            File.Delete(cpj)
        Catch exe As Exception

        End Try

        Cursor = Cursors.Arrow


        ' Disposing cpi releases the process handle from Process.Start; the timer stops so the
        ' result is read once.
        cpi.Dispose()
        tm결과찾기.Enabled = False


        '1단계:파일읽기
        Dim msg As String
        Try
            Dim sr As StreamReader
            ' The result is read in the system default ANSI encoding; any read error gives empty
            ' text, which is then shown as the failure message.
            sr = New StreamReader(cpk, System.Text.Encoding.Default)
            msg = sr.ReadToEnd
            sr.Close()
        Catch exe As Exception

            msg = ""
        Finally

        End Try

        If msg.Trim.Length = 0 _
        Then
            F시디회전(False)
            lb안내.Text = "데이타를 읽을수 없거나 처리 중 비정해진 오류"
            lb안내.ForeColor = Color.Red
            Exit Sub
        End If

        ' cpm was set by the button that started the query, so the same helper output goes to the
        ' parser for that query.
        Select Case cpm
            Case "계좌거래내역"
                cri(msg)
            Case "예금주"
                F예금주결과확인(msg)
        End Select


        F시디회전(False)
    End Sub

    ''' <summary>
    ''' True shows the spinner and disables both query buttons, so a second query cannot start while
    ''' one is waiting.
    ''' </summary>
    Private Sub F시디회전(ByVal as회전 As Boolean)
        bt계좌거래내역.Enabled = Not as회전
        bt예금주.Enabled = Not as회전

        Me.pb시디.Visible = as회전
    End Sub

    Private Sub cqu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt계좌거래내역.Click
        cpo = Now


        F시디회전(True)

        cpm = "계좌거래내역"

        '검색범위 체크
        If DTOC4(dt1.Value, False) > DTOC4(Now, False) Then dt1.Value = Now
        If DTOC4(dt2.Value, False) > DTOC4(Now, False) Then dt2.Value = Now

        cpp = Now

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Both files are deleted first, so a stale result cannot end the new wait at once.
            ' That also means the append below writes a single line.
            File.Delete(cpj)
            File.Delete(cpk)
        Catch
        End Try

        Dim sc As String = ""
        ' Each field is quoted and followed by ESC and a space; the five settings come first, then
        ' the two dates.
        sc = sc & """" & cow & """" & ChrW(27) & ChrW(32)
        sc = sc & """" & cox & """" & ChrW(27) & ChrW(32)
        sc = sc & """" & cpf & """" & ChrW(27) & ChrW(32)
        sc = sc & """" & cpg & """" & ChrW(27) & ChrW(32)
        sc = sc & """" & coy & """" & ChrW(27) & ChrW(32)
        sc = sc & DTOC4(dt1.Value, True) & ChrW(27) & ChrW(32)
        sc = sc & DTOC4(dt2.Value, True) & ChrW(27) & ChrW(32)


        Dim sw As StreamWriter
        sw = New StreamWriter(cpj, True)
        sw.WriteLine(sc)
        sw.Close()

        ' The helper gets the request and result paths as two quoted arguments. It runs hidden
        ' from the runtime\bin folder.
        cph = New System.Diagnostics.ProcessStartInfo(cpb & "pwedid.exe", " """ & cpj & """ """ & cpk & """")
        cph.WorkingDirectory = cpb & "runtime\bin"
        cph.WindowStyle = ProcessWindowStyle.Hidden

        cpi = Process.Start(cph)

        tm결과찾기.Enabled = True

        lb안내.Text = ""
        fpS.RowCount = 0
    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' Sets the range from the first day of the month of the configured clock to that
            ' month's last day; any conversion error leaves both dates as they were.
            dt1.Value = CTOD(lormeLia.util.drLEFT(lormeLia.util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(lormeLia.util.ENDDAY(lormeLia.util.DTOC(config.x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Dim ex As Exception

        Try
            ' Moves dt1 to the first day of the previous month, then sets dt2 from the new dt1, so
            ' the order of these two lines matters.
            dt1.Value = CTOD(lormeLia.util.drLEFT(lormeLia.util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = CTOD(lormeLia.util.ENDDAY(lormeLia.util.DTOC(dt1.Value, False, 0)))
        Catch ex
        End Try

    End Sub

End Class
