Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the form closes, both grids are passed to F폭저장 with their own pair of width fields. The
    ''' checkbox choice is written under pdd only if it differs from pdg, the value loaded at
    ''' startup, so an unchanged choice causes no write.
    ''' </summary>
    Private Sub pdv(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        fpUTIL.F폭저장(fpS, pct, pcw)
        fpUTIL.F폭저장(Fp거래S, pcr, pcv)
        Dim v As String = ""
        v &= StrIF(ck전자계산서발행건제외.Checked, "데이터상", "데이터원본")
        If (pdg <> v) Then cfg(pdd, v)
    End Sub
    ''' <summary>
    ''' Load-time setup. pdr and pds must have spFIELD and spEXTEND assigned before fp정의 runs. pdy
    ''' runs last, and only after it returns is pdp set to True.
    ''' </summary>
    Private Sub pdw(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Me.KeyPreview = True
        Me.Fp2.Visible = False

        TabPage5.Enabled = False

        ' pdb always combines a fixed prefix with WORK, while pdc is set only for the three WORK
        ' values below; any other WORK leaves pdc unchanged.
        pdb = "화면폭디자인내용전체/" & WORK
        Select Case WORK
            Case "거래처인쇄" : pdc = "화면폭디자인내용거래처"
            Case "계정등록정리DMX" : rd미지급금.Enabled = False : rd미수금.Enabled = False : rd계산서.Enabled = False : pdc = "화면폭디자인내용DMX"
            Case "주소록관리DMX" : rd미지급금.Enabled = False : rd미수금.Enabled = False : rd계산서.Enabled = False : pdc = "화면폭디자인내용DMX"
        End Select
        tbDM라벨내용.Text = cfgRead("DM출력라벨내용", "", "")
        tbDM이미지내용.Text = cfgRead("DM이미지내용", "", "")

        F폰트("기본폰트")
        F폰트("수신자폰트")
        F폰트("우편번호폰트")

        ' An empty stored value falls back to pde. The result stays in pdg so pdv can compare
        ' against it on close.
        pdg = cfgRead(pdd, pde, "")
        If (pdg = "") Then pdg = pde
        ck전자계산서발행건제외.Checked = BooIF(pdg = "데이터상", True, False)

        pdr = New fp유틸(Me.fp)
        pds = New fp유틸(Me.Fp2)

        pdr.spFIELD = New String(,) { _
        {"구분", "", ""}, _
        {"카드", config.xxPICEA, "수수료카드적용"}, _
        {"계좌", "", ""}, _
        {"주민번호", "", ""}, _
        {"전자세금", "", ""}, _
        {"핸드폰", "", ""}, _
        {"TEL", "", ""}, _
        {"전화", "", ""}, _
        {"FAX", "", ""}, _
        {"사업자번호", "", ""}, _
        {"전자주소", "", ""}, _
        {"인터넷사이트", "", ""}, _
        {"우편번호", "", ""}, _
        {"주소", "", ""}, _
        {"그룹", "", ""}, _
        {"비고기타", "", ""}}

        pdr.spEXTEND = New String(,) {}

        ' pds gets copies of pdr's field and extension arrays, so both utilities start from the
        ' same definitions without sharing one array object.
        pds.spFIELD = pdr.spFIELD.Clone
        pds.spEXTEND = pdr.spEXTEND.Clone

        pdr.fp정의()
        pds.fp정의()

        ' A cfgFCOLOR of 0 selects the black skin with system colours; any other value selects the
        ' yellow skin, the menu colour and button recolouring. The other grids copy fpS's skin
        ' afterwards, so this choice must come first.
        If (config.cfgFCOLOR = 0) Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, Me.bt개별추가, Me.bt거래검색, Me.bt검색, Me.bt기본폰트, Me.bt도움말, Me.bt디폴트, Me.bt수신자폰트, Me.bt우편번호폰트, Me.bt인쇄, Me.bt인쇄대상확인, Me.bt저장, Me.bt종료, Me.bt취소, Me.bt테스트인쇄, Me.bt주소록열기, Me.bt주소록저장)
        End If

        FpS2.ActiveSkin = fpS.ActiveSkin
        Fp전체여백S.ActiveSkin = fpS.ActiveSkin
        Fp낱개여백S.ActiveSkin = fpS.ActiveSkin
        Fp시작위치S.ActiveSkin = fpS.ActiveSkin
        Fp거래S.ActiveSkin = fpS.ActiveSkin

        TabPage1.BackColor = BackColor
        TabPage2.BackColor = BackColor
        TabPage3.BackColor = BackColor
        TabPage5.BackColor = BackColor

        ' This checkbox type shows a tick when true and blank when false. The same instance is
        ' reused later for column 0 of Fp거래S.
        Dim z As New CheckBoxCellType()
        z.ThreeState = False : z.TextTrue = "√" : z.TextFalse = ""
        fpS.Columns(0).CellType = z

        fpS.Rows.Default.Resizable = False
        fpS.FrozenColumnCount = 3

        fpS.RowCount = 0
        fpS.Columns(1).BackColor = Color.PaleGreen
        fpS.Columns(3).BackColor = Color.PaleGreen
        ' The loop starts at 1, so column 0 (the checkbox) is neither auto-sorted nor locked.
        ' Columns 1 and 3, the PaleGreen ones, also stay editable; every other column is locked.
        For i = 1 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
            If Not i = 1 And Not i = 3 Then fpS.Columns(i).Locked = True
        Next
        Fp시작위치S.ColumnHeaderVisible = False
        Fp시작위치S.RowHeaderVisible = False
        ' Row heights and column widths split the control's size, less 5 pixels, evenly and are
        ' truncated by Int. For example, a height of 207 with 4 rows gives each row 50.
        Fp시작위치S.Rows(0, Fp시작위치S.RowCount - 1).Height = Int((Fp시작위치.Height - 5) / Fp시작위치S.RowCount)
        Fp시작위치S.Columns(0, Fp시작위치S.ColumnCount - 1).Width = Int((Fp시작위치.Width - 5) / Fp시작위치S.ColumnCount)
        Fp시작위치S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        Fp시작위치S.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp시작위치S.OperationMode = OperationMode.ReadOnly
        Fp시작위치S.SelectionUnit = Model.SelectionUnit.Cell
        Fp시작위치S.SelectionPolicy = Model.SelectionPolicy.Single
        ' The top-left label cell starts selected, giving ped's start-position calculation a
        ' defined cell from the beginning.
        Fp시작위치S.AddSelection(0, 0, 1, 1)


        ' Column widths are applied only after fp정의 has built fpS's columns.
        F폭디자인(fpS, pcu, pcw, pct)

        pdt = New fp유틸(Me.Fp거래)

        pdt.spFIELD = New String(,) { _
        {"일자", "", ""}, _
        {"현금시재", "", ""}, _
        {"당좌시재", "", ""}, _
        {"카드수정", "", ""}, _
        {"월말이월", "", ""}, _
        {"당기시재", "", ""}, _
        {"마감금고", config.xxPICGUM, "수수료마감"}, _
        {"건수", "", ""}, _
        {"비고기타", "", ""}}

        pdt.spEXTEND = New String(,) {}

        pdt.fp정의()
        F폭디자인(Fp거래S, pcs, pcv, pcr)

        Fp거래S.Columns(0).CellType = z
        Fp거래S.Rows.Default.Resizable = False
        Fp거래S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        ' dt1 cannot go earlier than January 1 of svSTARTYEAR. The default range runs from day 01
        ' of x가상시계's month (the first 8 characters of its DTOC text plus "01") to the end date
        ' ENDDAY returns.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "-01-01")
        dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계), 8) & "01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계)))
        dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom : dt1.CustomFormat = "yyyy.MM.dd"
        dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom : dt2.CustomFormat = "yyyy.MM.dd"

        Select Case WORK
            Case "거래처인쇄" : pch = "거래처리스트"
            Case "계정등록정리DMX" : pch = "계정등록정리DMXL"
            Case "주소록관리DMX" : pch = "주소록관리DMXL"
        End Select

        Me.Text = WORK & " 환경설정"
        gb출력범위.Text = WORK & " 출력범위"
        cb거래처정렬.DataSource = NTXSEL(WORK, -1)
        cb거래처정렬.MaxDropDownItems = 20

        tb거래처시작범위.Text = ""
        tb거래처끝범위.Text = ""
        tb거래처시작범위.Focus()
        kind시작.Maximum = config.x계정최대인덱스
        kind끝.Maximum = config.x계정최대인덱스

        ' In a single-line If, both colon-separated statements run only when MAINWORK is 관리제품.
        If config.MAINWORK = "관리제품" Then cb거래처정렬.Enabled = False : gb출력조건.Enabled = False
        pdy()
        pdp = True
    End Sub
    ''' <summary>
    ''' lb전체출력 is shown only when both range boxes are blank after trimming, and it is re-evaluated
    ''' on every key release in either box.
    ''' </summary>
    Private Sub pdx(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sets up the two margin grids, fills the five field combos, restores their saved choices and
    ''' numbers the label cells.
    ''' </summary>
    Private Sub pdy()
        Fp낱개여백S.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp낱개여백S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        Fp전체여백S.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp전체여백S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        Fp전체여백S.DefaultStyle.CellType = New TextCellType
        Fp전체여백S.OperationMode = OperationMode.ReadOnly

        Fp낱개여백S.DefaultStyle.CellType = New TextCellType
        Fp낱개여백S.DefaultStyle.Font = New Font("굴림체", 8, FontStyle.Regular, GraphicsUnit.Point)
        Fp낱개여백S.ZoomFactor = 0.85

        Call F스프레드콘트롤키무력화(Fp시작위치)
        Call F스프레드콘트롤키무력화(Fp낱개여백)
        Call F스프레드콘트롤키무력화(Fp전체여백)

        ' Each combo is bound to its own copy of pdh, so choosing a field in one combo does not
        ' move the selection in another.
        ComboBox1.DataSource = pdh.Clone
        ComboBox1.MaxDropDownItems = 20
        ComboBox2.DataSource = pdh.Clone
        ComboBox2.MaxDropDownItems = 20
        ComboBox3.DataSource = pdh.Clone
        ComboBox3.MaxDropDownItems = 20
        ComboBox4.DataSource = pdh.Clone
        ComboBox4.MaxDropDownItems = 20
        ComboBox5.DataSource = pdh.Clone
        ComboBox5.MaxDropDownItems = 20

        ' The value stored under pcx holds five 2-digit indices in combo order, the same layout
        ' pea writes. For example, "0003010204" selects 0, 3, 1, 2 and 4; a missing segment reads
        ' as 0 through Val.
        Dim v As String = cfgRead(pcx, pcy, "")

        ComboBox1.SelectedIndex = Val(SUBS(v, 1, 2))
        ComboBox2.SelectedIndex = Val(SUBS(v, 3, 2))
        ComboBox3.SelectedIndex = Val(SUBS(v, 5, 2))
        ComboBox4.SelectedIndex = Val(SUBS(v, 7, 2))
        ComboBox5.SelectedIndex = Val(SUBS(v, 9, 2))

        F폭줄디자인(Fp전체여백.Sheets(0), pda, pcz)
        F폭줄디자인(Fp낱개여백.Sheets(0), pdc, pdb)

        ' peb copies the chosen field names into column 0 before the captions are filled.
        peb()
        Dim x As Integer, y As Integer, z As Integer
        ' Captions start at row 1 and column 1 and count across each row, then down. For a 3×4
        ' interior, the first row holds positions 1–4 and the last row holds 9–12.
        For y = 1 To Fp전체여백S.RowCount - 1
            For x = 1 To Fp전체여백S.ColumnCount - 1
                z += 1
                Fp전체여백S.Cells(y, x).Text = "라벨위치 " & PSTR(z)
            Next
        Next
    End Sub
    Private Sub pdz(ByVal a As Object, ByVal b As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes the combo indices in the two-digit layout pdy parses, then the label and image text,
    ''' both grids' widths and row heights, and finally re-runs F폰트 for the three fonts.
    ''' </summary>
    Private Sub pea(ByVal a As Object, ByVal b As System.EventArgs) Handles bt저장.Click
        Dim v As String = ""
        v &= drSTR(ComboBox1.SelectedIndex, 2)
        v &= drSTR(ComboBox2.SelectedIndex, 2)
        v &= drSTR(ComboBox3.SelectedIndex, 2)
        v &= drSTR(ComboBox4.SelectedIndex, 2)
        v &= drSTR(ComboBox5.SelectedIndex, 2)

        cfg(pcx, v)
        cfg("DM출력라벨내용", tbDM라벨내용.Text)

        cfg("DM이미지내용", tbDM이미지내용.Text)

        F폭줄저장(Fp전체여백S, pcz)
        F폭줄저장(Fp낱개여백S, pdb)

        F폰트("기본폰트")
        F폰트("수신자폰트")
        F폰트("우편번호폰트")

    End Sub
    ''' <summary>
    ''' Rows 0 to 4 of column 0 mirror ComboBox1 to ComboBox5 in order.
    ''' </summary>
    Private Sub peb()
        Fp낱개여백S.Cells(0, 0).Text = ComboBox1.Text
        Fp낱개여백S.Cells(1, 0).Text = ComboBox2.Text
        Fp낱개여백S.Cells(2, 0).Text = ComboBox3.Text
        Fp낱개여백S.Cells(3, 0).Text = ComboBox4.Text
        Fp낱개여백S.Cells(4, 0).Text = ComboBox5.Text
    End Sub
    ''' <summary>
    ''' Answering No leaves everything untouched. Otherwise both margin grids are redesigned with an
    ''' empty key, the label and image settings are blanked, and F폰트 is called with True for each
    ''' font.
    ''' </summary>
    Private Sub pec(ByVal a As Object, ByVal b As System.EventArgs) Handles bt디폴트.Click
        If MsgBox("현재 폭설정을 초기화하시겠습니까?", MsgBoxStyle.YesNo, "복구 확인") = MsgBoxResult.No Then Exit Sub
        F폭줄디자인(Fp전체여백.Sheets(0), pda, "")
        F폭줄디자인(Fp낱개여백.Sheets(0), pdc, "")

        cfg("DM출력라벨내용", "")
        cfg("DM이미지내용", "")
        cfg("", "")

        F폰트("기본폰트", True)
        F폰트("수신자폰트", True)
        F폰트("우편번호폰트", True)
    End Sub
    ''' <summary>
    ''' Builds a test print from the current settings and shows it in a modal preview.
    ''' </summary>
    Private Sub ped(ByVal a As Object, ByVal b As System.EventArgs) Handles bt테스트인쇄.Click
        Dim 아이디 As String
        Dim row As Integer = Fp시작위치S.ActiveRowIndex
        Dim col As Integer = Fp시작위치S.ActiveColumnIndex
        ' The starting label is a zero-based cell index counted across rows. Row 1, column 2 on a
        ' 4-column grid gives 1×4+2 = 6; no active cell gives 0.
        If row < 0 Or col < 0 Then
            pdl = 0
        Else
            pdl = row * Fp시작위치S.ColumnCount + col
        End If
        pee()
        ' Clearing starts at row 1 and column 1, so header row 0 and column 0 keep their contents.
        Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)
        pdj(0) = ComboBox1.Text
        pdj(1) = ComboBox2.Text
        pdj(2) = ComboBox3.Text
        pdj(3) = ComboBox4.Text
        pdj(4) = ComboBox5.Text

        With Fp전체여백S.PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = True
        End With

        ' Pages 1 to 99999 cover every page of a label preview.
        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = 1

        ' ListDM takes the field layout (pdr), the target grid, coordinates (pdi), the five label
        ' fields (pdj), rectangles (pdk), the start index (pdl) and the three fonts.
        Dim ft As New ListDM()

        ft.f = pdr
        ft.is테스트 = True
        ft.FpS = Fp전체여백S
        ft.Fp디엠 = Fp전체여백
        ft.al전체좌표 = pdi
        ft.a라벨내용 = pdj
        ft.a사각형 = pdk
        ft.n시작위치 = pdl
        ft.Font기본 = pdm
        ft.Font수신자 = pdn
        ft.Font우편번호 = pdo
        아이디 = cfgRead("환경설정폰트출력용/", "", "").TrimEnd

        Dim ff As New frmPREVIEW
        If F프린터체크(아이디) Then
            ft.PrinterSettings.PrinterName = 아이디
        End If
        ff.PD = ft
        ff.isLandScape = False
        ff.autoCenter = False
        ff.is중간범위인쇄 = True
        ' ShowDialog blocks until the preview closes. After that, the captions are renumbered with
        ' the (사용불가) marker, in the same order pdy uses.
        ff.ShowDialog()
        ff.Dispose()
        ft.Dispose()
        Dim y As Integer, x As Integer, z As Integer
        For y = 1 To Fp전체여백S.RowCount - 1
            For x = 1 To Fp전체여백S.ColumnCount - 1
                z += 1
                Fp전체여백S.Cells(y, x).Text = "라벨위치(사용불가) " & PSTR(z)
            Next
        Next
    End Sub
End Class
