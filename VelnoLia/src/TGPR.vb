Imports FarPoint.Win.Spread

Partial Public Class TGPR
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

    '참고:  Windows Form 디자이너에서 필요로 합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너 지원에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents FpDB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpsDB As FarPoint.Win.Spread.SheetView
    Private Sub InitializeComponent()
        Me.FpDB = New FarPoint.Win.Spread.FpSpread
        Me.FpsDB = New FarPoint.Win.Spread.SheetView
        CType(Me.FpDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpsDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpDB
        '
        Me.FpDB.AccessibleDescription = ""
        Me.FpDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FpDB.BackColor = System.Drawing.Color.AntiqueWhite
        Me.FpDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpDB.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpDB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpDB.Location = New System.Drawing.Point(8, 8)
        Me.FpDB.Name = "FpDB"
        Me.FpDB.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.FpDB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpsDB})
        Me.FpDB.Size = New System.Drawing.Size(632, 264)
        Me.FpDB.TabIndex = 59
        Me.FpDB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpsDB
        '
        Me.FpsDB.Reset()
        Me.FpsDB.SheetName = "Sheet1"
        Me.FpsDB.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpsDB.ColumnCount = 13
        Me.FpsDB.RowCount = 10
        Me.FpsDB.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("ColorScheme1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.FpsDB.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.FpsDB.AutoUpdateNotes = True
        Me.FpsDB.RowHeader.Columns.Default.Resizable = False
        Me.FpsDB.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TGPR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 413)
        Me.Controls.Add(Me.FpDB)
        Me.Name = "TGPR"
        Me.Text = "거래명세표"
        CType(Me.FpDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpsDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
    Public is입금전표, is공거래표인쇄, is확인인쇄 As Boolean
    Public mDate As String = "", mJunNo As Integer
    Public InWorkKind As Integer, InWork As String = "", mCust, mSa, mJi As Integer
    Public mCustName, mSaName, mJiName As String
    Public p주문번호 As String = "", p대표비고1 As String = "", p대표비고2 As String = ""
    Public p거래광고문 As String = ""
    Public f As fp유틸
    Public FpS전표 As SheetView
    Public lb사원 As String = ""
    Public lb부가세값, lb잔액값, lb전잔액값, lb입금액값, lb출고액값 As String
    Public RSUMEXEA As Decimal, p거래처공급률, p거래처판매율 As Decimal
    ''' <summary>
    ''' Both arrays are filled only by FORM_거래명세표_판매_DEFINE: anqv (TGPR1) holds the item columns and
    ''' a날짜서명항목 holds the date/signature entries.
    ''' </summary>
    Dim a날짜서명항목(,) As Object
    Dim m거래처등록정보 As String = ""
    Dim m개별환경적용 As Boolean = False
    Dim m대표비고1삭제용 As String = "", m박스표기 As String = "", is헤더기록 As Boolean = True
    ''' <summary>
    ''' Builds the field helper over FpDB, registers the named fields and the numbered line fields,
    ''' and then rebuilds anqv from the item-column layout and a날짜서명항목 from the date/signature
    ''' layout, both read from the configuration with built-in defaults. A fresh fp유틸 replaces
    ''' mFpDB유틸 on every call, so earlier field definitions are never reused.
    ''' </summary>
    Private Sub FORM_거래명세표_판매_DEFINE()
        mFpDB유틸 = New fp유틸(Me.FpDB)

        With mFpDB유틸
            '아래 순서대로 ABC순서로 지정해야 한다.
            .spFIELD = {
               {"SALE상단1", "", ""}, {"SALE상단2", "", ""}, {"SALE상단3", "", ""}, {"SALE상단4", "", ""}, {"SALE상단5", "", ""}, {"SALE상단6", "", ""}, {"SALE상단7", "", ""}, {"SALE상단8", "", ""}, {"SALE상단9", "", ""}, {"SALE상단0", "", ""},
               {"SALE제품1", config.xxPICGUM, "SALE제품사진1"}, {"SALE제품2", config.xxPICGUM, "SALE제품사진2"}, {"SALE제품3", config.xxPICGUM, "SALE제품사진3"}, {"SALE제품4", config.xxPICGUM, "SALE제품사진4"}, {"SALE제품5", config.xxPICGUM, "SALE제품사진5"}, {"SALE유지", "", ""},
               {"SALE자동1", config.xxPICEA, "SALE자동1사진"}, {"SALE자동1A", "수량사진", "SALE자동1A사진"}, {"SALE자동1B", "수량사진", "SALE자동1B사진"},
               {"SALE자동2", config.xxPICEA, "SALE자동2사진"}, {"SALE자동3", config.xxPICGUM, "SALE자동3사진"}, {"SALE자동4", config.xxPICGUM, "SALE자동4사진"},
               {"SALE수제", config.xxPICEA, "SALE수제사진"}, {"SALE수제2", config.xxPICGUM, "SALE수제2사진"}, {"SALE수제3", config.xxPICGUM, "SALE수제3사진"}, {"SALE지정", config.xxPICGUM, "SALE지정사진"},
               {"SALE시술", "", ""}, {"SALE명칭A1", "", ""}, {"SALE명칭B1", "", ""}, {"SALE명칭A2", "", ""}, {"SALE명칭B2", "", ""}, {"SALE명칭A3", "", ""}, {"SALE명칭B3", "", ""}, {"SALE명칭A4", "", ""}, {"SALE명칭B4", "", ""},
               {"SALE보험", "", ""}}

            '2.2 누적테이블 및 설명의 명칭을 정의
            Dim I As Integer
            ' Each pass adds six names with the same suffix, in the order 설명, 누적, 합계, 세액, 할인, 보증.
            ' That makes 288 line fields, appended after the fixed names above.
            For I = 1 To 48
                '설명 
                util.AADD2(.spFIELD, {"SALE설명" & util.PSTR(I), "", ""})
                '단가
                util.AADD2(.spFIELD, {"SALE누적" & util.PSTR(I), "", ""})
                '금액
                util.AADD2(.spFIELD, {"SALE합계" & util.PSTR(I), "", ""})
                '세금
                util.AADD2(.spFIELD, {"SALE세액" & util.PSTR(I), "", ""})
                '할인
                util.AADD2(.spFIELD, {"SALE할인" & util.PSTR(I), "", ""})
                '보증
                util.AADD2(.spFIELD, {"SALE보증" & util.PSTR(I), "", ""})
            Next
            .spEXTEND = {
                               {"cf32", "Top"},
                               {"cf33", ""},
                               {"cf34", "Bottom"}}
            ' This runs only after both spFIELD and spEXTEND have been assigned.
            .fp정의(False, True)
            Dim fixArr As Array = FreeFormUtil.F022_거래명세표품목란_단위란()
            Dim sKey As String = "거래명세표품목란-단위란"
            Dim iCNT As Integer
            '일단 TITLE부분은 200까지 확장
            Dim t As String() = Split(util.cfgRead("거래명세표품목란-제목", "", ""), ":")
            ' Growing the array to 201 slots keeps t(al_col - 1) in range for any column number up
            ' to 201. The added slots are Nothing, which is why the loop below turns them into "".
            ReDim Preserve t(200)
            For I = 0 To t.Length - 1
                If t(I) Is Nothing Then t(I) = ""
            Next
            Dim sData As String = util.cfgRead(sKey, fixArr(0, 0), "")
            ' The built-in default fixArr(0, 0) replaces the stored layout when MAINWORK is "냉장고"
            ' or when the leading two-character count evaluates to zero.
            If config.MAINWORK = "냉장고" Or util.drVAL(util.SUBS(sData, 1, 2), True) = 0 Then sData = fixArr(0, 0)

            iCNT = Val(util.SUBS(sData, 1, 2))
            ' If the check fails, the method returns before anqv is reset, so anqv and
            ' a날짜서명항목 keep whatever they held before.
            If FreeFormUtil.CHK_FORM(iCNT, fixArr.GetUpperBound(0), sData, "") = False Then Exit Sub
            Dim al As String

            anqv = New String(-1, -1) {}
            For I = 1 To iCNT
                ' Each entry takes four characters after the two-character count: a two-digit
                ' column number, then a two-digit width. For I = 1 the offsets are 3 and 5, and
                ' for I = 2 they are 7 and 9.
                Dim al_col As Integer = Val(util.SUBS(sData, (4 * I) - 1, 2))
                Dim al_w As Integer = Val(util.SUBS(sData, (4 * I) + 1, 2))

                ' When both settings match, the stored widths of the first two entries are ignored
                ' and replaced with fixed values.
                If util.cfg숫자("키설정사용", "설정", "") = 1 AndAlso util.cfg숫자("추가금액컬럼수", "설정", "") = 2 Then
                    If I = 1 Then al_w = 20 '수량은 20
                    If I = 2 Then al_w = 12
                End If
                If t(al_col - 1) <> "" Then al = t(al_col - 1) Else al = ""
                ' Each row is taken from the fixArr row given by the column number: its columns 1
                ' and 4, the width and the title. Row 0 of fixArr holds the default layout string.
                util.arrObjADD(anqv, {fixArr(al_col, 1),
                                         al_w,
                                         fixArr(al_col, 4),
                                         al})

            Next

            '날짜와 서명
            fixArr = FreeFormUtil.F024_거래명세표날짜란()
            sKey = "거래명세표날짜란-데이타위치"
            sData = util.cfgRead(sKey, fixArr(0, 0), "")
            ' The same fallback and the same four-character entry layout as the item columns apply
            ' here.
            If config.MAINWORK = "냉장고" Or util.drVAL(util.SUBS(sData, 1, 2), True) = 0 Then sData = fixArr(0, 0)

            iCNT = Val(util.SUBS(sData, 1, 2))
            If FreeFormUtil.CHK_FORM(iCNT, fixArr.GetUpperBound(0), sData, "") = False Then Exit Sub

            ' Date/signature rows keep only the fixArr column 1 value and the width. No title is
            ' attached.
            a날짜서명항목 = New String(-1, -1) {}
            For I = 1 To iCNT
                Dim al_col As Integer = Val(util.SUBS(sData, (4 * I) - 1, 2))
                Dim al_w As Integer = Val(util.SUBS(sData, (4 * I) + 1, 2))
                util.arrObjADD(a날짜서명항목, {fixArr(al_col, 1),
                                         al_w})
            Next
        End With

    End Sub
End Class
