Public Class Prilerex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results handed back to the caller: the calculated quantity or amount as formatted text, and
    ''' the remark text. They are set only by bt확인_Click, which resets Bigo to an empty string
    ''' first.
    ''' </summary>
    Public cGet, Bigo As String                 '계산금액 전달

    ''' <summary>
    ''' The caller must set the item and customer codes, dt and RET_BIGO before showing the form.
    ''' Load reads dt.Rows(0) only when rows exist, but bt확인_Click reads row 0 with no such check.
    ''' </summary>
    Public p품목코드, p거래처코드 As Integer
    Public dt As DataTable
    Public pKIND As Integer ''반올림 단위
    '*목재용 목재수량
    Public RET_BIGO As String

    Dim mKIND As Integer
    ''' <summary>
    ''' Product category taken from the COMB column. Every Select Case tests mCOMB + 1, so a stored
    ''' 0 is category 1 and a stored 11 is category 12.
    ''' </summary>
    Dim mCOMB As Integer
    Dim mNATUR As Integer
    Dim mRET_JUCKYUSIL As Integer
    Dim mPART As Integer
    ''' <summary>
    ''' Stored item values from row 0. bt확인_Click declares locals named mWIDTH, mLENGTH and mMINQT
    ''' that hide these, so there the stored values are reached only as Me.mWIDTH, Me.mLENGTH and
    ''' Me.mMINQT.
    ''' </summary>
    Dim mWIDTH As Decimal
    Dim mLENGTH As Decimal
    Dim mMINQT As Decimal
    Dim mWEIGTH As Decimal
    Dim mJUCKYUSIL As Decimal
    ''' <summary>
    ''' Supplies the category-4 combo items in Load and the category-4 remark labels in bt확인_Click,
    ''' indexed by cb분류.SelectedIndex.
    ''' </summary>
    Dim mSUBJU_MJ() As String
    Dim cfgName As String
    Dim cfgDefault As String
    ''' <summary>
    ''' Holds four digits, one per option combo, in the order unit, rounding mode, rounding timing,
    ''' decimal places. Load sets it from the stored configuration and Closing compares against it,
    ''' so the digit positions must match in both places.
    ''' </summary>
    Dim cfgKeepText As String
    Dim LoadFlag As Boolean


    ''' <summary>
    ''' Packs each option combo's SelectedIndex into a single digit, giving a string such as "0120".
    ''' It writes the string back to the configuration only when it differs from what Load read, so
    ''' an unchanged dialog does not rewrite the setting.
    ''' </summary>
    Private Sub Prilerex_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim buf As String = ""
        buf = buf & STRZERO(cb가로세로단위.SelectedIndex, 1)
        buf = buf & STRZERO(cb반올림.SelectedIndex, 1)
        buf = buf & STRZERO(cb수량적용전후.SelectedIndex, 1)
        buf = buf & STRZERO(cb소수이하처리.SelectedIndex, 1)

        If cfgKeepText <> buf Then
            cfg(cfgName, buf)
        End If

    End Sub
    ''' <summary>
    ''' Reads the item's category row, fills in default sizes and relabels the inputs for that
    ''' category, then restores the four option combos from the stored configuration. The option
    ''' combos are filled last, after the connection is closed, so they are set even when dt has no
    ''' rows.
    ''' </summary>
    Private Sub Prilerex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String()
        Dim MYCONNECTION As OleDb.OleDbConnection
        Dim mansu As Integer
        Dim xxxPRICE As Decimal
        ' With KeyPreview on, the form's KeyDown sees Escape before the focused control does.
        Me.KeyPreview = True

        ' A cfgFCOLOR of zero keeps the system colour. Any other value applies the menu background
        ' colour and recolours the two buttons to match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Call util.F버튼색상처리(Me.BackColor, {bt취소, bt확인})
        End If

        MYCONNECTION = New OleDb.OleDbConnection(ConnStr)
        MYCONNECTION.Open()

        ' mKIND comes from the item record through the open connection and is used only in the
        ' window title.
        mKIND = CInt(ItemUT.ItemReadFast(MYCONNECTION, "ITEM_KIND", p품목코드, False, False))
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                mCOMB = CInt(util.NullToNum(.Item("COMB")))
                mLENGTH = NullToNum(.Item("LENGTH"))
                mWIDTH = NullToNum(.Item("WIDTH"))
                mMINQT = util.NullToNum(.Item("MINQT"))
                mNATUR = CInt(util.NullToNum(.Item("NATUR")))
                mRET_JUCKYUSIL = CInt(util.NullToNum(.Item("RET_JUCKYUSIL")))
                mPART = CInt(util.NullToNum(.Item("PART")))
                mWEIGTH = util.NullToNum(.Item("WEIGTH"))
                mJUCKYUSIL = NullToNum(.Item("JUCKYUSIL"))
                '가로*세로
                Me.tb가로.Text = mLENGTH
                ' A stored WIDTH of zero falls back to 180 for the height box.
                Me.tb세로.Text = util.DecIF(mWIDTH = 0, 180, mWIDTH)
                Me.tb수량.Text = 1
                lb분류.Text = (New String() {"", "", "", "", "", "", "", "", "", "", "", ""})(mCOMB)
                Me.Text = "Prilerex 계산기=[" & mKIND & "] " & ItemUT.F대분류명(mKIND)
                tb목재수량.Visible = False
                '품목구분 1 인쇄,2 스티커,3 석고,4 목재,5면스티커,6 폼보드
                '            7 스티커
                '            9 우레탄
                '            10 철판
                '            11 표지
                '            12 스티커
                Select Case mCOMB + 1
                    ' Category 6 shows the length with no decimals. Category 8 keeps the generic
                    ' defaults unchanged.
                    Case 6
                        Me.tb가로.Text = TRA(drVAL(Me.tb가로.Text, True), "FM99999999")
                    Case 8
                    ' Category 9 relabels the inputs. It puts the item's MINQT in the first box
                    ' and its WIDTH in the second.
                    Case 9
                        '*///////////////////////////////////////////////////////////////////////////////*
                        Me.lb가로.Text = "길이(m)"
                        Me.lb세로.Text = "미터당g"
                        Me.tb가로.Text = mMINQT
                        Me.tb세로.Text = mWIDTH
                        Me.tb수량.Text = 1

                        '*///////////////////////////////////////////////////////////////////////////////*
                    Case 10 'Stick Cup
                        '*///////////////////////////////////////////////////////////////////////////////*
                        Me.lb가로.Text = "지름(mm)"
                        Me.lb세로.Text = "높이(mm)"
                        Me.lb수량.Text = "1000CC당 g"
                        Me.tb가로.Text = "68"
                        Me.tb세로.Text = "25"

                        ' MANSU from the customer record picks the quantity caption. Values 1 to
                        ' 11 index the list from the front, so 3 gives "4만개"; any other value
                        ' gives "양산".
                        mansu = CInt(DBUtil.GuraeReadFast(MYCONNECTION, "MANSU", p거래처코드, False, False))
                        s = {"1", "3", "4", "5", "6", "7", "8", "12", "14", "18", "24"}
                        If mansu >= 1 AndAlso mansu <= 11 Then

                            lb수량.Text = s(mansu - 1) & "만개"
                        Else
                            lb수량.Text = "양산"
                        End If

                        ' The converted price comes back in xxxPRICE and is placed in the quantity
                        ' box. The calculation's category-10 branch later uses that box as the
                        ' multiplier of the first dimension.
                        ILUTIL.PriceConv(MYCONNECTION, 0, "", 3, p품목코드, p거래처코드, 0, xxxPRICE, 0, 0, 0, "", True, False, False, Nothing)
                        tb수량.Text = TRA(xxxPRICE, xxPICPR)
                        '*///////////////////////////////////////////////////////////////////////////////*
                    Case 12
                        '*///////////////////////////////////////////////////////////////////////////////*
                        lb가로.Text = ""
                        lb세로.Text = ""
                        lb수량.Text = ""
                        tb목재수량.Visible = True
                        ' RET_BIGO must not be Nothing for category 12. A non-empty value is split
                        ' at "/" into a part before and a part after; the after part fills the
                        ' extra quantity box. The before part is split on spaces into width,
                        ' height and quantity, so "1000 2000 5/3" fills 1000, 2000, 5 and 3.
                        If RET_BIGO.Length > 0 Then
                            s = drSPLIT(RET_BIGO, "/", 2, 1000)
                            tb목재수량.Text = s(1)
                            RET_BIGO = s(0)
                            s = drSPLIT(RET_BIGO, " ", 3, 1000)
                            tb가로.Text = s(0)
                            tb세로.Text = s(1)
                            tb수량.Text = s(2)
                            tb수량.Focus()
                            tb수량.SelectAll()
                        End If
                        '*///////////////////////////////////////////////////////////////////////////////*
                    Case Else '*///////////////////////////////////////////////////////////////////////////////*
                        ' Every category not listed here keeps the length with up to two decimals.
                        tb가로.Text = TRA(drVAL(Me.tb가로.Text, True), "FM99990000.##")
                        '*///////////////////////////////////////////////////////////////////////////////*
                End Select
                '*///////////////////////////////////////////////////////////////////////////////*
                Select Case mCOMB + 1
                    ' Categories 5 and 6 are computed from length and quantity alone, so the
                    ' second box is disabled.
                    Case 5, 6 ' 폼보드 합지
                        Me.lb가로.Text = "길이(m)"
                        Me.lb세로.Text = "폭(M)"
                        Me.tb세로.Enabled = False
                End Select
                '*///////////////////////////////////////////////////////////////////////////////*
                '품목구분 1 인쇄,2 스티커,3 석고,4 목재,5면스티커,6 폼보드
                '            7 스티커, 8 단순스티커
                '            9 우레탄
                '            10 철판
                '            11 표지
                Select Case mCOMB + 1
                    Case 2 '스티커이면
                        '분류는 아트지, 유포지, 내수성
                        cb분류.DataSource = {"아트지", "유포지", "내수성", ""}
                        cb분류.SelectedIndex = 0
                    Case 4 '미싱목재이면
                        cb분류.DataSource = mSUBJU_MJ
                        cb분류.SelectedIndex = 0
                    Case 9, 10, 12 ' 우레탄, 철판, 스티커
                        cb분류.Visible = False
                    Case 3, 5, 7, 8, 11
                        cb분류.Enabled = False
                    Case Else
                        cb분류.Enabled = False

                End Select
                ' NATUR = 1 locks the sub-type choice whatever the category allowed.
                If mNATUR = 1 Then
                    cb분류.Enabled = False
                End If
            End With
        End If
        MYCONNECTION.Close()

        cfgKeepText = cfgRead(cfgName, cfgDefault, "")

        ' An empty stored value falls back to cfgDefault, so each SUBS below reads one digit from
        ' it.
        If cfgKeepText = "" Then cfgKeepText = cfgDefault


        cb가로세로단위.DataSource = {"mm", "m"}
        ' Each digit must be a valid index for its list: 0 to 1 for unit, 0 to 2 for rounding
        ' mode, 0 to 1 for timing, 0 to 2 for decimal places.
        cb가로세로단위.SelectedIndex = drVAL(SUBS(cfgKeepText, 1, 1), True)


        cb반올림.DataSource = {"반올림", "올림", "버림"}
        cb반올림.SelectedIndex = drVAL(SUBS(cfgKeepText, 2, 1), True)


        cb수량적용전후.DataSource = {"계산식결과에수량곱하기", "계산식결과에수량을더하기"}
        cb수량적용전후.SelectedIndex = drVAL(SUBS(cfgKeepText, 3, 1), True)

        cb소수이하처리.DataSource = {"소수점1자리", "소수점2째자리", "소수점3째자리"}
        cb소수이하처리.SelectedIndex = drVAL(SUBS(cfgKeepText, 4, 1), True)


        tb가로.Focus()
        tb가로.SelectAll()
        LoadFlag = True
    End Sub
    ''' <summary>
    ''' Reads the four boxes and the option combos and computes by category. It stores the formatted
    ''' result in cGet and the remark in Bigo, then sets DialogResult so the modal dialog closes.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim FmtStr As String = ""
        Dim mWIDTH, mLENGTH, mMINQT As Decimal
        Dim HAP As Decimal

        Dim kind소수자리 As Integer
        Dim nca As Boolean
        Dim mOrderQT As Decimal
        Dim Bigo2 As String = ""
        Dim Bgkind As Integer
        Dim Bgtype As Integer
        Dim SrcRet As Integer
        Dim 계산수량 As Decimal
        '品目區分
        '1 인쇄,2 스티커,3 석고,4 목재,5면스티커,6 폼보드
        '폭(m)	         품목2   규격단위   M
        '단가	         품목2   단가단위   원
        '폭이라는 항목으로	     규격단위가  m라면 *1000 , M라면 *1000000

        Dim ValNo1, ValNo2 As Integer
        ' HAP is the area divisor: 10000 for mm entry and 1000000 for m entry. nca records the m
        ' choice for the remark formats. Decimal places are the combo index plus one, so 1 to 3.
        HAP = 10000
        nca = False
        kind소수자리 = cb소수이하처리.SelectedIndex + 1
        If cb가로세로단위.SelectedIndex = 1 Then
            HAP = 1000000
            nca = True
        End If
        ' These locals hide the stored fields of the same names.
        mLENGTH = drVAL(tb가로.Text, True)
        mWIDTH = drVAL(tb세로.Text, True)
        mOrderQT = drVAL(tb수량.Text, True)
        mMINQT = drVAL(tb목재수량.Text, True)

        Bigo = ""
        '최종계산단가
        Dim 단가계산1 As Decimal = 0
        Dim 계산금액_단가, 계산금액_금액 As Decimal
        With dt.Rows(0)
            Select Case mCOMB + 1
                ' Category 1 sets nothing, so the result stays at zero.
                Case 1 '인쇄물
                    '***********************************************************************************
                Case 2 '스티커
                    '***********************************************************************************
                    If mLENGTH < Me.mLENGTH Then
                        계산금액_금액 = Me.mWIDTH
                    Else
                        계산금액_금액 = mLENGTH
                    End If
                    ' The entered length is replaced by the stored WIDTH when it is below the
                    ' stored LENGTH, and the entered width is raised to the stored WIDTH. For
                    ' example, 1000 by 2000 in mm gives 1000*2000/10000 = 200.
                    If mWIDTH < Me.mWIDTH Then
                        계산금액_단가 = Me.mWIDTH
                    Else
                        계산금액_단가 = mWIDTH
                    End If

                    단가계산1 = 계산금액_금액 * 계산금액_단가 / HAP

                    '1면적용 2수량
                    If cb수량적용전후.SelectedIndex = 0 Then
                        ' Rounding-mode index 1 rounds up, 2 truncates, and 0 rounds normally,
                        ' matching the cb반올림 list order.
                        Select Case cb반올림.SelectedIndex
                            Case 1
                                단가계산1 = ROUND올림(단가계산1, kind소수자리)
                            Case 2
                                단가계산1 = ROUND버림(단가계산1, kind소수자리)
                            Case Else
                                단가계산1 = ROUND(단가계산1, kind소수자리)
                        End Select
                    End If
                    계산금액_금액 = DecIF(단가계산1 < Me.mMINQT, Me.mMINQT, 단가계산1) * mOrderQT

                    ' Both timing choices multiply by quantity. Index 0 rounds the unit figure
                    ' before the stored minimum and quantity are applied; index 1 rounds the
                    ' product afterwards. With a unit figure of 200, MINQT 250 and quantity 10,
                    ' the result is 250*10 = 2500.
                    If cb수량적용전후.SelectedIndex = 1 Then
                        Select Case cb반올림.SelectedIndex
                            Case 1
                                계산금액_금액 = ROUND올림(계산금액_금액, kind소수자리)
                            Case 2
                                계산금액_금액 = ROUND버림(계산금액_금액, kind소수자리)
                            Case Else
                                계산금액_금액 = ROUND(계산금액_금액, kind소수자리)
                        End Select
                    End If

                    ' The entered length is divided by a value picked from a small table by the
                    ' item's TYPEY, so TYPEY must be 0 to 2. Sub-type 3 halves the result here and
                    ' doubles it again below.
                    Select Case cb분류.SelectedIndex + 1
                        Case 1
                            ValNo1 = CInt(mLENGTH / drVAL((New Integer() {"32", "32", "32"})(CInt(NullToNum(.Item("TYPEY")))), True))
                        Case 2
                            ValNo1 = CInt(mLENGTH / drVAL((New Integer() {"31", "31", "31"})(CInt(NullToNum(.Item("TYPEY")))), True))
                        Case 3
                            ValNo1 = CInt(mLENGTH / drVAL((New Integer() {"31", "31", "31"})(CInt(NullToNum(.Item("TYPEY")))), True) / 2)
                        Case 4
                            ValNo1 = CInt(mLENGTH / drVAL((New Integer() {"31", "31", "31"})(CInt(NullToNum(.Item("TYPEY")))), True))
                    End Select

                    If ValNo1 - Int(ValNo1) >= NullToNum(.Item("")) Then
                        ValNo1 = Int(ValNo1) + 1
                    Else
                        ValNo1 = Int(ValNo1)
                    End If
                    '             *--------------------------------------------- 수정 -----*


                    If cb분류.SelectedIndex + 1 = 4 And drMOD(ValNo1, 2) > 0 Then
                        ValNo1 = ValNo1 + 1
                    End If
                    If cb분류.SelectedIndex + 1 = 3 Then
                        ValNo1 = ValNo1 * 2
                    End If

                    ' Plain whole numbers are used for mm, and two decimals with grouping for m.
                    FmtStr = "#"
                    If nca = True Then
                        FmtStr = "#,0.00"
                    End If
                    '1. 가로가 한개일때 비규격 n개이면,
                    Select Case NullToNum(.Item("PART"))
                        Case 1
                            Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "  " & TRA(mOrderQT, "FM99999999")

                        Case 2
                            Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & " x " & (New String() {"2도", "4도", "6도", ""})(cb분류.SelectedIndex) & "  " & TRA(mOrderQT, "FM99999999")
                        Case Else
                            Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "  " & (New String() {"", "", "", ""})(cb분류.SelectedIndex) & TRA(ValNo1, "FM999999") & "개   " & TRA(mOrderQT, "FM99999999")
                    End Select
                    Bigo = STRT(Bigo2, "*0", "")
                    '***********************************************************************************
                Case 3, 7
                    '***********************************************************************************
                    If mCOMB + 1 = 3 Then
                        단가계산1 = (mLENGTH * mWIDTH / HAP) * 10.89
                    Else
                        단가계산1 = mLENGTH * mWIDTH / 900
                    End If
                    '1면적용 2수량
                    If cb수량적용전후.SelectedIndex = 0 Then
                        ' Same rounding and timing rules as the category-2 branch.
                        Select Case cb반올림.SelectedIndex
                            Case 1
                                단가계산1 = ROUND올림(단가계산1, kind소수자리)
                            Case 2
                                단가계산1 = ROUND버림(단가계산1, kind소수자리)
                            Case Else
                                단가계산1 = ROUND(단가계산1, kind소수자리)
                        End Select
                    End If
                    계산금액_금액 = DecIF(단가계산1 < Me.mMINQT, Me.mMINQT, 단가계산1) * mOrderQT
                    If cb수량적용전후.SelectedIndex = 1 Then
                        Select Case cb반올림.SelectedIndex
                            Case 1
                                계산금액_금액 = ROUND올림(계산금액_금액, kind소수자리)
                            Case 2
                                계산금액_금액 = ROUND버림(계산금액_금액, kind소수자리)
                            Case Else
                                계산금액_금액 = ROUND(계산금액_금액, kind소수자리)
                        End Select
                    End If

                    FmtStr = "#"
                    If nca = True Then
                        FmtStr = "#,0.00"
                    End If
                    ' PART 0 writes sheets only. Otherwise the sheet count is width / ITEKIND +
                    ' ITEMTY from the item record, and a zero ITEKIND gives a count of 0 instead
                    ' of dividing.
                    If NullToNum(.Item("PART")) = 0 Then
                        Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "   " & TRA(mOrderQT, "FM999999") & "장"
                    Else
                        Bgkind = drVAL(ItemRead("ITEKIND", p품목코드, False, False), True)
                        Bgtype = drVAL(ItemRead("ITEMTY", p품목코드, False, False), True)
                        If Bgkind <> 0 Then
                            ValNo1 = (mWIDTH / Bgkind) + Bgtype
                        Else
                            ValNo1 = 0
                        End If

                        Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "   " & TRA(ValNo1, "FM999999") & "장" & "   " & TRA(mOrderQT, "FM999999") & "개"
                        ' Category 3 appends a second count after "/". For 100 mm it is (100 - 8)
                        ' / 4.6 = 20.
                        If mCOMB + 1 = 3 Then
                            If nca = True Then
                                ValNo2 = drINT((mWIDTH - 80) / 46)
                            Else
                                Dim dblValNo As Double
                                dblValNo = (mWIDTH - 8) / 4.6
                                ValNo2 = drINT(dblValNo)
                            End If
                            Bigo2 = Bigo2 & "/" & ValNo2
                        End If

                    End If
                    Bigo = STRT(Bigo2, "*0", "")

                    '***********************************************************************************
                Case 4 '목재
                    '***********************************************************************************
                    If mLENGTH < Me.mLENGTH Then
                        계산금액_금액 = Me.mWIDTH
                    Else
                        계산금액_금액 = mLENGTH
                    End If
                    ' Same size substitution, area, rounding and minimum steps as category 2.
                    If mWIDTH < Me.mWIDTH Then
                        계산금액_단가 = Me.mWIDTH
                    Else
                        계산금액_단가 = mWIDTH
                    End If

                    단가계산1 = 계산금액_금액 * 계산금액_단가 / HAP

                    '1면적용 2수량
                    If cb수량적용전후.SelectedIndex = 0 Then
                        Select Case cb반올림.SelectedIndex
                            Case 1
                                단가계산1 = ROUND올림(단가계산1, kind소수자리)
                            Case 2
                                단가계산1 = ROUND버림(단가계산1, kind소수자리)
                            Case Else
                                단가계산1 = ROUND(단가계산1, kind소수자리)
                        End Select
                    End If

                    계산금액_금액 = DecIF(단가계산1 < Me.mMINQT, Me.mMINQT, 단가계산1) * mOrderQT

                    If cb수량적용전후.SelectedIndex = 1 Then
                        Select Case cb반올림.SelectedIndex
                            Case 1
                                계산금액_금액 = ROUND올림(계산금액_금액, kind소수자리)
                            Case 2
                                계산금액_금액 = ROUND버림(계산금액_금액, kind소수자리)
                            Case Else
                                계산금액_금액 = ROUND(계산금액_금액, kind소수자리)
                        End Select
                    End If
                    FmtStr = "#"
                    If nca = True Then
                        FmtStr = "#,0.00"
                    End If

                    ' PART 1 reports sheets, PART 2 adds the sub-type label with sheets, and any
                    ' other value adds the label with metres.
                    Select Case NullToNum(.Item("PART"))
                        Case 1
                            Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "   " & TRA(mOrderQT, "FM999999") & "장"
                        Case 2
                            Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "   " & mSUBJU_MJ(cb분류.SelectedIndex) & "   " & TRA(mOrderQT, "FM999999") & "장"
                        Case Else
                            Bigo2 = TRA(mLENGTH, FmtStr) & "x" & TRA(mWIDTH, FmtStr) & "   " & mSUBJU_MJ(cb분류.SelectedIndex) & "   " & TRA(mOrderQT, "FM999999") & "m"
                    End Select

                    '2. '뒷칼     3. '앞칼
                    SrcRet = NullToNum(.Item("RET_JUCKYUSIL"))
                    ' RET_JUCKYUSIL = 1 appends the same "/" count used by category 3.
                    If SrcRet = 1 Then
                        If nca = True Then
                            ValNo2 = drINT((mWIDTH - 80) / 46)
                        Else
                            ValNo2 = drINT((mWIDTH - 8) / 4.6)
                        End If
                        '3. '앞칼
                        Bigo2 = Bigo2 & "/" & ValNo2
                    End If
                    Bigo = STRT(Bigo2, "*0", "")
                    '***********************************************************************************
                Case 5 '면스티커----------------------> 길이 * 수량
                    '***********************************************************************************
                    If nca = True Then
                        계산금액_금액 = mLENGTH * mOrderQT / 1000

                        ' For m entry the amount is length × quantity / 1000. For mm entry it is
                        ' length × quantity, so 1500 × 4 = 6000.
                        Bigo = TRA(mLENGTH, "#").Trim & "m" & "x" & TRA(mOrderQT, "#").Trim & "장"
                    Else
                        계산금액_금액 = mLENGTH * mOrderQT
                        Bigo = TRA(mLENGTH, "#") & "mm" & "x" & TRA(mOrderQT, "#").Trim & "장"
                    End If

                    '***********************************************************************************
                Case 6 '폼보드----------------------> 길이 * 수량
                    '***********************************************************************************
                    계산금액_금액 = mLENGTH * mOrderQT / 1000
                    ' The /1000 applies whatever unit is chosen.
                    Bigo2 = TRA(mLENGTH, "#") & "m" & "x" & util.LTRIM(TRA(mOrderQT, "#")) & "장"
                    Bigo = STRT(Bigo2, "*0", "")
                    '***********************************************************************************
                Case 8 '단순스티커
                    '***********************************************************************************
                    계산금액_금액 = mLENGTH * mWIDTH * mOrderQT
                    If nca = True Then
                        Bigo2 = TRA(mLENGTH, "FM99999") & "m" & "x" & TRA(mWIDTH, "FM99999") & "m" & "x" & TRA(mOrderQT, "FM99999").Trim & "장"
                    Else
                        Bigo2 = TRA(mLENGTH, "FM99999") & "mm" & "x" & TRA(mWIDTH, "FM99999") & "mm" & "x" & TRA(mOrderQT, "FM99999")
                    End If

                    FmtStr = "#"

                    '기존에는 mWEIGTH를 입력했었나, 요즘은 완제비와 제조비를 2개 입력하고 있어
                    '이것을 어떻게 해서 적용하는것인가 계산을 어떻게 할것인가
                    '계산금액_단가를 계산식에다 적용시켜야 한다.

                    Select Case mRET_JUCKYUSIL
                        ' The area × quantity figure is combined with WEIGTH according to
                        ' RET_JUCKYUSIL. 1 divides, 2 adds, and any other value multiplies, so 100
                        ' × 50 × 2 = 10000 × 0.5 = 5000. With 1 and a zero WEIGTH, the Decimal
                        ' division throws.
                        Case 1   '나누기
                            계산금액_금액 = 계산금액_금액 / mWEIGTH
                        Case 2  '더하기
                            계산금액_금액 = 계산금액_금액 + mWEIGTH
                        Case Else  ' is '곱하기/default
                            계산금액_금액 = 계산금액_금액 * mWEIGTH
                    End Select
                    Bigo = STRT(Bigo2, "*0", "")
                    '***********************************************************************************
                Case 9  '우레탄
                    '***********************************************************************************
                    '水量 = (A2/2)*(A2/2)*3.14*7.85*B2/1000000
                    계산수량 = CDbl((mLENGTH / 2) * (mLENGTH / 2)) * 3.14 * 7.85 * CDbl(mWIDTH) / 1000000
                    계산수량 = ROUND(계산수량, 0)

                    ' Example: a first value of 100 and a second of 1000 give 2500 × 3.14 × 7.85 ×
                    ' 1000 / 1000000 = 61.6225, which rounds to 62. The result is 62 × quantity.
                    Bigo2 = TRA(mOrderQT, "FM999999").Trim & "개" & "x" & CStr(계산수량) & "g"

                    Bigo = STRT(Bigo2, "*0", "")

                    '수량무게
                    계산금액_금액 = 계산수량 * mOrderQT

                    '***********************************************************************************
                Case 10  '철판
                    '***********************************************************************************
                    '수량 = ((mLENGTH(칼로) * 수량계산) + mWIDTH)
                    계산수량 = ((mLENGTH * mOrderQT) + mWIDTH)
                    계산수량 = ROUND(계산수량 / 10, 0) * 10

                    ' The result is the first value times quantity plus the second value, rounded
                    ' to the nearest ten. For example, 3 × 100 + 7 = 307 becomes 310.
                    Bigo = STRT(Bigo2, "*0", "")

                    '수량무게
                    계산금액_금액 = 계산수량


                    '***********************************************************************************
                Case 12   '스티커
                    계산수량 = (mLENGTH * mWIDTH * mOrderQT / 12) * mMINQT
                    ' The local mMINQT here is the extra quantity box. For example, 10 × 12 × 3 /
                    ' 12 = 30, and 30 × 2 = 60. The remark is built from the raw box texts.
                    Bigo = tb가로.Text & "x" & tb세로.Text & " " & tb수량.Text & "*" & tb목재수량.Text
                    계산금액_금액 = 계산수량
                    '***********************************************************************************
            End Select

        End With

        ' Category 10 is formatted with the price pattern and every other category with the
        ' quantity pattern.
        Select Case mCOMB + 1
            Case 10
                cGet = TRA(계산금액_금액, xxPICPR)
            Case Else
                cGet = TRA(계산금액_금액, xxPICEA)
        End Select

        ' Setting DialogResult on a modal form closes it; the caller then reads cGet and Bigo.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Reached from the button and from Escape. It closes the dialog without recalculating cGet or
    ''' Bigo.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub Prilerex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : e.Handled = True : bt취소_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves through the inputs in order. The height box is skipped when it is disabled or
    ''' the category is 10. The sub-type combo is visited only when it is shown and enabled, then
    ''' the extra quantity box if visible, then OK.
    ''' </summary>
    Private Sub tb가로_세로수량_분류_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb가로.KeyDown, tb세로.KeyDown, tb수량.KeyDown, tb목재수량.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Select Case sender.Name.ToString
                Case "tb가로"
                    If tb세로.Enabled And Not (mCOMB + 1) = 10 Then
                        tb세로.Focus()
                    Else
                        tb수량.Focus()
                    End If
                Case "tb세로"
                    tb수량.Focus()

                Case "tb수량"
                    If cb분류.Visible AndAlso cb분류.Enabled Then
                        cb분류.Focus()
                    Else
                        If tb목재수량.Visible Then
                            tb목재수량.Focus()
                        Else
                            bt확인.Focus()
                        End If
                    End If

                Case "tb목재수량"
                    bt확인.Focus()
            End Select
        End If
    End Sub
    Dim OldCtlText As String
    ''' <summary>
    ''' Despite its name, this runs on LostFocus and records the text the box had when focus left
    ''' it.
    ''' </summary>
    Private Sub tb가로_세로_수량_분류_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb가로.LostFocus, tb세로.LostFocus, tb수량.LostFocus
        OldCtlText = sender.Text
    End Sub
    Private Sub tb가로_세로_수량_분류_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb가로.Click, tb세로.Click, tb수량.Click
        ' A click selects all only when the text differs from the last recorded value. The new
        ' text is recorded first, so a second click on unchanged text leaves the caret alone.
        If OldCtlText = sender.Text Then Exit Sub
        OldCtlText = sender.Text
        Select Case sender.Name.ToString
            Case "tb가로"
                tb가로.SelectAll()
            Case "tb세로"
                tb세로.SelectAll()

            Case "tb수량"
                tb수량.SelectAll()
            Case "tb목재수량"
                tb목재수량.SelectAll()
        End Select

    End Sub
    ''' <summary>
    ''' The timer is enabled in the designer and disables itself on its first tick, so it focuses
    ''' the form exactly once after opening.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Focus()
        Timer1.Enabled = False
    End Sub
    Private Sub cb분류_keyevent(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb분류.KeyDown


        ' Enter in the sub-type combo moves straight to OK.
        If e.KeyCode = Keys.Enter Then
            bt확인.Focus()
        End If
    End Sub
End Class
