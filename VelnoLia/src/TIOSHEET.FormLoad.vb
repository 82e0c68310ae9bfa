Imports System.Data.OleDb
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' aocw is the stored layout string read under key aoct, or aocs when nothing is stored. aocx
    ''' is the part of aocw from character 19 on and holds the three-digit column widths that F폼크기복원
    ''' applies.
    ''' </summary>
    Private aocs As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("aocs"), aoct As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("aoct"), aocw As String, aocx As String
    ''' <summary>
    ''' Held False while FormLoad fills and selects cb입력구분, then set True.
    ''' </summary>
    Private aode As Boolean
    ''' <summary>
    ''' Row count that F빈전표초기화 passes to Row증가 when it rebuilds the empty grid.
    ''' </summary>
    Private m라인증가수 As Integer
    ''' <summary>
    ''' Set on entry to F빈전표초기화. While it is True, any further call to F빈전표초기화 returns without doing
    ''' anything.
    ''' </summary>
    Private is빈전표초기화중 As Boolean
    ''' <summary>
    ''' True only during the spans in which FormLoad writes dt날짜.Value itself; it is lowered again
    ''' once mDate is in sync.
    ''' </summary>
    Private is날짜설정중 As Boolean
    ''' <summary>
    ''' Calendar helper that FormLoad builds over Fp달력, Fps달력 and bt오늘, starting at config.x가상시계. It
    ''' is redrawn when init_mDate supplies a date.
    ''' </summary>
    Private m폼달력 As C달력
    ''' <summary>
    ''' Read from a stored setting, then forced to 0 unless MainUt.VIP유료(False) is True.
    ''' </summary>
    Private aoet As Integer
    Private aoeu As Integer
    ''' <summary>
    ''' A new empty list is made on each FormLoad.
    ''' </summary>
    Private al되돌리기행 As ArrayList
    ''' <summary>
    ''' Result of OilUtil.F단위컬럼양식읽기, read once during FormLoad.
    ''' </summary>
    Private aofi As String
    ''' <summary>
    ''' True when one stored number is 0 or a second one is 2. It decides whether ctm수량입력 is
    ''' enabled.
    ''' </summary>
    Private is수량입력허용 As Boolean
    ''' <summary>
    ''' Same test as is수량입력허용, except the second stored number must be 1. It decides whether ctm단가입력 is
    ''' enabled.
    ''' </summary>
    Private is단가입력허용 As Boolean

    ''' <summary>
    ''' The body runs only when the check on 17840 returns False. The steps must stay in this order.
    ''' Menu state is set first. fp정의 runs before F폼크기복원 sets widths by column index. MinDate is set
    ''' before Value. isFormLoad turns True before the slip is loaded at the end.
    ''' </summary>
    Public Sub FormLoad()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17840) Then
            OilUtil = New Cilutil(Me)

            ' Counts this form among the open modal windows kept in config.
            config.x모달창카운트 += 1
            ID폼 = util.ASPACE(config.xCPU & Me.Handle.ToString, 20)
            isFormLoad = False
            ts핫키안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343504)

            ' Each item's visibility follows config.ChkPass with the numeric code given. A hidden
            ' item cannot be reached from the menu at all, while the Enabled assignments further
            ' down only grey items out.
            ctm부가세입력.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343562), 7, "")
            ctm금액환경.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343570), 9, "")
            ctm단가처리법.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343578), 9, "")
            ctm영업란입력.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343586), 9, "") '9인경우 반조회도 사용하지 않음
            ctm비고환경.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343594), 9, "")
            ctm전표입력환경.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343602), 9, "")
            ctm거래표출력조건창.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343610), 9, "") '9인경우 반품처리방법 사용하지 않음
            ' ctm발수신변경 shows only when cfgFWORK is exactly 8, and ctm제품라벨일괄 shows from 5 upward.
            ' Example: cfgFWORK 8 shows both items, 6 shows only the label item, 4 shows neither.
            ctm발수신변경.Visible = util.BooIF(config.cfgFWORK = 8, True, False)
            ctm제품라벨일괄.Visible = util.BooIF(config.cfgFWORK >= 5, True, False)
            ctm단위란양식변경.Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343618), 70, "")

            Call MainUt.F복수공급자컨트롤제어(ctm공급자등록)
            ctm최근이메일발송내역조회.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343626), 76, "")
            ' Needs both the permission and paid status. Either one failing greys the item out.
            ctm공거래표인쇄.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343634), 65, "") AndAlso MainUt.VIP유료(False)
            ctm단가처리법.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343642), 38, "") '0복수 1함수 9사용안함
            ctm전체찾기.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343650), 40, "")
            ' The check further down, which may tick this item, reads the Enabled value set here,
            ' so this line must stay ahead of it. AndAlso skips ChkPass when VIP유료 returns False.
            ctm지점고정.Enabled = MainUt.VIP유료(False) AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343658), 73, "") '대메뉴에 제어명령있어서 멤버값 기억하지 말고 체크
            ' bt찾기 is shown only when the stored number is 0. UpDownNO copies that visibility, so
            ' it has to be set after this line.
            bt찾기.Visible = util.BooIF(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343666), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343686), "") = 0, True, False)
            ctm달력폭고정.Checked = util.BooIF(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343692), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343712), "") = 0, True, False)
            UpDownNO.Visible = bt찾기.Visible

            ' The Then branch is empty on purpose. Only the two listed xJIGWON values keep the
            ' staff-only menu items; any other value hides both.
            If config.xJIGWON = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343718) Or config.xJIGWON = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343724) Then
            Else
                ctm기타직원용.Visible = False
                ctm경영박사온라인주문서_직원용.Visible = False
            End If
            al되돌리기행 = New ArrayList
            bt되돌리기.Visible = False

            ' Starts Timer1 before the slip is loaded, so its ticks can arrive while the rest of
            ' the setup is still running.
            Timer1.Enabled = True
            If config.cfg전체찾기 = 0 Then ctm전체찾기.Checked = True
            If config.cfg최근거래일 = 1 Then ctm최근거래일.Checked = True

            ' util.ASCAN returns the position or -1. Example: cfgFITEMCODE 17 gives 2 and ticks
            ' ctm규격검색; 5 gives -1 and leaves it unticked.
            Dim 규격검색코드 As Integer() = {4, 11, 17, 19, 21}
            If util.ASCAN(규격검색코드, config.cfgFITEMCODE) > -1 Then ctm규격검색.Checked = True

            '저장돼있으면 체크 아니면 기본값 표시(적요환경)
            If util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343730), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343750), "") <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343764) Then
                ' When the stored text differs from the compared value, the item is ticked.
                ' Otherwise the item stays unticked and its caption gets the stored text appended.
                ctm수량입력.Checked = True
            Else
                ctm수량입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343776) & util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343790), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343810), "")
            End If
            If util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343816), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343840), "") <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343854) Then ctm단가입력.Checked = True

            ' Worked cases: first number 0 gives True whatever the second is; first 1 and second 2
            ' gives True; first 1 and second 0 gives False.
            is수량입력허용 = util.BooIF(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343866), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343890), "") = 0 Or util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343896), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343920), "") = 2, True, False)
            is단가입력허용 = util.BooIF(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343926), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343950), "") = 0 Or util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343956), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343980), "") = 1, True, False)

            ' A disabled item is also unticked right after this. For quantity, a value is written
            ' back to the settings and the caption is rebuilt, so a disabled item never shows as
            ' ticked.
            ctm수량입력.Enabled = is수량입력허용
            ctm단가입력.Enabled = is단가입력허용
            '적용으로 없어진 체크 무력화(-)
            If Not is수량입력허용 Then ctm수량입력.Checked = False : util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3343986), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344006)) : ctm수량입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344012) & util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344028), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344048), "")
            ' The 단가 item is only unticked and retitled; unlike the quantity item, nothing is
            ' written back to the settings.
            If Not is단가입력허용 Then ctm단가입력.Checked = False : ctm단가입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344054)
            If config.svFBANOL3 = 2 Then ctm부가세입력.Checked = True

            ' When the stored number is not 0, the calendar and all five date-jump buttons are
            ' disabled and the picker loses its spinner, leaving only the drop-down. The copies
            ' below must follow this line.
            Fp달력.Enabled = util.BooIF(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344072), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344090), "") = 0, True, False)
            bt전월.Enabled = Fp달력.Enabled
            bt어제.Enabled = Fp달력.Enabled
            bt오늘.Enabled = Fp달력.Enabled
            bt내일.Enabled = Fp달력.Enabled
            bt다음달.Enabled = Fp달력.Enabled
            dt날짜.ShowUpDown = Fp달력.Enabled

            ' Captions are built from config.SaName plus fixed text, so the wording of the staff
            ' items follows that setting.
            bt사원.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344096))
            ctm사원수정.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344104)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344112)
            ctm사원조회.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344122)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344130)
            ctmSMS영업.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344140) & config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344150))
            ctm영업란입력.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344158)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344166)
            ctm영업란대표입력.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344178)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344186)
            ctm영업란라인별입력.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344202)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344210)
            ctm영업란고정.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344238)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344246) '구)영업사원 상시사용


            ' Only values 2 and 3 tick an item. Any other value leaves both line-entry options
            ' unticked.
            Select Case config.cfgFJUNINP17
                Case 2 : ctm영업란대표입력.Checked = True
                Case 3 : ctm영업란라인별입력.Checked = True
            End Select
            If config.cfg영업란고정 = 1 Then ctm영업란고정.Checked = True

            aoet = util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344258), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344280), "")
            aoeu = util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344286), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344298), "")

            ' Example: a stored value of 3 becomes 0 when paid status is missing, while aoeu keeps
            ' whatever was read.
            aoet = util.IntIF(MainUt.VIP유료(False), aoet, 0) '멤버변수에 기억된 것이 아닌 실사용 제한 보안차원

            ' Relies on Enabled set earlier. Without paid status or permission, the item stays
            ' unticked even when cfg지점고정 is 1.
            If ctm지점고정.Enabled AndAlso config.cfg지점고정 = 1 Then ctm지점고정.Checked = True

            ' Any value outside 2–7, including 0 and 1, falls to ctm금액환경1, so exactly one amount
            ' option is always ticked.
            Select Case config.cfgFJUN_GUM
                Case 2 : ctm금액환경2.Checked = True
                Case 3 : ctm금액환경3.Checked = True
                Case 4 : ctm금액환경4.Checked = True
                Case 5 : ctm금액환경5.Checked = True
                Case 6 : ctm금액환경6.Checked = True
                Case 7 : ctm금액환경7.Checked = True
                Case Else : ctm금액환경1.Checked = True
            End Select
            ' Values other than 1 and 2 fall to ctm비고환경0, so exactly one remark option is ticked.
            Select Case config.cfgFJUNINP18
                Case 1 : ctm비고환경1.Checked = True
                Case 2 : ctm비고환경2.Checked = True
                Case Else : ctm비고환경0.Checked = True
            End Select
            ctm거래표출력조건창.Checked = util.BooIF(config.cfgCONWIN_GPR = 0, True, False)
            ' The copy and return-copy items start disabled for the blank slip FormLoad ends up
            ' with.
            ctm복사쓰기앞.Enabled = False
            ctm복사쓰기뒤.Enabled = False
            ctm복사쓰기반품처리.Enabled = False

            ctm수량2입력.Enabled = False '입력자체의 기본

            '특수업종 핸디관련
            If Not MainUt.F특수업종(44) OrElse Not System.IO.File.Exists(config.XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344304)) Then
                ctm핸디구분선.Visible = False
                ctm핸디터미널수신.Visible = False
                ctm핸디터미널변환.Visible = False
            End If
            ' Order matters: F폼크기복원 writes widths to fpS.Columns by index, so it runs after fp정의.
            F라이트제한()
            fp정의()
            F폼크기복원()

            util.fpSpread폰트(fp, fpS, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344324), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344344))
            aofi = OilUtil.F단위컬럼양식읽기()
            ' The calendar gets its own controls, the virtual clock, the number 25 and WhiteSmoke,
            ' exactly as given here.
            m폼달력 = New C달력(Me.Fp달력, Me.Fps달력, Me.bt오늘, config.x가상시계, 25, Color.WhiteSmoke)
            is날짜설정중 = True
            dt날짜.Format = DateTimePickerFormat.Custom
            ' A stored 0 picks the first custom format; any other value picks the second.
            If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344352), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344370), "") = 0 Then
                dt날짜.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344376)
            Else
                dt날짜.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344410)
            End If
            ' MinDate is set before Value because DateTimePicker throws
            ' ArgumentOutOfRangeException when Value is earlier than MinDate. config.x가상시계
            ' therefore must not fall before the date built from config.svSTARTYEAR.
            dt날짜.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344434))
            dt날짜.Value = config.x가상시계
            mDate = util.DTOC(dt날짜.Value, False, 0)
            is날짜설정중 = False
            aode = False
            ' Setting DataSource can select an entry by itself, so the next line overrides that
            ' choice with initWork.
            cb입력구분.DataSource = ILUTIL.aComKind제품별콤보
            '인수들___________________
            cb입력구분.SelectedIndex = initWork - 1
            aogs()
            '_________________________

            aode = True
            ' From here on F빈전표초기화 is allowed to run.
            isFormLoad = True

            ' A caller-supplied date means an existing slip is opened. It is shown both in the
            ' picker and the calendar, and UpDownNO gets the slip number.
            If init_mDate <> "" Then
                '인수 들어오는 경우
                is날짜설정중 = True : dt날짜.Value = util.CTOD(init_mDate)
                m폼달력.F달력표시(dt날짜.Value, False, False)
                mDate = util.DTOC(dt날짜.Value, False, 0) : UpDownNO.Value = init_dNo
                is날짜설정중 = False

                ' The connection is opened only for F전표보호. It is closed on both branches before
                ' F전표열기 or F합계줄표시 runs.
                Dim ptConn As New OleDbConnection(config.ConnStr)
                ptConn.Open()
                ' When F전표보호 returns False, the requested slip is not loaded and aoep records the
                ' refusal.
                If Not F전표보호(ptConn, False) Then
                    ptConn.Close()
                    Me.Cursor = Cursors.Arrow '창펼치면서 pmc엔터발생때문
                    aoep = True 'F전표보호 창뜬다음에 로드 종료시키면 무한로드시작->메시지박스,창->컨디션
                Else
                    ptConn.Close()
                    F전표열기(True, False)
                    F합계줄표시()
                End If
            ElseIf Not is포스처리중 Then
                F신규전표준비(False)
            End If
            ' KeyPreview sends key presses to the form's handlers before the focused control sees
            ' them.
            Me.KeyPreview = True
            Me.Cursor = Cursors.Arrow '원래는 FormLoad가 fpLoad이기 때문에 fp.spread가 로드되면서 아워글래스로 바뀌므로 늦게 출력 되었음
        End If
    End Sub
    ''' <summary>
    ''' Restores window geometry and grid column widths from aocw. Characters 1–4, 5–8, 9–13 and
    ''' 14–18 are read as numbers and passed to MainUt.F폼조정_독립. From character 19 on, every three
    ''' characters give one column width. The body runs only when the check on 17844 returns True.
    ''' </summary>
    Private Sub F폼크기복원()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17844) Then
            aocw = util.cfgRead(aoct, aocs, "")
            ' A blank or all-space stored value falls back to the layout in aocs.
            If aocw.Trim = "" Then aocw = aocs

            MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(aocw, 9, 5), True), util.drVAL(util.SUBS(aocw, 14, 5), True), util.drVAL(util.SUBS(aocw, 5, 4), True), util.drVAL(util.SUBS(aocw, 1, 4), True), False)
            ' The huge length simply takes everything from character 19 to the end of the string.
            aocx = util.SUBS(aocw, 19, 10000000)

            Dim x As String = aocx, i As Integer, t As Integer

            ' When the stored number is 0, the column at position p returned by f.pos is left
            ' untouched. Example with p = 3: entries 0, 1 and 2 go to columns 0, 1 and 2, entry 3
            ' goes to column 4, and column 3 keeps the width fp정의 gave it.
            If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344450), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344462), "") = 0 Then '일반형 기본형태
                For i = 0 To f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344468), True, True) - 1
                    t = util.drVAL(util.SUBS(x, i * 3 + 1, 3), True)
                    ' Example: an entry 080 sets width 80, while 000 sets width 2.
                    fpS.Columns(i).Width = IIf(t = 0, 2, t) '체크칸의 경우 필수구현사항임 행추가할때 선행행정보를 읽어 생성하는데 선행행이 없는경우 디폴트가 아닌 0컬럼을 추가해버림 
                Next
                ' Drops the first p entries, so the remaining text starts with the width meant for
                ' column p + 1.
                x = util.SUBS(x, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344486), True, True) * 3 + 1, 10000000)
                For i = f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344504), True, True) To fpS.Columns.Count - 2
                    ' Reads entry i - p of the remaining text and writes it to column i + 1. The
                    ' loop ends at Count - 2, so i + 1 never goes past the last column.
                    t = util.drVAL(util.SUBS(x, (i - f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344522), True, True)) * 3 + 1, 3), True)
                    fpS.Columns(i + 1).Width = IIf(t = 0, 2, t)
                Next
            Else
                '어쨌든 간단하게 표현
                For i = 0 To fpS.Columns.Count - 1
                    t = util.drVAL(util.SUBS(x, i * 3 + 1, 3), True)
                    fpS.Columns(i).Width = IIf(t = 0, 2, t)
                Next
            End If

        End If
    End Sub


    ''' <summary>
    ''' Resets the form to a blank new slip. It runs only when the check on 17848 returns False,
    ''' isFormLoad is True and is빈전표초기화중 is False. It clears the slip state, turns the customer, staff
    ''' and branch fields back into empty labels with their buttons disabled, and resets the totals.
    ''' It then rebuilds an empty grid of m라인증가수 rows, recomputes the sums and switches edit mode on
    ''' ptConn. Finally it focuses bt신규 and calls F입력구분라벨설정.
    ''' </summary>
    Private Sub F빈전표초기화(ptConn As OleDbConnection, Optional ptMsgStart As Boolean = False)
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17848) Then
            '신규전표생성
            If Not isFormLoad OrElse is빈전표초기화중 Then Exit Sub

            ' Set before any other work, so a call that arrives while this reset is running
            ' returns early.
            is빈전표초기화중 = True
            mUpdate = False
            init전표()
            al원본전표 = New ArrayList

            F합계줄표시()
            bt상호.Enabled = False
            ' For each pair the text box is hidden and emptied, and the matching label is shown
            ' with empty text.
            tb상호.Visible = False : tb상호.Text = "" : lb상호.Visible = True : lb상호.Text = ""
            bt사원.Enabled = False
            tb사원.Visible = False : tb사원.Text = "" : lb사원.Visible = True : lb사원.Text = ""
            bt지판.Enabled = False
            tb지판.Visible = False : tb지판.Text = "" : lb지판.Visible = True : lb지판.Text = ""

            ' Caption buttons get their fixed texts back, and their value labels are blanked
            ' below.
            lb전잔액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344540)
            lb출고액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344550)
            lb부가세.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344560)
            lb합계금.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344570)
            lb입금액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344582)
            lb잔액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3344592)
            lb전잔액값.Text = ""
            lb출고액값.Text = ""
            lb부가세값.Text = ""
            lb입금액값.Text = ""
            lb합계금액값.Text = ""
            lb잔액값.Text = ""
            tb주문번호.Text = ""
            tb비고1.Text = ""
            tb비고2.Text = ""
            tb송장.Text = ""
            ' The grid is emptied first, so Row증가 starts from zero rows and no line of the
            ' previous slip survives.
            fpS.RowCount = 0

            Row증가(m라인증가수, True)
            ' Sums are recomputed only after the empty rows exist.
            initSum(False)
            ' ptConn comes from the caller; F빈전표초기화 neither opens nor closes it.
            EditMode(ptConn, False, False)
            bt신규.Focus()

            F입력구분라벨설정()
        End If
    End Sub

End Class
