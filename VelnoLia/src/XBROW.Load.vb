Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports util = HKUtil.Utils
Imports config = HKUtil.Configs
Imports MainUt = VelnoLia.MainUtil

Imports dznet.dzConfig
Imports dznet.dzSystem
Imports FarPoint.Win.Spread
Imports System.Web
Imports FarPoint.Excel

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    Private Sub F시트조정()
        Dim k As Int32

        Dim str As String = ""

        str = str & util.drSTR(Me.Height, 4)
        str = str & util.drSTR(Me.Width, 4)
        str = str & util.drSTR(Me.Top, 5)
        str = str & util.drSTR(Me.Left, 5)

        For k = 0 To lstitem.Columns.Count - 1
            str = str & util.drSTR(lstitem.Columns(k).Width, 3)
        Next

        ' s화면설정 holds the layout text read from the key atfp at load, so an unchanged window writes
        ' nothing back.
        If s화면설정 <> str Then util.cfg(atfp, str)

        str = ""

        ' The second text is row height in 3 characters, font size formatted as 00.0, one
        ' character of font style, then the font name. With no rows there is no Rows(0), so i행높이
        ' is saved instead; i행높이 is the height that F폰트조정 last applied.
        If lstitem.RowCount = 0 Then
            str = str & util.drSTR(i행높이, 3)
            str = str & util.TRANS(lstitem.DefaultStyle.Font.SizeInPoints, "00.0")
            str = str & util.drSTR(lstitem.DefaultStyle.Font.Style, 1)
            str = str & lstitem.DefaultStyle.Font.Name
        Else
            str = str & util.drSTR(lstitem.Rows(0).Height, 3)
            str = str & util.TRANS(lstitem.DefaultStyle.Font.SizeInPoints, "00.0")
            str = str & util.drSTR(lstitem.DefaultStyle.Font.Style, 1)
            str = str & lstitem.DefaultStyle.Font.Name
        End If

        ' This key is the one F폰트조정 reads into s글꼴설정, so the comparison is against what was loaded.
        If s글꼴설정 <> str Then util.cfg("vstk" & WORK, str)

        '-----------------------------------------------------------
        'config.cfg거래처조회환경 조정을 위한 내용
        '-----------------------------------------------------------
        str = ""

        '환경 저장시  0-> 공란보기
        '            1-> 중간문자검색
        '            2-> 제외상호보기
        '            3-> 멀티커넥션

        If ctm공란보기.Checked = True Then
            ' Each option adds one character, 1 when checked and 2 when not, in the order F조회환경
            ' reads them. With all four checked the text is 1111; with only the first checked it
            ' is 1222.
            str = str & "1"
        Else
            str = str & "2"
        End If

        If ctm중간문자검색.Checked = True Then
            str = str & "1"
        Else
            str = str & "2"
        End If

        If ctm제외상호보기.Checked = True Then
            str = str & "1"
        Else
            str = str & "2"
        End If

        If ctm멀티커넥션.Checked = True Then
            str = str & "1"
        Else
            str = str & "2"
        End If

        ' Only these three modes store the options; for any other WORK the text is built and
        ' dropped. The config field is updated with the file, so F조회환경 in a later window sees the
        ' new text.
        Select Case WORK
            Case "XBR40X LOAD"                       '거래처조회환경
                If atfw <> str Then
                    util.cfg("거래처원장", str)
                    config.cfg거래처조회환경 = str
                End If
            Case "XBR50X LOAD"                      '사원조회환경
                If atfw <> str Then
                    util.cfg("사원조회환경", str)
                    config.cfg사원조회환경 = str
                End If
            Case "XBR51X LOAD"                      '명함조회환경
                If atfw <> str Then
                    util.cfg("명함조회환경", str)
                    config.cfg명함조회환경 = str
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Hands the spread control to util.releaseObject once the form has closed.
    ''' </summary>
    Private Sub XBROW_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call util.releaseObject(FpItem)
    End Sub

    ''' <summary>
    ''' Saves the layout first. Then, in customer or item lookup only, it offers to store the chosen
    ''' search field as the default.
    ''' </summary>
    Private Sub XBROW_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim 답 As String

        ' Restoring the normal state first means F시트조정 saves normal bounds, not those of a
        ' maximized or minimized window.
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal

        ' F시트조정 runs on every close, whether or not the user confirms the search-field question.
        Call F시트조정()            '시트{조회창} 크기조정

        If WORK = "XBROW LOAD" Or WORK = "XBR20X LOAD" Then
            ' i초기검색항목 is the index the combo had at load; nothing is asked when it is unchanged.
            If i초기검색항목 <> cb검색.SelectedIndex Then
                답 = "자동검색항목을 변경 하겠습니까?"
                답 = MsgBox(답, MsgBoxStyle.YesNo, cb검색.Text)

                If 답 = MsgBoxResult.Yes Then
                    ' Stored codes are 1-based: index 2 is saved as 3, and XBROW_Load turns 3 back
                    ' into index 2.
                    Dim 코드값 As Integer = cb검색.SelectedIndex + 1
                    Select Case WORK
                        Case "XBROW LOAD"                           '거래처조회
                            util.cfg("FGURCODE", CStr(코드값))
                            config.cfgFGURCODE = 코드값
                        Case "XBR20X LOAD"                          '품목조회
                            util.cfg("FSACODE", CStr(코드값))
                            config.cfgFSACODE = 코드값
                        Case "XBR41X LOAD"  '3급유통사업자명단 & 회원매장 정보추가용
                    End Select
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the cursor to the search box when the window belongs to the main menu or the list is
    ''' still empty.
    ''' </summary>
    Private Sub XBROW_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If is메인메뉴 OrElse lstitem.RowCount = 0 Then
            tb검색.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sets menus and labels per WORK mode, restores the saved bounds and picks the default search
    ''' field. It loads data unless isLoad is set, and then selects the first cell.
    ''' </summary>
    Public Sub XBROW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets XBROW_KeyDown see keys before the focused control does.
        KeyPreview = True
        Me.Cursor = Cursors.WaitCursor
        config.x모달창카운트 += 1
        i현재페이지 = 1
        tbCurrentPageNum.Text = "1"

        ctm중간문자검색.Visible = False

        '------------
        '최근검색어
        '------------
        최근검색메뉴.Add(ctm최근검색1)
        최근검색메뉴.Add(ctm최근검색2)
        최근검색메뉴.Add(ctm최근검색3)
        최근검색메뉴.Add(ctm최근검색4)
        최근검색메뉴.Add(ctm최근검색5)
        최근검색메뉴.Add(ctm최근검색6)
        최근검색메뉴.Add(ctm최근검색7)
        최근검색메뉴.Add(ctm최근검색8)
        최근검색메뉴.Add(ctm최근검색9)
        최근검색메뉴.Add(ctm최근검색10)

        ' Each ChkPass call takes a permission name and a number; an item is enabled or shown only
        ' when the check passes.
        ctm거래명세표입력.Visible = util.BooIF(WORK = "XBROW LOAD" AndAlso config.ChkPass("일반전표입력", 3, ""), True, False)
        ctm거래처처리환경.Enabled = config.ChkPass("거래처코드관리", 5, "")
        ctm연간거래현황.Enabled = config.ChkPass("연간거래현황", 7, "")

        ctm제외복구.Enabled = config.ChkPass("sacode행삭제", 79, "")
        ctm제외상호보기.Enabled = config.ChkPass("sacode행삭제", 79, "")

        ctm딜러용지승인.Visible = False
        ctm딜러특수업종승인.Visible = False

        Dim 업체명 As String

        ' Which dealer-approval items appear depends only on the first three characters of
        ' config.xJIGWON명, and only in customer lookup.
        If WORK = "XBROW LOAD" Then
            업체명 = util.drLEFT(config.xJIGWON명, 3)
            If 업체명 = "가나다" Then
                ctm딜러용지승인.Visible = True
            ElseIf 업체명 = "라마바" OrElse 업체명 = "xyz" OrElse 업체명 = "사아자" Then
                ctm딜러용지승인.Visible = True
                ctm딜러특수업종승인.Visible = True

            End If
        End If


        ' If the condition fails, or the policy has any other value, the menu keeps its text.
        Dim 팩스정책 As Decimal
        '팩스 정보 추가----------------------------------------
        If config.xVIP = 2 AndAlso util.cfg숫자("전화", "", "") >= 1 Then
            팩스정책 = util.cfg숫자("팩스정책", "", "")
            '1: 무료건수제, 2:무료금액제, 3:이용건수제
            If 팩스정책 = 1 OrElse 팩스정책 = 2 Then
                ctm휴대폰문자보내기.Text = "초과금액"
            ElseIf 팩스정책 = 3 Then
                ctm휴대폰문자보내기.Text = "건 이용중"
            End If
        End If
        '--------------------------------------------------------

        ctm거래처코드합병.Visible = False
        ctm서명조회.Visible = False

        ' Each mode sets atfo as the config section and atfp as the key, which is a prefix plus
        ' WORK. It then reads the saved layout into s화면설정.
        Select Case WORK
            Case "XBROW LOAD"
                atfo = "거래처환경설정(총합)"

                bt최근거래.Enabled = config.ChkPass("최근거래", 9, "")
                bt항목추가.Enabled = config.ChkPass("거래처추가", 1, "") And util.is데모용량범위내("거래처", "")
                bt항목수정.Enabled = config.ChkPass("거래처수정", 2, "")
                ' Making a copy needs both the add right and the modify right.
                ctm복사본만들기.Enabled = bt항목추가.Enabled And bt항목수정.Enabled
                bt항목조회.Enabled = config.ChkPass("거래처조회", 4, "")
                bt삭제.Enabled = config.ChkPass("거래처삭제", 3, "")

                ctm양식변경.Enabled = config.ChkPass("일반양식변경", 8, "")
                ctm거래처최근거래.Enabled = config.ChkPass("최근거래", 9, "")
                ctm거래처원장.Enabled = config.ChkPass("거래처원장", 1, "") And config.ChkPass("거래처과거원장", 2, "")

                ctm거래처코드합병.Visible = config.ChkPass("영문명변경", 7, "")
                ctm서명조회.Visible = True

                atfp = "거래처용지" & WORK

                s화면설정 = util.cfgRead(atfp, atfo, "")

                F사용자컬러읽기("")
                tabControl.Visible = True

                ' athe picks the opening tab: sagroup opens index 2 and cross opens index 3.
                If athe = "sagroup" Then tabControl.SelectedIndex = 2

                If athe = "cross" Then tabControl.SelectedIndex = 3

            Case "XBR20X LOAD"
                atfo = "품목환경설정"

                ' In item lookup, the ledger and recent-trade menus are relabelled with
                ' config.SaName("호수") and share one enabled state.
                ctm거래처원장.Text = config.SaName("호수") & " 폼보기"              '20040105 기본값 설정시 폼값 대신에 체크
                ctm거래처원장.Enabled = config.ChkPass("거래처원장", 1, "") And config.ChkPass("거래처과거원장", 2, "")         '20060110 추가
                ctm거래처최근거래.Text = config.SaName("호수") & " 폼주문"
                ctm거래처최근거래.Enabled = ctm거래처원장.Enabled
                bt항목추가.Enabled = config.ChkPass("품목추가", 10, "") And util.is데모용량범위내("품목", "")
                bt항목수정.Enabled = config.ChkPass("품목수정", 11, "")
                ctm복사본만들기.Visible = bt항목추가.Enabled And bt항목수정.Enabled
                bt항목조회.Enabled = config.ChkPass("품목조회", 13, "")
                bt삭제.Enabled = config.ChkPass("품목삭제", 12, "")

                ctm양식변경.Enabled = config.ChkPass("품목양식변경", 70, "")

                atfp = "품목용지" & WORK

                s화면설정 = util.cfgRead(atfp, atfo, "")
                ctm공란보기.Text = "공란 " & config.SaName("호수") & " 보기"
                ctm제외상호보기.Text = "iidx 입력 " & config.SaName("호수") & " 숨기기"

                tabControl.Visible = False

            ' Card mode hides the ledger and trade menus and gates adding only by the
            ' demo-capacity check.
            Case "XBR51X LOAD"
                ctm거래처원장.Visible = False
                ctm거래처최근거래.Visible = False
                ctm연간거래현황.Visible = False
                bt최근거래.Visible = False
                bt항목추가.Enabled = util.is데모용량범위내("명함", "")
                ctm복사본만들기.Visible = bt항목추가.Enabled And bt항목수정.Enabled
                ctm양식변경.Enabled = config.ChkPass("품목양식변경", 70, "")
                atfo = "명함환경설정"
                atfp = "명함용지" & WORK
                s화면설정 = util.cfgRead(atfp, atfo, "")

                ctm공란보기.Text = "공란 주소보기"
                ctm제외상호보기.Text = "iidx 입력 숨기기"

                tabControl.Visible = False

        End Select

        ' The context-menu items follow the buttons, so the states chosen above apply to both.
        ctm수정.Enabled = bt항목수정.Enabled
        ctm추가.Enabled = bt항목추가.Enabled
        ctm조회.Enabled = bt항목조회.Enabled
        ctm삭제.Enabled = bt삭제.Enabled


        If config.MAINWORK = "상품" Then
            ctm양식변경.Enabled = False
        End If

        ' The up and down buttons show only when is포스 is set.
        If is포스 = False Then
            bt위로.Visible = False
            bt아래로.Visible = False
        End If

        If is포스 = True Then
            Me.Size = New System.Drawing.Size(800, 500)
        Else
            ' The numbers are taken from s화면설정 at the positions F시트조정 writes them. If characters
            ' 1-4 are 0600 and characters 5-8 are 0800, the height is 600 and the width is 800.
            Call MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(s화면설정, 9, 5), True)), CInt(util.drVAL(util.SUBS(s화면설정, 14, 5), True)), CInt(util.drVAL(util.SUBS(s화면설정, 5, 4), True)), CInt(util.drVAL(util.SUBS(s화면설정, 1, 4), True)), False)  'Me, 원점Y, 원점X, 폭, 높이
        End If

        If is메인메뉴 = False Then MinimizeBox = False

        ' atfx supplies the fields. The saved code is 1-based and 0 means no setting, so 0 and 1
        ' both open on the first field.
        cb검색.DataSource = atfx

        Select Case WORK
            Case "XBROW LOAD"
                If config.cfgFGURCODE = 0 Then
                    cb검색.SelectedIndex = 0
                Else
                    cb검색.SelectedIndex = config.cfgFGURCODE - 1
                End If

                ' i초기검색항목 keeps the opening index for the check in XBROW_Closing; atfs is the same
                ' field as a 1-based code.
                i초기검색항목 = cb검색.SelectedIndex
                atfs = cb검색.SelectedIndex + 1
            Case "XBR20X LOAD"
                If config.cfgFSACODE = 0 Then
                    cb검색.SelectedIndex = 0
                Else
                    cb검색.SelectedIndex = config.cfgFSACODE - 1
                End If

                i초기검색항목 = cb검색.SelectedIndex
                atfs = cb검색.SelectedIndex + 1
            ' This mode sets the combo but sets neither i초기검색항목 nor atfs.
            Case "XBR41X LOAD"
                If config.cfgFMEMCODE = 0 Then
                    cb검색.SelectedIndex = 0
                Else
                    cb검색.SelectedIndex = config.cfgFMEMCODE - 1
                End If
        End Select

        ' When isLoad is set, options, form building and data loading are skipped, and only
        ' Display runs.
        If isLoad = False Then

            Call F조회환경()

            ItemForm()

            DataLoad(False)

        End If

        Display()

        lstitem.SetActiveCell(0, 0)
        lstitem.AddSelection(0, 0, 1, 1)

        ' Locks every cell of the first sheet, so the list cannot be edited in place.
        FpItem.Sheets(0).DefaultStyle.Locked = True     '전체컬럼잠금기능설정

        ' is행높이조정 is set only after loading finishes. F폰트조정 clears it while running and then restores
        ' the earlier value.
        is행높이조정 = True

        FpItem.Focus()

        ' When s초기검색어 holds text, the key handler runs once at load with the load event's arguments.
        If s초기검색어 <> "" Then
            XBROW_KeyDown(sender, e) 'cbkeydown 대신 xbrow_keydown 링크처리
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the stored option text for the current mode into atfw, which F시트조정 compares against.
    ''' Other modes leave atfw as it was.
    ''' </summary>
    Public Sub F조회환경()
        Select Case WORK
            Case "XBR40X LOAD"
                atfw = config.cfg거래처조회환경
            Case "XBR50X LOAD"
                atfw = config.cfg사원조회환경
            Case "XBR51X LOAD"
                atfw = config.cfg명함조회환경
        End Select

        ' A 1 only turns an option on; any other character leaves the menu as it is, so nothing is
        ' cleared here.
        If util.SUBS(atfw, 1, 1) = "1" Then ctm공란보기.Checked = True

        If util.SUBS(atfw, 2, 1) = "1" Then ctm중간문자검색.Checked = True

        ' The option turns on only if the menu is enabled. If a stored 1 is dropped this way,
        ' F시트조정 builds 2 there, the text differs from atfw, and it is saved.
        If util.SUBS(atfw, 3, 1) = "1" Then ctm제외상호보기.Checked = ctm제외상호보기.Enabled '20060117

        If util.SUBS(atfw, 4, 1) = "1" Then ctm멀티커넥션.Checked = True
    End Sub

    ''' <summary>
    ''' Applies saved column widths, row height and font to the list. Height and font come from the
    ''' vstk entry when there is one; otherwise they come from the layout text after the column
    ''' widths.
    ''' </summary>
    Private Sub F폰트조정()
        Dim aaa As Int32
        Dim 폰트, 행높이 As Int32
        Dim fg As Boolean = is행높이조정
        is행높이조정 = False

        s화면설정 = util.cfgRead(atfp, atfo, "")

        ' From position 19 come the 3-character column widths. What follows them is read below as
        ' height and font when there is no vstk entry.
        s컬럼폭설정 = util.SUBS(s화면설정, 19, 10000000)

        atgj = ""

        Dim k As Int32

        For k = 0 To lstitem.Columns.Count - 1
            aaa = CInt(util.drVAL(util.SUBS(s컬럼폭설정, k * 3 + 1, 3), True))
            ' A stored 0 becomes width 50: 080120000 gives widths 80, 120 and 50.
            lstitem.Columns.Item(k).Width = IIf(aaa = 0, 50, aaa)

            ' atgj collects the raw values, so a 0 stays 0 here even though the column got width
            ' 50.
            atgj = atgj & util.drSTR(aaa, 3)
        Next

        s글꼴설정 = util.cfgRead("vstk" & WORK, "", "")

        If s글꼴설정.Trim = "" Then
            ' After the loop k equals the column count. With 3 columns, the height is read at
            ' characters 10-12 of s컬럼폭설정 and the font text starts at 13.
            k = k * 3 + 1
            폰트 = CInt(util.drVAL(util.SUBS(s컬럼폭설정, k, 3), True))
            k = k + 3
            atgk = util.SUBS(s컬럼폭설정, k, 10000000)
        Else
            ' The vstk entry starts with the 3-character height, and the font text starts at
            ' character 4.
            k = 1
            폰트 = CInt(util.drVAL(util.SUBS(s글꼴설정, k, 3), True))
            k = k + 3
            atgk = util.SUBS(s글꼴설정, k, 10000000)
        End If

        '1. 기본 행높이 정의
        행높이 = util.IntIF(폰트 < 1, 20, 폰트)

        ' A height below 1 becomes 20. The result is kept in i행높이 for F시트조정 to save when the list
        ' has no rows.
        i행높이 = 행높이

        lstitem.Rows.Default.Height = CSng(행높이)

        ' atgk is the size, style and name part as F시트조정 writes it; it is passed with 새굴림 and 09.0
        ' as the other arguments.
        lstitem.DefaultStyle.Font = util.F폰트변환(atgk, "새굴림", "09.0")

        ' When no vstk entry exists yet, F시트조정 runs now to write one from the sheet just set up.
        If s글꼴설정.Trim = "" Then F시트조정()
        is행높이조정 = fg
    End Sub

    ''' <summary>
    ''' Returns the value util.drVAL gives for the first two characters of the text, as an integer.
    ''' </summary>
    Private Function F두자리숫자(ByVal arg입력값 As String) As Int32   '폰트영역읽기
        Return CInt(util.drVAL(util.drLEFT(arg입력값, 2), True))
    End Function

End Class
