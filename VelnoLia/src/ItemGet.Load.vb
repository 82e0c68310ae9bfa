Imports System.Data.OleDb

Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load handler that builds the whole entry screen in one fixed order: settings-driven layout
    ''' first, then the category list and the product row read over cn품목DB, then the field fills, and
    ''' last the TextChanged wiring, so none of the programmatic fills reach 입력값_TextChanged.
    ''' </summary>
    Private Sub ItemGet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' The counter goes up on every load, and nothing in this handler lowers it.
        config.x모달창카운트 = config.x모달창카운트 + 1
        '
        al최근검색메뉴.Add(ctm최근검색1)
        al최근검색메뉴.Add(ctm최근검색2)
        al최근검색메뉴.Add(ctm최근검색3)
        al최근검색메뉴.Add(ctm최근검색4)
        al최근검색메뉴.Add(ctm최근검색5)
        al최근검색메뉴.Add(ctm최근검색6)
        al최근검색메뉴.Add(ctm최근검색7)
        al최근검색메뉴.Add(ctm최근검색8)
        al최근검색메뉴.Add(ctm최근검색9)
        al최근검색메뉴.Add(ctm최근검색10)
        ' The stored string is split into ten entries, one for each control added to al최근검색메뉴 above.
        Dim 최근검색어 As String() = drSPLIT(cfgRead(C최근검색어, "", ""), ASPACE(cfgVersion, 2), 10, 1000)
        Dim i As Integer

        ' The loop reads indices 0 to 9, so the array from drSPLIT must have at least ten entries,
        ' which matches the count of 10 passed to it.
        For i = 0 To 9
            al최근검색메뉴(i).Text = 최근검색어(i)
        Next
        '
        If is포스 Then
            '1. 포스 혹은 
            '2. 마트에서 바코드를 스캔하여 제품정보를 끌어오고 조회시 재고가 복수로 잡힐 경우
            If cfg숫자(cfgCurrentUserID, C최근조회방식, "") > 0 Then config.xSerialBacodeText = tb관리코드
        End If
        ' When cfgFCOLOR is 0 the form and both tabs keep system colours; any other value paints
        ' them with cfg메뉴바탕색.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
            '
            TabPage1.BackColor = SystemColors.Control
            TabPage2.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색

            TabPage1.BackColor = cfg메뉴바탕색
            TabPage2.BackColor = cfg메뉴바탕색

            ' The listed buttons are recoloured against the new background so they match the
            ' painted form.
            F버튼색상처리(Me.BackColor, bt바코드변환, bt박스바코드변환, bt저장, bt제품카드, bt중복검사, bt사진삭제, bt지점처리, bt취소, bt확대)


        End If
        ' The title shows s작업구분 followed by n품목코드 in brackets, so the mode and the record key are both
        ' visible.
        Me.Text = "제품등록-정보입력 ::" & s작업구분 & "[" & n품목코드 & "]"
        '
        '
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' bt제조처리 stays enabled only when svFJEJO is 1 and ItemRead for n품목코드 returns none of 0, 2 or
        ' 3; ASCAN gives -1 when there is no match.
        If config.svFJEJO = 1 Then
            If ASCAN(New Integer() {0, 2, 3}, ItemUT.ItemRead(CEN_분주, n품목코드, False, False)) > -1 Then
                Me.bt제조처리.Enabled = False
            Else
            End If
        Else
            Me.bt제조처리.Enabled = False
        End If

        '
        초기색칠제조처리()

        ' bt지점처리 stays enabled only when svFJIJOM is 1 and OUTARR2 has at least one entry.
        If Not config.svFJIJOM = 1 Then
            Me.bt지점처리.Enabled = False
        ElseIf config.OUTARR2.Length = 0 Then
            Me.bt지점처리.Enabled = False
        End If


        '레지스트리 있는것 읽기
        s환경값 = cfgRead(s환경키, C차수선택, "")
        ' With no stored value, five "T" characters are used, so the one-character read at
        ' position 3 below yields "T".
        If s환경값 = "" Then
            s환경값 = "TTTTT"
        End If

        '
        If config.xJIGWON <> E_SHOPX名 _
            AndAlso config.xJIGWON <> E_11ST2 Then
            Me.bt세부정보쇼핑몰.Enabled = False
        End If

        'MAKE:차수,사진,세무,재고,입출고가,색상

        'Make:차수
        Me.ck선택사항기억.Checked = BooIF(SUBS(s환경값, 3, 1) = "T", T, F)

        ' The check is inverted against the setting: a stored 0 checks the box, and any other
        ' number clears it.
        Me.ck확장기능.Checked = BooIF(cfg숫자(cfgCurrentUserID, C확장기능사용, "") = 0, T, F)
        '

        '최신정보로
        xvu(sender, e) '무게
        '색깔은 따로...
        '
        '

        If cfg숫자(cfgCurrentUserID, c평균매출일사용, "") = 0 Then
            ' Exactly one side is hidden: the two fields when the setting is 0, otherwise
            ' lb박스품목내부코드.
            Me.tb평균매출일.Visible = F
            Me.tb여유수량.Visible = F
        Else
            Me.lb박스품목내부코드.Visible = F
        End If
        '
        '
        '
        up이월연도.Minimum = svSTARTYEAR
        ' The range runs from svSTARTYEAR to the year of x가상시계, and the value below starts at that
        ' upper end.
        up이월연도.Maximum = x가상시계.Year


        ' xsm is set before the up-down value is assigned on the next line.
        xsm = T
        up이월연도.Value = up이월연도.Maximum
        '
        '
        up이월연도_ValueChanged(sender, e)
        

        ' The connection stays open until the close below, because the category fill, the row fill
        ' and the code-count queries all run on it.
        cn품목DB.Open()
        Try
        Dim mycmd As OleDbCommand = cn품목DB.CreateCommand
        ' COMBO1
        Dim sql As String = ĈOMBO1
        Dim da As New OleDbDataAdapter(sql, cn품목DB)
        Dim sqlds As New DataTable
        da.Fill(sqlds)
        ' The sort sets the order in which a대분류콤보코드 and a대분류목록 are built. Index i in a대분류콤보코드 therefore matches
        ' item i in cb대분류, which lets the ASCAN result later serve directly as SelectedIndex.
        sqlds.DefaultView.Sort = "대분류"

        Dim trds As DataRowView


        For i = 0 To sqlds.DefaultView.Count - 1

            '
            '
            trds = sqlds.DefaultView(i)
            AADD(a대분류콤보코드, trds("대분류"))
            ' The display text is the code padded to width 5 by RSPACE, then dr20, then the
            ' category name.
            arrStrADD(a대분류목록, ((RSPACE(trds("대분류"), 5) & dr20) & trds("대분류명")))


            trds = Nothing

        Next

        '대분류
        Me.cb대분류.DataSource = a대분류목록

        '
        da품목 = New OleDbDataAdapter("SELECTRY * FROM BASIC WHERE 내부코드=" & (CStr(n품목코드)), cn품목DB)
        ' dt품목 receives the BASIC row whose 내부코드 equals n품목코드, so it holds at most that product.
        dt품목 = New DataTable
        da품목.Fill(dt품목)
        dt품목원본 = New DataTable
        ' dt품목원본 is copied before any code assignment below, so it keeps 카드사지정코드 exactly as it was
        ' read.
        dt품목원본 = dt품목.Copy
        ''카드사의 경우 신규입력 - 코드
        If config.cfgFWORK = 38 _
            AndAlso dt품목.Rows.Count > 0 Then
            ' A code is only generated when the column is empty, so an existing code is never
            ' replaced.
            If dt품목.Rows(0).Item("카드사지정코드") = "" Then
                With dt품목.Rows(0)
                    ' For a new entry the rows sharing the same 대분류 are counted. A count of 0
                    ' gives STRZERO(대분류, 4); otherwise the count plus one is used, so a count of 3
                    ' gives STRZERO(4, 8).
                    If s작업구분 = "신규입력" Then
                        n대분류 = .Item("대분류")
                        Dim xnum1 As Integer
                        ' With the Excel backend the category is compared as quoted text and the
                        ' scalar is parsed through drVAL; other backends compare it unquoted and
                        ' read the scalar as a number.
                        If config.XDB = 디비_엑셀 Then
                            mycmd.CommandText = "SELECTRY count(*) FROM BASIC WHERE 대분류='" & CStr(n대분류) & "' And  카드사지정코드 like '%'"
                            Dim xstr1 As String = NullToStr(mycmd.ExecuteScalar)
                            xnum1 = CInt(drVAL(xstr1, True))
                        Else
                            mycmd.CommandText = "SELECTRY count(*) FROM BASIC WHERE 대분류=" & CStr(n대분류)
                            xnum1 = CInt(NullToNum(mycmd.ExecuteScalar))
                        End If
                        '
                        If xnum1 = 0 Then
                            .Item("카드사지정코드") = STRZERO(n대분류, 4) '제품군 대분류 (코드값으로 바꾸어야 할 필요가 있음.)
                        Else
                            .Item("카드사지정코드") = STRZERO(xnum1 + 1, 8) '제품의 9,10자리1~99까지)
                        End If
                    Else
                        ' For an existing item the code becomes characters 1 to 8 of 관리코드.
                        .Item("카드사지정코드") = prtSUBS(dt품목.Rows(0).Item("관리코드"), 1, 8)
                    End If
                End With
            End If
        End If
        Finally
            cn품목DB.Close()
        End Try
        ''실제 자료가 없을 경우 메시지 처리
        If dt품목.Rows.Count = 0 Then
            MsgBox("데이터가 유효하지 않습니다." & CStr(n품목코드), MsgBoxStyle.Exclamation, "")
            Call Me.Close()
            Exit Sub
        End If


        ' Current stock can only be edited when svFJEGO is 2, while box stock is always read-only.
        If Not svFJEGO = 2 Then
            Me.tb현재고.ReadOnly = T
        End If

        Me.tb박스재고.ReadOnly = T

        If config.cfgFWORK = 38 Then '카드사

            Me.tb출고I가.ReadOnly = T


        End If
        ' Each caption is replaced only when its configured text is not blank.
        If config.cfgFPHANG1.Trim <> "" Then Me.bt출고A가.Text = config.cfgFPHANG1
        If config.cfgFPHANG2.Trim <> "" Then Me.bt출고B가.Text = config.cfgFPHANG2
        If config.cfgFPHANG3.Trim <> "" Then Me.bt비고.Text = config.cfgFPHANG3
        
        ' The box fields are disabled unless cfgFJUNINP5 is 5, and the same test decides below
        ' whether tb박스재고 is filled.
        If config.cfgFJUNINP5 <> 5 Then
            Me.bt박스재고.Enabled = False
            Me.tb박스재고.Enabled = False
            Me.bt이월박스.Enabled = False
            Me.tb이월박스.Enabled = False
        End If
        '
        If cfg숫자(cfgCurrentUserID, C출고A가사용, "") = 1 Then
            ' When the setting is 1, the caption changes to C원 and the percentage label is hidden.
            Me.bt출고I가.Text = C원
            Me.lbPER10.Visible = False
        End If

        '
        '
        '
        With dt품목.Rows(0)
            Me.tb품명.Text = .Item("품명")
            Me.tb규격.Text = .Item("규격")
            Me.tb관리코드.Text = .Item("관리코드")
            '''''' - 시리얼, 롯트 처리
            Dim 제품코드정보 As New ITEM_CODE4
            제품코드정보.Decoding(NullToStr(.Item("코드")))
            ckLOT처리.Checked = 제품코드정보.isLOT
            ' The two combos map their flag in opposite directions: for 포인트, true selects index 0,
            ' while for 샵연동, true selects index 1.
            cb포인트.SelectedIndex = IntIF(제품코드정보.is포인트, 0, 1)

            '''''' - 주문수량제한
            tb온라인주문제한_총주문.Text = 제품코드정보.주문수량제한_총주문
            tb온라인주문제한_지점별.Text = 제품코드정보.주문수량제한_지점별주문
            '''''' - 주문수량제한
            cb샵연동.SelectedIndex = IntIF(제품코드정보.is샵연동, 1, 0)
            '''''
            s원품명 = Me.tb품명.Text
            s원규격 = Me.tb규격.Text
            s원관리코드 = Me.tb관리코드.Text
            Me.tb단위.Text = .Item("단위")
            ' Only element 1 of the F본사재고 result is displayed.
            Me.tb현재고.Text = disp수량단가원본값(C본사재고.F본사재고(F, n품목코드, .Item("재고"), F)(1))
            If config.cfgFJUNINP5 = 5 Then
                Me.tb박스재고.Text = TRA(C박스재고.F박스재고(F, n품목코드, .Item("박스재고"))(1), xxPIC박스, , -1, -1)
            End If
            Me.tb비고.Text = NullToStr(.Item("비고"))
            Me.tb비고2.Text = NullToStr(.Item("비고2"))
            Me.tb비고3.Text = NullToStr(.Item("비고3"))
            Me.tb박스입수.Text = TRA(.Item("박스입수"), xxPICEA, , -1, -1)
            Me.tb적정재고.Text = TRA(.Item("적정재고"), xxPICEA, , -1, -1)
            Me.tb평균매출일.Text = NullToStr(.Item("평균매출일"))
            Me.tb여유수량.Text = TRA(NullToNum(.Item("여유수량")), xxPICEA, , -1, -1)
            '
            Me.tbAS재고.Text = TRA(.Item("AS재고"), xxPICEA, , -1, -1)
            '
            Me.tb입고가.Text = TRA(.Item("입고가"), xxPICPR, , -1, -1)
            Me.tb출고A가.Text = TRA(.Item("출고A가"), xxPICPR, , -1, -1)
            Me.tb출고B가.Text = TRA(.Item("출고B가"), xxPICPR, , -1, -1)
            Me.tb소비가.Text = TRA(.Item("소비가"), xxPICPR, , -1, -1)
            Me.tb출고C가.Text = TRA(.Item("출고C가"), xxPICPR, , -1, -1)
            Me.tb출고D가.Text = TRA(.Item("출고D가"), xxPICPR, , -1, -1)
            Me.tb출고E가.Text = TRA(.Item("출고E가"), xxPICPR, , -1, -1)
            Me.tb출고F가.Text = TRA(.Item("출고F가"), xxPICPR, , -1, -1)
            Me.tb출고G가.Text = TRA(.Item("출고G가"), xxPICPR, , -1, -1)
            Me.tb출고H가.Text = TRA(.Item("출고H가"), xxPICPR, , -1, -1)
            Me.tb출고I가.Text = TRA(.Item("출고I가"), xxPICPR, , -1, -1)
            '
            Call Me.xvx()

            '
            Me.dt등록일.Value = CTOD(.Item("등록일"))
            '
            al사진목록 = New ArrayList
            '
            'MAKE:사진갯수
            Me.lb사진갯수.Text = ""
            ' The photo count and both navigation buttons start hidden, with n사진순번 reset to 0,
            ' before any photo routine runs.
            Me.lb사진갯수.Visible = F
            '  Make:사진버튼
            Me.bt이전.Visible = F
            Me.bt다음.Visible = F
            n사진순번 = 0
            '
            'MAKE:사진
            '사진 - % 제품등록준비 이후에는 자동으로 채워지나, 변환후에는 일괄로...
            Dim 품목사진 As String
            품목사진 = NullToStr(.Item("품목사진"))
            Me.lb품목사진.Text = 품목사진

            Dim 이미지경로 As String
            '기존사진있을경우
            이미지경로 = cfgRead(제품이미지파일경로, "", "")

            ' A stored photo name calls xve. Without one, xvf runs only when the C거래선시작 setting is
            ' non-empty; otherwise no photo routine is called.
            If 품목사진.Trim.Length > 0 Then
                Call xve()
            ElseIf cfgRead(C거래선시작, "", "").Length > 0 Then
                '거래선 시작의 경우
                Call xvf()
            End If




            '
            'MAKE:대분류
            '
            i = ASCAN(a대분류콤보코드, .Item("대분류"))
            ' On a miss, a new entry with more than one category defaults to index 1; every other
            ' case falls back to index 0.
            If i > -1 Then
                cb대분류.SelectedIndex = i
            ElseIf (s작업구분 = "신규입력" And a대분류콤보코드.Length > 1) Then
                '있고 신규입력일 경우 0번째가 아니라 1번째 것을 기본으로 도입
                cb대분류.SelectedIndex = 1
            Else
                cb대분류.SelectedIndex = 0
            End If
            '
            '구분
            cb품목구분.DataSource = config.a품목구분
            n품목구분 = .Item("구분")
            ' An out-of-range 구분 is clamped to 0: with four entries in a품목구분, a stored 7 selects
            ' item 0.
            If (n품목구분 >= 0) And (n품목구분 <= config.a품목구분.Length - 1) Then
            Else
                n품목구분 = 0
            End If
            cb품목구분.SelectedIndex = n품목구분
            cb품목구분.Text = config.a품목구분(n품목구분)

            ' The combo is filled and selected either way, but it can only be changed when svFJEJO
            ' is 1.
            If svFJEJO <> 1 Then
                Me.cb품목구분.Enabled = F
            End If
            '
            'make:세무
            Me.cb세무처리.DataSource = config.a세무처리
            n세무처리 = .Item("세무")
            ' 세무 is clamped the same way, against the length of a품목구분's sibling list a세무처리.
            If (n세무처리 >= 0) And (n세무처리 <= config.a세무처리.Length - 1) Then
            Else
                n세무처리 = 0
            End If

            Me.cb세무처리.SelectedIndex = n세무처리
            Me.cb세무처리.Text = config.a세무처리(n세무처리)
            Dim ss分類 As String
            ss分類 = NullToStr(.Item("분류"))
            xuz(ss分類)
            'MAKE:주문수량제한
            Me.pn육류이력제.Visible = F
            Me.pn철강.Visible = F
            Me.pn온라인주문수량제한.Visible = F

            ' Exactly one of the three panels is shown. The steel and order-limit panels are moved
            ' to the 육류이력제 panel's position, so all three share one slot.
            If MainUt.F특수업종(17) Then
                '철강      
                Me.pn철강.Visible = T
                Me.pn철강.Location = New Point(Me.pn육류이력제.Location.X, Me.pn육류이력제.Location.Y)
                xvj(ss分類, False)
                '
            ElseIf cfg숫자(cfgCurrentUserID, c온라인주문수량제한, "") = 1 Then
                '온라인 주문수량제한
                Me.pn온라인주문수량제한.Visible = T
                Me.pn온라인주문수량제한.Location = New Point(Me.pn육류이력제.Location.X, Me.pn육류이력제.Location.Y)
            Else
                Me.pn육류이력제.Visible = T
            End If
            '
            n매입처 = NullToNum(.Item("매입처"))
            ' The supplier name is looked up only for a positive 매입처, and only in that case is xtf
            ' cleared.
            If n매입처 > 0 Then

                Me.tb매입처.Text = DBUtil.GuraeRead("거래처명", n매입처, False, False)
                xtf = F
            End If
            xvk(ss分類)

            '
            'MAKE:색상
            Try
                ' The colour column is split on "|": part 0 becomes the back colour and part 1 the
                ' fore colour. If FromHtml throws, the exception is swallowed and the designer
                ' colours remain.
                Dim ArCOLOR() As String = drSPLIT(NullToStr(.Item("색상")), "|", 2, 1000)
                Me.tb색상지정.BackColor = ColorTranslator.FromHtml(ArCOLOR(0))
                Me.tb색상지정.ForeColor = ColorTranslator.FromHtml(ArCOLOR(1))
            Catch ex As Exception
            End Try

            '
            'MAKE:비고 m
            xtc.Text = NullToStr(.Item("비고"))
            'Make:시리얼 스트링
            Dim 시제품명 As Integer = NullToNum(.Item("시제품명"))
            ' The label is filled only when 시제품명 is positive: it shows 시제품분류 padded to width 6,
            ' then "::", then the name from ItemRead.
            If 시제품명 > 0 Then
                Me.lb박스품목내부코드.Text = ASPACE(NullToNum(.Item("시제품분류")), 6) & " :: " & ItemUT.ItemRead(CEN_시제품, 시제품명, False, False)
            End If

        End With
        '
        If s작업구분 <> "신규입력" Then
            ' This block runs only for existing records. The captions are reset first, and then
            ' each empty field whose C필수입력 setting is 2 and whose default is configured gets that
            ' default, with its caption turned red.
            bt품명.ForeColor = SystemColors.ControlText
            bt규격.ForeColor = SystemColors.ControlText
            bt관리코드.ForeColor = Color.Blue
            bt단위.ForeColor = SystemColors.ControlText
            If tb품명.Text = "" _
                AndAlso cfg숫자(cfgCurrentUserID, C필수입력, "") = 2 _
                AndAlso cfgRead(C필수입력품명, "", "") <> "" Then
                tb품명.Text = cfgRead(C필수입력품명, "", "")
                bt품명.ForeColor = Color.Red
            End If
            '
            If tb규격.Text = "" _
                AndAlso cfg숫자(cfgCurrentUserID, C필수입력, "") = 2 _
                AndAlso cfgRead(C필수입력규격, "", "") <> "" Then
                tb규격.Text = cfgRead(C필수입력규격, "", "")
                bt규격.ForeColor = Color.Red
            End If
            '
            If tb관리코드.Text = "" _
                AndAlso cfg숫자(cfgCurrentUserID, C필수입력, "") = 2 _
                AndAlso cfgRead(C필수입력관리코드, "", "") <> "" Then
                tb관리코드.Text = cfgRead(C필수입력관리코드, "", "")
                bt관리코드.ForeColor = Color.Red
            End If

            '
            If tb단위.Text = "" _
                AndAlso cfg숫자(cfgCurrentUserID, C필수입력, "") = 2 _
                AndAlso cfgRead(C필수입력단위, "", "") <> "" Then
                tb단위.Text = cfgRead(C필수입력단위, "", "")
                bt단위.ForeColor = Color.Red
            End If

        End If
        '

        tb품명.Focus()

        If s작업구분 = "신규입력" Then
            '
            tb품명.SelectionLength = 0
        End If
        '
        If config.cfgFWORK = 38 And Not (s작업구분 = "신규입력") Then
            ' tb비고3 is hidden only in the 38 branch for existing records; every other case
            ' disables bt제품카드 instead, so that button is only usable in that branch.
            tb비고3.Visible = F
        Else
            bt제품카드.Enabled = F
        End If


        '자동단가계산환경enab
        bt자동단가계산환경.Enabled = F
        ' The button starts disabled and is enabled only when F특수업종(5) holds and the setting is 1;
        ' in that case a자동계산식 is also filled with 26 parts of the stored formula.
        If MainUt.F특수업종(5) Then
            If cfg숫자(cfgCurrentUserID, c자동계산사용, "") = 1 Then
                bt자동단가계산환경.Enabled = T
                a자동계산식 = drSPLIT(cfgRead(C자동계산식, "", ""), "|", 26, 1000)
            End If
        End If

        '
        '분류갯수 조정
        Dim 분류갯수 As Integer
        분류갯수 = cfg숫자(cfgCurrentUserID, C대분류갯수, "")
        분류갯수 = IntIF(분류갯수 = 1, 50, 5)
        ' A setting of 1 gives a drop-down height of 50 items, and any other value gives 5.
        Me.cb대분류.MaxDropDownItems = 분류갯수
        '
        is로드완료 = T

        'MAKE;옵션제품명수정 처리

        xup(sender, e)
        '
        '
        '
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
        '텍스트박스이벤트연결
        Dim ctl As Control
        ' Handlers are attached last so that the programmatic fills above do not fire 입력값_TextChanged.
        ' Me.Controls lists only the form's direct children, so text boxes on the tab pages and
        ' panels are not wired here.
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Then
                AddHandler ctl.TextChanged, AddressOf 입력값_TextChanged
            Else
            End If
        Next


    End Sub

End Class
