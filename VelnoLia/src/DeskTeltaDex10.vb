'------------------------------------------------------------------------------
'  인터넷뱅킹과 연동  <DeskTeltaDex10>
'------------------------------------------------------------------------------
Imports System.IO
Imports System.Net.Json

''' <summary>
''' Holds the transfer grid and exchanges files with the banking bot. A button writes a request into
''' the InternetBanking folder and starts the bot. tm결과찾기 then polls for the result and passes its
''' text to the parser that 업무구분 selects. FormClosing stores the layout and grid rows through
''' util.cfg, and Load reads them back.
''' </summary>
Public Class DeskTeltaDex10

    ''' <summary>
    ''' Class-level loop counters: 환경초기값 uses i, and Load uses j and k. Methods that declare their
    ''' own i hide this one.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    Dim k As Integer
    Dim bTm예금주조회입력데이터 As Boolean

    '은행코드 변수
    Dim fn은행코드 As New List(Of String)
    ''' <summary>
    ''' Parallel to fn은행코드, and the combo items are this list in the same order, so
    ''' cb은행코드.SelectedIndex picks the matching entry in both lists.
    ''' </summary>
    Dim fn은행코드명 As New List(Of String)

    '제일 기본이 되는 경로입니다.(노트에는 was의Deskbaro가 기본입니다.)  
    Dim 입력폴더 As String

    ''' <summary>
    ''' These are joined verbatim in front of the payload when a request line is built for the bot.
    ''' </summary>
    Dim 입력파일 As String
    Dim 입력파일초 As String
    Dim 출력파일 As String
    Dim 출력폴더 As String

    'DB명령 초기화 파일 설정
    Dim 데이터베이스명 As String
    Dim 데이터베이스드라이버 As String
    Dim 데이터베이스사용자 As String

    '프로세스(EXE프로그램)실행용==============
    Dim 실행정보 As ProcessStartInfo
    Dim 실행프로세스 As Process

    ''' <summary>
    ''' Built in Load from the startup folder. s입력폴더 is the request path the buttons write and pass
    ''' with -s. s결과폴더 is the path tm결과찾기 waits for and is passed with -i.
    ''' </summary>
    Dim s입력폴더 As String
    Dim s결과폴더 As String

    '출력파일에 기술된 업무내용을 기억
    Dim 업무구분 As String

    '환경설정 파일명
    Dim 환경파일 As String

    '실행이후 경과 기억
    Dim 시작시간 As DateTime
    ''' <summary>
    ''' Recomputed on every poll tick from 시작시간, which each button sets just before it starts the
    ''' bot.
    ''' </summary>
    Dim 경과시간 As TimeSpan

    Dim c기본설정문자열 As String
    Dim c폼설정문자열 As String
    ''' <summary>
    ''' The stored layout as loaded by 폼초기설정. FormClosing compares against it to decide whether the
    ''' layout needs saving.
    ''' </summary>
    Dim c화면설정문자열 As String
    Dim c칼럼설정문자열 As String

    ''' <summary>
    ''' Created in Load before the field table is assigned. After that, every column in this form is
    ''' found by field name through fpu.pos.
    ''' </summary>
    Dim fpu As fp유틸

    Dim c가계수표 As Boolean

    Dim 조회결과역할_파일생성시 As DateTime

    Dim c콤보검색 As Integer
    Dim c순번 As Boolean

    ''' <summary>
    ''' Saves the layout, then the rows. The layout is height, width, top and left written with
    ''' widths 4, 4, 5 and 5, then 3 per column. These match the offsets 폼초기설정 reads: 1, 5, 9, 14,
    ''' then from 19. With 13 columns the string is 18 + 39 = 57 characters.
    ''' </summary>
    Private Sub DeskTeltaDex10_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Returning to Normal first makes Height, Width, Top and Left report the restored bounds,
        ' so a maximised window does not save its temporary size.
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Dim i, ii As Integer
        Dim ss As String
        '-----------------------------------------------------------------
        ss = ""
        ss += util.drSTR(Me.Height, 4)
        ss += util.drSTR(Me.Width, 4)
        ss += util.drSTR(Me.Top, 5)
        ss += util.drSTR(Me.Left, 5)
        For i = 0 To Me.fpS.Columns.Count - 1
            ss += util.drSTR(Me.fpS.Columns(i).Width, 3)
        Next
        ' Writes only when the layout changed, so an unchanged window leaves the stored value
        ' alone.
        If Me.c화면설정문자열 <> ss Then
            util.cfg(Me.c폼설정문자열, ss)
        End If
        '-----------------------------------------------------------------
        ss = ""
        ' Each row is seven fields, the first six ending in ※ and the last in ㆍ. Load splits on ㆍ
        ' and then on ※, so both separators must stay as they are.
        For ii = 0 To Me.fpS.RowCount - 1
            ss += Me.fpS.Cells(ii, fpu.pos("은행코드", True, True)).Text & "※"
            ss += Me.fpS.Cells(ii, fpu.pos("은행명", True, True)).Text & "※"
            ss += Me.fpS.Cells(ii, fpu.pos("계좌번호", True, True)).Text & "※"
            ss += Me.fpS.Cells(ii, fpu.pos("예금주", True, True)).Text & "※"
            ss += Me.fpS.Cells(ii, fpu.pos("이체금액", True, True)).Text & "※"
            ss += Me.fpS.Cells(ii, fpu.pos("받는통장메모", True, True)).Text & "※"
            ss += Me.fpS.Cells(ii, fpu.pos("내통장메모", True, True)).Text & "ㆍ"
        Next
        util.cfg("은행일괄이체", ss)
        '-----------------------------------------------------------------
    End Sub

    Private Sub DeskTeltaDex10_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the path end in a backslash so the InternetBanking paths below can be built by
        ' plain concatenation.
        If util.drRIGHT(Application.StartupPath, 1) = "\" Then
            입력폴더 = Application.StartupPath
        Else
            입력폴더 = Application.StartupPath & "\"
        End If

        s입력폴더 = 입력폴더 & "InternetBanking\Input.txt"
        s결과폴더 = 입력폴더 & "InternetBanking\Result\Result.txt"

        환경초기값()

        fpu = New fp유틸(fp)

        Dim spFIELD(,) As String = { _
                            {"은행코드", "", ""}, _
                            {"은행명", "", ""}, _
                            {"계좌번호", "", ""}, _
                            {"예금주", "", ""}, _
                            {"이체금액", config.xxPICGUM, ""}, _
                            {"받는통장메모", "", ""}, _
                            {"내통장메모", "", ""} _
                            }
        fpu.spFIELD = spFIELD
        Dim spEXTEND(,) As String = { _
                            }
        fpu.spEXTEND = spEXTEND
        fpu.fp정의(False, True)

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Me.fpS.Rows.Default.Resizable = False

        '기본
        fpS.DefaultStyle.Locked = True
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell

        '선택하면 한행식 선택되게
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.[Single]
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Dim kk As Integer
        For kk = 0 To fpS.ColumnCount - 1
            Me.fpS.Columns(kk).AllowAutoSort = True
        Next kk

        '칼럼별 입력제한
        fpS.Columns(fpu.pos("이체금액", True, True)).Locked = False
        ' Every cell is locked by default, so only the amount and the two memo columns can be
        ' edited in the grid. Bank, account and holder come only from bt추가.
        fpS.Columns(fpu.pos("받는통장메모", True, True)).Locked = False
        fpS.Columns(fpu.pos("내통장메모", True, True)).Locked = False

        '스킨 사용
        If config.cfgFCOLOR = 0 Then
            Me.fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        Me.bTm예금주조회입력데이터 = True

        Me.폼초기설정()

        Dim ss As String
        Dim sss As String() '기본문자
        Dim ssss As String() '상세문자
        Dim cc As Integer

        ' Starts from zero rows so the grid holds only saved rows instead of the 10 design-time
        ' rows.
        Me.fpS.RowCount = 0
        ss = util.cfgRead("은행일괄이체", "", "")
        sss = util.drSPLIT(ss, "ㆍ", 10, 1000)
        For cc = 0 To sss.Length - 1
            ssss = util.drSPLIT(sss(cc), "※", 10, 1000)
            ' A blank bank code ends the restore, so nothing after the first empty record is read.
            If ssss(0).Trim = "" Then Exit For

            Me.fpS.RowCount += 1

            k = Me.fpS.RowCount - 1
            ' Fills columns 0 to 6 by index. This matches the name-based save only while the seven
            ' fields sit first in the grid, in spFIELD order.
            For j = 0 To 6
                Me.fpS.Cells(k, j).Text = ssss(j)
            Next
        Next

        Me.lb안내.Text = ""
        Me.lb예금주.Text = ""

        Me.bTm예금주조회입력데이터 = True

        '빙글빙글 CD
        Me.pb시디.Visible = False

        Me.tm자동검색.Enabled = True
    End Sub

    ''' <summary>
    ''' Restores position, size and column widths from the stored layout, falling back to c기본설정문자열
    ''' when nothing is stored. Offsets are 1-based: height at 1, width at 5, top at 9, left at 14.
    ''' </summary>
    Private Sub 폼초기설정()
        '-----------------------------------------------------------------
        '기본화면 크기설정
        '         가로  세로
        '123456789012345678901234567890
        '1400 1050     0      0

        '화면조건설정(변경가능화면만설정)
        Me.c화면설정문자열 = util.cfgRead(Me.c폼설정문자열, Me.c기본설정문자열, "") '기본
        If Me.c화면설정문자열.Trim = "" Then
            Me.c화면설정문자열 = Me.c기본설정문자열
        End If

        MainUt.F폼조정_독립(Me, _
                CInt(util.drVAL(util.SUBS(Me.c화면설정문자열, 9, 5), True)), _
                CInt(util.drVAL(util.SUBS(Me.c화면설정문자열, 14, 5), True)), _
                CInt(util.drVAL(util.SUBS(Me.c화면설정문자열, 5, 4), True)), _
                CInt(util.drVAL(util.SUBS(Me.c화면설정문자열, 1, 4), True)), _
                False)

        Dim ss As String

        '사이즈설정
        Dim cc_칼럼 As Integer

        Me.c칼럼설정문자열 = util.SUBS(Me.c화면설정문자열, 19, 10000000)
        ' If the stored string has no column part, the column part of the default string is used
        ' instead.
        If Me.c칼럼설정문자열.Trim.Length = 0 Then Me.c칼럼설정문자열 = util.SUBS(Me.c기본설정문자열, 19, 10000000)
        For cc_칼럼 = 0 To Me.fpS.Columns.Count - 1
            Dim hh As Integer
            ' Column n reads characters 3n+1 to 3n+3, so column 2 reads 7 to 9. A width that
            ' parses to zero or less becomes 30.
            hh = CInt(util.drVAL(util.SUBS(Me.c칼럼설정문자열, (cc_칼럼 * 3) + 1, 3), True))
            Me.fpS.Columns(cc_칼럼).Width = IIf(hh <= 0, 30, hh)
        Next

        '-----------------------------------------------------------------
        ss = util.SUBS(Me.c칼럼설정문자열, (Me.fpS.Columns.Count * 3) + 1, 10000000)
    End Sub

    ''' <summary>
    ''' Fills the code list and the name list in step, then copies the names into the combo in the
    ''' same order. Several names share one code, so the index identifies the choice, not the code.
    ''' </summary>
    Sub 환경초기값()
        '-----------------------------------------------------------------------
        ' 국민은행 	우리은행 	신한은행 	한국외환은행
        ' 한국시티은행 	제일은행 	스탠다드차타드은행 	한미은행
        ' 농협중앙회 	수협중앙회 농업협동조합자동화재단    축협

        fn은행코드.Add("IRC 01 00 004")
        fn은행코드명.Add("국민은행")

        fn은행코드.Add("IRC 01 00 038")
        fn은행코드명.Add("외환은행")

        fn은행코드.Add("IRC 01 00 011")
        fn은행코드명.Add("농협")

        fn은행코드.Add("IRC 01 00 020")
        fn은행코드명.Add("우리은행")

        fn은행코드.Add("IRC 01 00 023")
        fn은행코드명.Add("제일은행")

        fn은행코드.Add("IRC 01 00 027")
        fn은행코드명.Add("스탠다드차타드은행")

        fn은행코드.Add("IRC 01 00 028")
        fn은행코드명.Add("신한은행")

        fn은행코드.Add("IRC 01 00 027")
        fn은행코드명.Add("한국씨티은행")

        fn은행코드.Add("IRC 01 00 071")
        fn은행코드명.Add("KEB카드")


        '-------------------------------------
        '은행코드명 2005년4월 28일 은행연합회
        '-------------------------------------
        fn은행코드.Add("IRC 01 00 011")
        fn은행코드명.Add("농협중앙회")

        fn은행코드.Add("IRC 01 00 004")
        fn은행코드명.Add("국민은행")

        fn은행코드.Add("IRC 01 00 004")
        fn은행코드명.Add("국민은행 (구 주택은행)")

        fn은행코드.Add("IRC 01 00 038")
        fn은행코드명.Add("외환은행")

        fn은행코드.Add("IRC 01 00 023")
        fn은행코드명.Add("제일은행")

        fn은행코드.Add("IRC 01 00 031")
        fn은행코드명.Add("DGB대구은행")

        fn은행코드.Add("IRC 01 00 032")
        fn은행코드명.Add("부산은행")

        fn은행코드.Add("IRC 01 00 034")
        fn은행코드명.Add("광주은행")

        fn은행코드.Add("IRC 01 00 007")
        fn은행코드명.Add("수협중앙회")

        fn은행코드.Add("IRC 01 00 020")
        fn은행코드명.Add("우리은행")

        fn은행코드.Add("IRC 01 00 003")
        fn은행코드명.Add("기업은행")

        fn은행코드.Add("IRC 01 00 026")
        fn은행코드명.Add("한미은행")

        fn은행코드.Add("IRC 01 00 088")
        fn은행코드명.Add("신한은행")

        fn은행코드.Add("IRC 01 00 027")
        fn은행코드명.Add("한국시티은행")

        fn은행코드.Add("IRC 01 00 071")
        fn은행코드명.Add("EX투자증권")

        fn은행코드.Add("IRC 01 00 023")
        fn은행코드명.Add("SC제일은행")

        fn은행코드.Add("IRC 01 00 071")
        fn은행코드명.Add("KEB카드")

        fn은행코드.Add("IRC 01 00 054")
        fn은행코드명.Add("후지필름")

        fn은행코드.Add("IRC 01 00 999")
        fn은행코드명.Add("VISANET")

        fn은행코드.Add("IRC 01 00 888")
        fn은행코드명.Add("대한생명보험")

        fn은행코드.Add("IRC 01 00 777")
        fn은행코드명.Add("건설교통부")

        fn은행코드.Add("IRC 01 01 000")
        fn은행코드명.Add("국세청")

        fn은행코드.Add("IRC 01 01 001")
        fn은행코드명.Add("지방세")

        fn은행코드.Add("IRC 01 00 036")
        fn은행코드명.Add("BC카드")

        fn은행코드.Add("")
        fn은행코드명.Add("")

        fn은행코드.Add("")
        fn은행코드명.Add("")

        fn은행코드.Add("")
        fn은행코드명.Add("")

        fn은행코드.Add("")
        fn은행코드명.Add("")

        cb은행코드.Items.Clear()
        For i = 0 To fn은행코드명.Count - 1
            cb은행코드.Items.Add(fn은행코드명(i))
        Next

        ' Index 3 is the fourth entry added, 우리은행, the default selection.
        cb은행코드.SelectedIndex = 3

        '-----------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Starts a holder lookup. Setting 업무구분 to 조회 routes the result to the _youtube parser, and
    ''' 시작시간 starts the 120-second limit. The bot then starts with mode 201. Nothing waits here; the
    ''' busy cursor stays until tm결과찾기 finds a result or gives up.
    ''' </summary>
    Private Sub bt예금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt예금주.Click
        Dim s신형식 As String
        Dim 기록 As StreamWriter

        Me.업무구분 = "조회"
        Me.시작시간 = DateAndTime.Now

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Removes files left from an earlier run; any failure is swallowed.
        Try
            File.Delete(Me.s입력폴더)
            File.Delete(Me.s결과폴더)
        Catch ex As Exception

        End Try

        ' The bank code comes from fn은행코드 at the combo index, and the account is taken as typed,
        ' under quoted keys '1' and '2'.
        s신형식 = "{" & Me.입력파일초 & "" & Me.출력폴더 & "" & Me.데이터베이스드라이버 & "" & Me.데이터베이스사용자 & "'1' : '" & Me.fn은행코드(Me.cb은행코드.SelectedIndex) & "','2' : '" & Me.tb예금주계좌.Text & "'}"

        기록 = New StreamWriter(Me.s입력폴더, True)
        기록.WriteLine(s신형식)
        기록.Close()

        ' Process.Start goes through the shell by default, so the .jar opens through its file
        ' association. This lookup uses mode 201, and bt이체등록완료 uses 400.
        Me.실행정보 = New ProcessStartInfo(Me.입력폴더 & "InternetBanking\JsonAldavelBot.jar", "-e " & "-m 201 -s " & 인자따옴표(Me.s입력폴더) & " -i " & 인자따옴표(Me.s결과폴더))

        Me.실행정보.WorkingDirectory = Me.입력폴더 & "InternetBanking\"
        Me.실행정보.WindowStyle = ProcessWindowStyle.Hidden

        Me.실행프로세스 = New Process() '수행프로세스명에 메모리를 할당하고...

        Me.실행프로세스 = Process.Start(Me.실행정보) '프로세스명을 시작한다.

        Me.pb시디.Visible = True
        ' tm결과찾기 now ticks every 1000 ms until a result is handled or the time limit passes.
        Me.tm결과찾기.Enabled = True

        Me.lb안내.Text = ""

    End Sub

    Private Sub tb예금주계좌_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Handles a 조회 result by walking the top-level JSON members. The string value of the first
    ''' member named data becomes the holder name, shown in blue. A parse error, a non-string data
    ''' member or a missing data member ends at the red message. Every path returns False, and the
    ''' caller ignores it.
    ''' </summary>
    Private Function 예금주조회후_결과데이터비교화일_youtube(ByVal S데이터 As String) As Boolean
        Dim oSetMaster, oSetMasterS As JsonObject

        Dim ss As String

        Try
            Dim 분석기 As JsonTextParser = New JsonTextParser()
            oSetMaster = 분석기.Parse(S데이터)

            For Each oSetMasterS In CType(oSetMaster, JsonObjectCollection)
                ss = oSetMasterS.Name

                Select Case ss
                    Case "data" '객체로
                        Me.lb예금주.Text = CType(oSetMasterS, JsonStringValue).Value
                        Me.lb안내.Text = "예금주는 " & Me.lb예금주.Text
                        Me.lb안내.ForeColor = Color.Blue

                        Return False
                End Select

            Next
        Catch ex As Exception

        End Try


        Me.lb안내.Text = "예금주를 파악할 수 없습니다"
        Me.lb안내.ForeColor = Color.Red

        Return False
    End Function

    ''' <summary>
    ''' Handles a 등록 result. It finds the top-level member named value, walks it as an array and
    ''' counts its elements in 번호. It shows that count in blue, or a red message box when value is
    ''' missing or empty. Parse errors here are not caught and propagate into the tick handler.
    ''' </summary>
    Private Function 예금주조회후_결과데이터비교화일_hisign(ByVal S데이터 As String) As Boolean
        Dim 분석기 As JsonTextParser = New JsonTextParser()

        Dim 번호 As Integer = 0

        Dim key As String
        Dim value As String

        Dim oSetMaster As JsonObject = 분석기.Parse(S데이터)
        Dim oSetDetail As JsonObject

        Dim oSetJSONMaster As JsonObjectCollection

        Dim oSetJSONDetail As JsonObject


        For Each oSetMasterS As JsonObject In CType(oSetMaster, JsonObjectCollection)
            key = oSetMasterS.Name
            If key = "key" Then
            End If
            Select Case key
                Case "value"
                    oSetDetail = oSetMasterS

                    Exit For
                Case ""
                    If CType(oSetMasterS, JsonStringValue).Value = "" Then Continue For

                    Me.lb안내.Text = ""
                    Me.lb안내.ForeColor = Color.Red

                    MsgBox(Me.lb안내.Text)

                    Return False
                Case ""
            End Select


        Next

        If oSetDetail Is Nothing Then
            Me.lb안내.Text = "예금주명을 확인할 수 없어 거래내역없음"
            Me.lb안내.ForeColor = Color.Red

            MsgBox(Me.lb안내.Text)

            Return False
        End If


        ' Each element must be a collection of named values. If the value array holds three
        ' objects, 번호 ends at 3 and the label shows 3.
        For Each oSetJSONMaster In CType(oSetDetail, JsonArrayCollection)
            번호 += 1

            For Each oSetJSONDetail In CType(oSetJSONMaster, JsonCollection)

                value = oSetJSONDetail.GetValue()

                Select Case oSetJSONDetail.Name
                    Case "ACCOUNT_NAME"
                End Select
            Next
        Next

        Me.tm자동검색.Enabled = True

        If 번호 > 0 Then
            Me.lb안내.Text = "예금주는 " & 번호 & " 입니다."
            Me.lb안내.ForeColor = Color.Blue
        Else
            Me.lb안내.Text = "예금주를 파악할 수 없어 거래내역없음"
            Me.lb안내.ForeColor = Color.Red

            MsgBox(Me.lb안내.Text)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs every second while a request is pending. Past 120 seconds it removes the request,
    ''' restores the cursor, hides the spinner, stops polling and tells the user. Each tick returns
    ''' early until the result file exists. Then the result is read and routed by 업무구분: 등록 goes to
    ''' _hisign and 조회 goes to _youtube.
    ''' </summary>
    Private Sub tm결과찾기_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm결과찾기.Tick
        Dim reader As StreamReader

        Dim s결과 As String

        Me.경과시간 = DateAndTime.Now.Subtract(Me.시작시간)

        ' A tick 121 seconds after 시작시간 has TotalSeconds 121 and takes this branch; exactly 120
        ' does not.
        If Me.경과시간.TotalSeconds > 120 Then
            Try
                File.Delete(Me.s입력폴더)
            Catch ex As Exception

            End Try
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.pb시디.Visible = False
            Me.tm결과찾기.Enabled = False
            If Me.실행프로세스 IsNot Nothing Then Me.실행프로세스.Dispose()

            MsgBox("인터넷뱅킹의 응답이 없어" & vbCrLf & _
                          "조회3 종료", MsgBoxStyle.OkOnly)
        End If
        If False = File.Exists(Me.s결과폴더) Then Exit Sub

        Try
            File.Delete(Me.s입력폴더)

        Catch ex As Exception

        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        If Me.실행프로세스 IsNot Nothing Then Me.실행프로세스.Dispose()

        Me.tm결과찾기.Enabled = False

        Try
            ' Encoding.Default is the machine's ANSI code page, the same encoding bt이체등록완료 uses to
            ' write its request.
            reader = New StreamReader(Me.s결과폴더, System.Text.Encoding.Default)
            s결과 = reader.ReadToEnd
        Catch ex As Exception
            s결과 = ""
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        ' An unreadable, empty or whitespace-only result stops here with a red message, and
        ' neither parser runs.
        If s결과.Trim.Length = 0 Then
            Me.pb시디.Visible = False
            Me.lb안내.Text = "거래처조회하지 못하였습니다."
            Me.lb안내.ForeColor = Color.Red

            Exit Sub
        End If
        Select Case Me.업무구분
            Case "등록"
                Me.예금주조회후_결과데이터비교화일_hisign(s결과)
            Case "조회"
                Me.예금주조회후_결과데이터비교화일_youtube(s결과)
        End Select
        Me.pb시디.Visible = False
    End Sub

    ''' <summary>
    ''' Clears every row after confirmation; FormClosing then saves the empty grid.
    ''' </summary>
    Private Sub bt모두지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt모두지우기.Click
        If MsgBox("모두 지울까요?", MsgBoxStyle.YesNo, "확인") <> MsgBoxResult.Yes Then Exit Sub
        Me.fpS.RowCount = 0
    End Sub

    ''' <summary>
    ''' Registers the whole grid. It follows the lookup flow, but 업무구분 is 등록 and the bot runs in
    ''' mode 400, so the result goes to _hisign. Each row becomes one record: '1' bank code, '2'
    ''' holder, '3' amount as a number, '4' and '5' the memos. Records are joined by ㆍ.
    ''' </summary>
    Private Sub bt이체등록완료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt이체등록완료.Click
        Dim s신형식 As String
        Dim i As Integer
        Dim ss As String
        Dim file2 As System.IO.StreamWriter

        Me.업무구분 = "등록"
        Me.시작시간 = DateAndTime.Now

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            File.Delete(Me.s입력폴더)
            File.Delete(Me.s결과폴더)
        Catch ex As Exception

        End Try

        '구조화된 데이터로 변경
        ss = ""
        For i = 0 To Me.fpS.RowCount - 1
            ss += "{'1' : '" & Me.fpS.Cells(i, fpu.pos("은행코드", True, True)).Text & "',"
            ss += "'2' : '" & Me.fpS.Cells(i, fpu.pos("예금주", True, True)).Text & "',"
            ss += "'3' : '" & CStr(util.drVAL(Me.fpS.Cells(i, fpu.pos("이체금액", True, True)).Text, True)) & "',"
            ' Memos are cut to 10 characters by drLEFT, so a 14-character memo sends only its
            ' first 10.
            ss += "'4' : '" & util.drLEFT(util.STRT(Me.fpS.Cells(i, fpu.pos("받는통장메모", True, True)).Text, " ", ""), 10) & "',"
            ss += "'5' : '" & util.drLEFT(util.STRT(Me.fpS.Cells(i, fpu.pos("내통장메모", True, True)).Text, " ", ""), 10) & "',}ㆍ"
        Next
        If ss.Length > 0 Then ss = util.drLEFT(ss, ss.Length - 1)

        s신형식 = "" & Me.입력파일 & "" & Me.출력폴더 & "" & Me.출력파일 & "" & Me.데이터베이스명 & "'" & ss & ""

        ' Written in the system default encoding, which the tick handler also uses to read the
        ' result.
        file2 = New StreamWriter(Me.s입력폴더, True, System.Text.Encoding.Default)
        file2.WriteLine(s신형식)
        file2.Close()

        Me.실행정보 = New ProcessStartInfo(Me.입력폴더 & "InternetBanking\JsonAldavelBot.jar", "-e " & "-m 400 -s " & 인자따옴표(Me.s입력폴더) & " -i " & 인자따옴표(Me.s결과폴더))

        Me.실행정보.WorkingDirectory = Me.입력폴더 & "InternetBanking\"
        Me.실행정보.WindowStyle = ProcessWindowStyle.Hidden

        Me.실행프로세스 = New Process() '수행프로세스명에 메모리를 할당하고...

        Me.실행프로세스 = Process.Start(Me.실행정보) '프로세스명을 시작한다.

        Me.pb시디.Visible = True
        Me.tm결과찾기.Enabled = True

        Me.lb안내.Text = ""

    End Sub

    ''' <summary>
    ''' Appends one grid row from the entry controls after three checks: fewer than 10 rows, an
    ''' account number present, and an amount above zero. A failed check shows a util.SIGN message,
    ''' focuses the field and adds nothing.
    ''' </summary>
    Private Sub bt추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가.Click
        Dim i As Integer
        If Me.fpS.RowCount >= 10 Then
            util.SIGN("10개행 이상 안됩니다.", 2, "", True, False, True)
            Exit Sub
        End If

        If tb예금주계좌.Text.Trim = "" Then
            util.SIGN("계좌번호를 점검해주세요", 2, "계좌번호입력 확인", True, False, True)
            tb예금주계좌.Focus()
            Exit Sub
        End If
        If util.drVAL(tb이체금액.Text, True) <= 0 Then
            util.SIGN("이체금액 확인해주세요", 2, "이체금액입력 확인", True, False, True)
            tb이체금액.Focus()
            Exit Sub
        End If
        Me.fpS.RowCount += 1
        i = Me.fpS.RowCount - 1

        Me.fpS.Cells(i, fpu.pos("은행코드", True, True)).Text = fn은행코드(cb은행코드.SelectedIndex)
        Me.fpS.Cells(i, fpu.pos("은행명", True, True)).Text = fn은행코드명(cb은행코드.SelectedIndex)
        Me.fpS.Cells(i, fpu.pos("계좌번호", True, True)).Text = tb예금주계좌.Text.Trim
        ' lb예금주 is cleared whenever the account text changes. The holder is therefore filled only
        ' if a lookup finished after the last edit of the account; otherwise the row gets a blank
        ' holder.
        Me.fpS.Cells(i, fpu.pos("예금주", True, True)).Text = lb예금주.Text.Trim
        ' The input passes through drVAL before storing, so the cell holds the parsed number as
        ' text rather than the raw typing.
        Me.fpS.Cells(i, fpu.pos("이체금액", True, True)).Text = CStr(util.drVAL(CStr(util.drVAL(tb이체금액.Text, True)), True))

        Me.fpS.Cells(i, fpu.pos("받는통장메모", True, True)).Text = tb받는통장메모.Text.Trim
        Me.fpS.Cells(i, fpu.pos("내통장메모", True, True)).Text = tb내통장메모.Text.Trim

    End Sub

    ''' <summary>
    ''' Clearing on every edit keeps a name from an earlier lookup from being attached to a
    ''' different account.
    ''' </summary>
    Private Sub tb예금주계좌_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb예금주계좌.TextChanged
        Me.lb예금주.Text = ""
    End Sub

    ''' <summary>
    ''' Removes the active row; an empty grid returns at once.
    ''' </summary>
    Private Sub bt한줄지우기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt한줄지우기.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim i As Integer = fpS.ActiveRowIndex
        fpS.RemoveRows(i, 1)
    End Sub

    Private Function 인자따옴표(ByVal s As String) As String
        If s.EndsWith("\") Then s &= "\"
        Return """" & s & """"
    End Function
End Class
