' Builds a printable spreadsheet of customer, employee or business-card records, chosen by the
' WORK string passed to the constructor. Form_Load sets the table, field list, config keys and
' menu id for that WORK, and restores two checkbox flags from a two-character config value.
' Form_Closing writes that value back only when it has changed. bt인쇄_Click reads the saved column
' layout and queries the table with a range, sort and exclusion filter. It fills a frmPRINT sheet
' cell by cell, then either shows that form or copies each row's first six cells into the SMS
' queue. bt복수거래처선택_Click stores the picked ids as a comma list, which replaces the range condition
' when direct selection is checked.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Public Class GuraePrint

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region " 시스템 변수 및 초기화 "
    ''' <summary>
    ''' Selects which record kind the form prints; Form_Load and bt인쇄_Click both branch on its exact
    ''' text.
    ''' </summary>
    Public WORK As String = "무료양식"
    '파라메터 초기화
    Public Sub New(ByVal WORK As String)
        MyBase.New()
        InitializeComponent()
        '변수 초기화
        Me.WORK = WORK
    End Sub

    ''' <summary>
    ''' Field table from the F00x functions: element (0,0) holds the default layout name, and each
    ''' later row is indexed by field number with column 1 the title, 2 the data spec and 4 the
    ''' number format.
    ''' </summary>
    Dim arFIELD As Array    '해당고정양식가져옴()
    ''' <summary>
    ''' Created with the form but opened only inside bt인쇄_Click, whose Finally closes it again.
    ''' </summary>
    Dim cn As OleDbConnection = New OleDbConnection(ConnStr)
    Dim cm As OleDbCommand
    Dim rd As OleDbDataReader
    Dim cfgTABLE As String  'cfg파일 테이블명
    Dim cfgFORM As String   'cfg파일 양식명
    Dim msgTITLE As String  'msgBOX 타이틀
    Dim MenuID As Integer   'MenuID
    Dim cfgFPW As String    '해당거래처에 대한 FP폭값
    Dim cfgFPF As String    '해당거래처에 대한 FP폰트값
    Dim V_CUST As String = "제외거래처포함"     '환경셋팅 섹션
    Dim V_CUST_U As String = "거래처직접선택"   '환경셋팅 키(기본값)
    ''' <summary>
    ''' Two-character flag string: character 1 is the exclude checkbox and character 2 is direct
    ''' selection, "1" meaning checked; for example "10" is exclude on, direct off.
    ''' </summary>
    Dim cfgVALUE As String  '환경셋팅값
    Dim arMID As Integer() = New Integer() {}
    ''' <summary>
    ''' Comma-joined ids from SEL_CUST, for example {5,9,12} becomes "5,9,12"; empty means no direct
    ''' selection is applied.
    ''' </summary>
    Dim cfgIDX거래처 As String = ""

    ''' <summary>
    ''' Rebuilds the flag string in the same character order Form_Load reads it, and saves it only
    ''' when it differs from the value loaded at start.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '출력정렬이나 전회인쇄유무를 바뀌었다면 DB에 입력한다
        Dim ST As String = ""
        ST = ST + StrIF(ck제외거래처포함.Checked, "1", "0")
        ST = ST + StrIF(ck거래처직접선택.Checked, "1", "0")
        If cfgVALUE <> ST Then cfg(V_CUST, ST)
    End Sub

#End Region

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ' A cfgFCOLOR of 0 keeps the system control color; any other value uses the menu
        ' background and recolors the three buttons to match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt양식변경, bt인쇄, bt취소)
        End If

        ck제외거래처포함.Text = "<" & WORK & ">" & "에서 이번 인쇄후 제외"
        cfgVALUE = cfgRead(V_CUST, V_CUST_U, "")
        ' With nothing saved, the fallback is V_CUST_U, whose first two characters are not "1", so
        ' both checkboxes start unchecked.
        If cfgVALUE = "" Then cfgVALUE = V_CUST_U
        ck제외거래처포함.Checked = BooIF(SUBS(cfgVALUE, 1, 1) = "1", True, False)
        ck거래처직접선택.Checked = BooIF(SUBS(cfgVALUE, 2, 1) = "1", True, False)
        ' Direct selection and the multi-pick button apply only to customer printing.
        ck거래처직접선택.Visible = WORK = "거래처"
        '복수거래처선택 버튼의 온 오프 설정..
        bt복수거래처선택.Visible = WORK = "거래처"
        ' Per-kind settings: cfgTABLE is the queried table, cfgFORM the config section holding the
        ' saved layout, msgTITLE the key for the preview title, cfgFPW and cfgFPF the width and
        ' font defaults handed to frmPRINT, and MenuID goes to frm양식변경.
        Select Case WORK
            Case "거래처"
                cfgTABLE = "cust" : Text = "무료양식 거래처 등록현황 인쇄" : arFIELD = F001_거래처등록현황(1) : MenuID = 1
                cfgFORM = "CustSheetSET" : msgTITLE = "고정 무료양식 업체현황" : cfgFPW = "FW1" : cfgFPF = ASPACE("FF1", 20) & ""
                gb출력범위.Text = WORK & "범위 출력"
            Case "사원"
                cfgTABLE = "saup" : arFIELD = F023_사원등록현황() : Text = SaName("") & "등록현황 인쇄" : MenuID = 23
                cfgFORM = "SaupSheetSET" : msgTITLE = "고정 무료양식 등록현황" : cfgFPW = "FW23" : cfgFPF = ASPACE("FF23", 20) & ""
                gb출력범위.Text = SaName("번호(") & ")범위 출력"
                ck제외거래처포함.Visible = True
            Case "명함"
                cfgTABLE = "card" : arFIELD = F003_명함등록현황() : Text = "명함 무료양식 등록현황 인쇄" : MenuID = 3
                cfgFORM = "CardSheetSET" : msgTITLE = "고정 무료양식 명함현황" : cfgFPW = "FW3" : cfgFPF = "FF3"
                gb출력범위.Text = WORK & "범위 출력"
        End Select
        '무료양식 양식변경사용기능유무
        bt양식변경.Enabled = ChkPass("양식변경", 70, "")
        '정렬순서 콤보박스 입력
        cb거래처정렬.DataSource = NTXSEL(WORK, -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20
        '첫번째 객체 포커싱
        tb거래처시작범위.Text = ""
        tb거래처끝범위.Text = ""
        tb거래처시작범위.Focus()
    End Sub

    '취소
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
    '인쇄
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        '가장기본 양식 QUERY WORK
        Dim MAX행 As Integer                    '처리되는 행수
        Dim dbSQL As String                     '조건문장
        Dim sSQL As String                      'SQL문장
        Dim wTable As String
        Dim wOrderby As String                  '정렬방법
        Dim i As Integer
        Dim j As Integer
        Dim sITEM As String
        Dim sVALUE As String
        Dim sRESULT As String
        Dim VALUE As Object
        '양식변경사항
        Dim FormNAME As String                                                              '양식명
        Dim F1FORM As Integer                                                               '출력양식
        Dim FIELD(,) As Object                                                              'FORM정보
        Dim X열수 As Integer                                                                '폼의 열수
        Dim PrintForm As frmPRINT                                                           '파스프린팅 폼이름
        Dim ROWJ As Integer

        Me.Cursor = Cursors.WaitCursor
        ' FIELD rows are indexed from 1 by output column, so row 0 stays unused; slots 0, 1, 2 and
        ' 4 are filled and slot 3 is not.
        ReDim FIELD(arFIELD.GetUpperBound(0), 4)                                            '0=필드번호, 1=필드이름, 2=필드자료번호, 4=포맷

        '프린팅 정의
        PrintForm = New frmPRINT

        '독립된 폼은 독립된 ARRAY를 구성해줍시다
        al독립폼.Add(New Object() {PrintForm, ""})

        '없을 경우 전항목 예에서는 FORM1
        FormNAME = cfgRead(cfgFORM, arFIELD(0, 0), "")
        ' A missing or non-numeric layout, or one whose count is 0, falls back to the default
        ' layout stored in arFIELD(0, 0).
        If Val(SUBS(FormNAME, 1, 2)) = 0 Then FormNAME = arFIELD(0, 0)

        'Title정의
        PrintForm.Text = TRIM(cfgRead(msgTITLE, "", ""))
        ' Without a saved title, this form's caption is reused with "인쇄" removed.
        If PrintForm.Text = "" Then PrintForm.Text = STRT(Me.Text, "인쇄", "")

        X열수 = Val(SUBS(FormNAME, 1, 2))

        '해당 양식이 변경되었는지 Check
        If CHK_FORM(X열수, arFIELD.GetUpperBound(0), FormNAME, "") = False Then
            Me.Cursor = Cursors.Arrow
            PrintForm.Dispose()
            Exit Sub
        End If

        For i = 1 To X열수
            F1FORM = Val(SUBS(FormNAME, (4 * i) - 1, 2))
            ' The stored field number is one less than the layout value, matching the zero-based
            ' numbering frmPRINT expects in spFIELD slot 4.
            FIELD(i, 0) = F1FORM - 1                                                        '필드번호
            FIELD(i, 1) = arFIELD(F1FORM, 1)                                                '이름
            FIELD(i, 2) = arFIELD(F1FORM, 2)                                                '자료번호
            FIELD(i, 4) = arFIELD(F1FORM, 4)                                                '포맷
        Next i

        '세로양식 , 폐위선 순으로 될지..
        PrintForm.spFIELD = New String(X열수 - 1, 4) {}                                     '해당FORM작성
        For i = 1 To X열수
            PrintForm.spFIELD(i - 1, 0) = FIELD(i, 1)                                       '타이틀
            If i = 1 Then PrintForm.spFIELD(i - 1, 1) = "" Else PrintForm.spFIELD(i - 1, 1) = FIELD(i, 4) '해당포맷
            PrintForm.spFIELD(i - 1, 2) = ""                                                '기본적으로 무식으로
            PrintForm.spFIELD(i - 1, 4) = FIELD(i, 0)                                       '해당필드
        Next i
        ' The layout must be in spFIELD before these calls, which load saved column settings and
        ' build the grid.
        PrintForm.F항목변경값불러오기(cfgFORM, 0)                                            '환경 FORM 리드
        PrintForm.spEXTEND = New String(-1, -1) {}                                          'EXTEND항목 초기화
        PrintForm.fp정의(False, True)
        PrintForm.Title = PrintForm.Text                                                    'PRE-VIEW에 뜨는 타이틀
        PrintForm.c환경폭디폴트 = cfgFPW                                                    '해당환경 FPW 불러옴
        PrintForm.c환경폰트디폴트 = cfgFPF                                                   '해당환경 FPF 불러옴
        With PrintForm.fp.Sheets(0)
            .ColumnCount = X열수                                                            '해당열의 숫자
            .DefaultStyle.CellType = util_Farpoint.TxtCell                                  '셀 type txt
            .DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center                  '해당 로우 센터맞춤
            .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Left                '기본 Left
        End With

        '정렬순서관련
        Dim aSort() As String = NTXSEL(WORK, cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        dbSQL = aSort(0)
        wTable = aSort(1)
        wOrderby = aSort(2)

        PrintForm.SubTitle = New String() {P정렬범위(wOrderby, tb거래처시작범위.Text, tb거래처끝범위.Text, True, False), "", ""}

        '쿼리로 추출한다
        cn.Open()
        Try

        '거래처 직접선택한경우 ..
        If ck거래처직접선택.Checked And cfgIDX거래처 <> "" Then
            dbSQL = " WHERE idx In (" & cfgIDX거래처 & ")"
        End If
        '제외업체포함을 체크하지않았다면... 이전인쇄업체를 제외시킨다
        If Not ck제외거래처포함.Checked Then
            If dbSQL = "" Then
                dbSQL = " WHERE INSTR(LPCHR(출력일자),LEFT(GSTRING(사용자공통,11,1,2),4))=0"
            Else
                dbSQL = dbSQL & " AND INSTR(LPCHR(출력일자),LEFT(GSTRING(사용자공통,11,1,2),4))=0"
            End If
        End If

        '양식필드명을 적용하여 쿼리를...
        sSQL = "SELECT * FROM " & cfgTABLE & " " & dbSQL & " ORDER BY " & wTable
        '출력순서가 상이명일경우 상호를 대신하여...
        If cb거래처정렬.SelectedIndex + 1 = 13 Then sSQL = "SELECT *,상호 상이명 FROM " & cfgTABLE & " " & dbSQL & " ORDER BY " & wTable
        '코맨드 객체 생성
        Dim daCUST As New OleDbDataAdapter(sSQL, cn)
        Dim drCUST As New DataTable

        '쿼리에 대한 결과셋 데이터 Fill
        daCUST.Fill(drCUST)
        MAX행 = drCUST.Rows.Count

        ' Never shown; it serves as a lookup list where item 0 is "단가" and items 1 onward are
        ' a단가처리법, so a 거래상태 value N displays item N.
        Dim combo단가 As New ComboBox
        combo단가.Items.Clear()
        combo단가.Items.Add("단가")

        For i = 0 To a단가처리법.Length - 1
            combo단가.Items.Add(a단가처리법(i))
        Next i

        Dim dtT As New DataTable

        '해당거래처 출력항목에 거래처별단가가 있나 체크하는것..
        If PrintForm.pos체크("거래처별단가명칭", True) > -1 Then
            daCUST = New OleDbDataAdapter("Select * From 거래처별단가설정", cn)
            daCUST.Fill(dtT)
            dtT.DefaultView.Sort = "거래처별단가일련번호"
        End If

        '해당스프레드의 행의 숫자를 MAX행으로...
        PrintForm.fp.Sheets(0).RowCount = MAX행
        ROWJ = -1                                                                           '행번호
        For j = 0 To drCUST.Rows.Count - 1
            With drCUST.Rows(j)
                ROWJ += 1
                For i = 1 To X열수                                                          '열수
                    ' When sITEM is 0, the data spec is read from its first character as a plain
                    ' column name; any other result routes the column to the special cases below.
                    sITEM = drAT("(", CStr(FIELD(i, 2)), False)
                    If CDbl(sITEM) = 0 Then
                        '일반칸 처리
                        sRESULT = SUBS(CStr(FIELD(i, 2)), CInt(CDbl(sITEM) + 1), 10000000)  '해당로우의 해당필드명
                        ' Without a format the raw text is shown; with one, the value is taken as
                        ' a number and formatted by TRA.
                        If FIELD(i, 4) = "" Then
                            sVALUE = NullToStr(.Item(sRESULT))
                        Else
                            sVALUE = TRA(NullToNum(.Item(sRESULT)), CStr(FIELD(i, 4)), , -1, -1)
                        End If
                    Else
                        '특수칸 처리
                        Select Case WORK
                            Case "거래처"
                                Select Case FIELD(i, 1).ToString
                                    Case "거래처 사원번호" : VALUE = GURSTR(.Item("idx사원"))
                                    Case "거래처 상이명" : VALUE = TRA(NullToNum(.Item("상이명")), "XXXXXXXXXX", "-", -1, -1)
                                    Case "거래처 출력상이명" : VALUE = TRA(NullToNum(.Item("출력상이명")), "XXXXXXXXXX", "-", -1, -1)
                                    Case "거래처 CUSTJAN" : VALUE = CUSTJAN_DATE(cn, DTOC(x가상시계, False, 0), -1, .Item("사원번호"), 0, 0, False)
                                    Case "거래처 업체등급" : VALUE = NullToNum(.Item("업체등급"))
                                        ' A grade below 1 or above the array length uses index 5;
                                        ' otherwise grade 3, for example, maps to a단가등급(2).
                                        VALUE = a단가등급(IntIF(VALUE < 1 Or VALUE > a단가등급.Length, 5, VALUE - 1))
                                    Case "거래처 부가세구분" : VALUE = NullToNum(.Item("부가세구분"))
                                        ' Values outside 1 to Length-1 fall back to index 0; value
                                        ' 2 maps directly to a부가세구분(2).
                                        VALUE = a부가세구분(CInt(IIf(VALUE < 1 Or VALUE > a부가세구분.Length - 1, 0, VALUE)))
                                    Case "거래처 거래상태" : VALUE = NullToNum(.Item("거래상태"))
                                        ' Values at or beyond the lookup list's item count show
                                        ' item 0, "단가".
                                        If VALUE < combo단가.Items.Count Then combo단가.SelectedIndex = VALUE Else combo단가.SelectedIndex = 0
                                        VALUE = combo단가.Text
                                    Case "거래처 거래처별단가" : VALUE = NullToNum(.Item("거래처별단가"))
                                        ' Find returns -1 when the number has no row, which prints
                                        ' an empty cell.
                                        Dim I2 As Integer = dtT.DefaultView.Find(VALUE)
                                        If I2 > -1 Then VALUE = dtT.DefaultView(I2).Item("거래처별단가명칭") Else VALUE = ""
                                    ' A positive 사번 prints that supplier's 상호 and 대표 joined by
                                    ' "/", and zero or less prints nothing.
                                    Case "거래처 부가세사업다름" : VALUE = NullToNum(.Item("사번"))
                                        If VALUE > 0 Then VALUE = sv공급자대체("상호", "", "", False, CInt(VALUE)) & "/" & _
                                            sv공급자대체("대표", "", "", False, CInt(VALUE)) Else VALUE = ""
                                    Case Else : VALUE = "자료이상"
                                End Select

                            Case "사원"
                                Select Case FIELD(i, 1).ToString
                                    ' 상태 1 prints the first SAARR entry; every other value prints
                                    ' the second.
                                    Case "사원 상태" : VALUE = StrIF(.Item("상태") = 1, Initial.SAARR(0), Initial.SAARR(1))
                                    Case Else : VALUE = "자료이상"
                                End Select

                            Case "명함"
                                Select Case FIELD(i, 1).ToString
                                    Case "명함 출력여부" : VALUE = StrIF(NullToNum(.Item("출력")) = 0, "출력미정", "출력됨")
                                    Case "" : VALUE = TRA(New Decimal(NAI(NullToStr(.Item("")), 1)), "", , -1, -1)
                                    Case "" : VALUE = TRA(New Decimal(NAI(NullToStr(.Item("")), 2)), "", , -1, -1)
                                    Case Else : VALUE = "자료이상"
                                End Select

                        End Select

                        If FIELD(i, 4) = "" Then                                            '입력포맷이 있는지 체크
                            sVALUE = VALUE
                        Else
                            ' A format is applied only when the special value is a Decimal; text
                            ' values pass through unformatted.
                            If drTYPE(VALUE) = "Decimal" Then
                                sVALUE = TRA(CDec(VALUE), CStr(FIELD(i, 4)), , -1, -1)
                            Else        '입력포맷이 있으나 숫자 이외의 것..
                                sVALUE = VALUE
                            End If
                        End If
                    End If
                    ' Sheet columns are zero-based while FIELD rows start at 1, hence i - 1.
                    PrintForm.fp.Sheets(0).Cells(ROWJ, i - 1).Text = sVALUE                 '스프레드의 해당칸에 해당자료 적용
                Next i
            End With
        Next j
        Finally
            cn.Close()
        End Try

        ' An empty result disposes the print form after telling the user no rows matched.
        If PrintForm.fp.Sheets(0).RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("해당범위자료가 없습니다", MsgBoxStyle.OkOnly)
            PrintForm.Dispose()
        Else
            ' The SMS path continues only when pos체크 returns 0 for 거래처핸드폰 and the sheet has at
            ' least six columns, since six cells are copied from every row.
            If ck휴대폰문자메시지.Checked = True Then
                If PrintForm.pos체크("거래처핸드폰", True) <> 0 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("해당칸에 거래처핸드폰 항목이 없습니다", MsgBoxStyle.Critical, "확인")
                    PrintForm.Dispose()
                Else
                    '문자메시지로 전송
                    '첫번째 칼럼내용이 거래처명 또는 사원이름이면 두번째칼럼에 반드시 거래처 HP항목이 있어야 된다...
                    '다음번 칼럼은 메모란.... 등등
                    If PrintForm.fp.Sheets(0).ColumnCount < 6 Then
                        Me.Cursor = Cursors.Arrow
                        MsgBox("해당칸에 거래처핸드폰 항목이 첫번째 열에서 여섯번째열 사이에 있어야 합니다", MsgBoxStyle.Critical, "휴대폰메시지 기능 제한")
                        PrintForm.Dispose()
                    Else
                        Dim Rint As Integer
                        ' The flag stays on while rows are queued and is cleared before the SMS
                        ' menu is launched.
                        xSMS연동금지 = True
                        For Rint = 0 To PrintForm.fp.Sheets(0).RowCount - 1
                            ' Each row becomes an eight-element array: the first six cell texts
                            ' followed by two empty strings.
                            xSMS메시지.Add(New String() {PrintForm.fp.Sheets(0).Cells(Rint, 0).Text, _
                                                         PrintForm.fp.Sheets(0).Cells(Rint, 1).Text, _
                                                         PrintForm.fp.Sheets(0).Cells(Rint, 2).Text, _
                                                         PrintForm.fp.Sheets(0).Cells(Rint, 3).Text, _
                                                         PrintForm.fp.Sheets(0).Cells(Rint, 4).Text, _
                                                         PrintForm.fp.Sheets(0).Cells(Rint, 5).Text, "", ""})
                        Next
                        PrintForm.Dispose()
                        Me.Cursor = Cursors.Arrow
                        xSMS연동금지 = False
                        '휴대폰문자메시지 전송
                        MainMenuExcuter(Initial.UTILMENU(1))
                    End If
                End If
            Else
                Me.Cursor = Cursors.Arrow
                '파스에선 MDI여부에 따라서 MDI를 결정.. MDI가 아닐때 MDI로 하게하려면 MDI속성을 true로 줘도 작동을 안함
                '다른것들은 I000 창에서 for문을 돌려서 자식창이 있는지 확인후 있을 경우 자식창을 MDI로 열음..
                If cfg숫자("기본설정", "MDI실행", "") = 0 Then
                    PrintForm.MdiParent = n메인폼
                End If
                PrintForm.Show()
            End If
        End If
    End Sub

    '양식변경...
    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' MenuID was chosen in Form_Load, so the layout editor opens on the current record kind.
        Dim Dialog As New frm양식변경(MenuID)
        Dialog.ShowDialog()
        Dialog.Dispose()
    End Sub

    Private Sub tb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        ' The whole-range label shows only while both range boxes are blank after trimming.
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub

    Private Sub Form_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        '해당폼에서 일반적인 일처리 단축키
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The notice appears on every toggle, whether the box is being checked or unchecked.
    ''' </summary>
    Private Sub ck휴대폰문자메시지_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck휴대폰문자메시지.CheckedChanged
        MsgBox("문자메시지 동시 전송은 추가비용이 발생합니다" & vbCrLf & _
                "" & vbCrLf & _
                "문자메시지링크(경로)(D) 설정이 되지 않았다면, 해당버튼의 작동은 않된다는 점" & vbCrLf & _
                "" & vbCrLf & _
                "별첨파일) head between밑에 문구를 입력" & vbCrLf & _
                "title=유엔넷에서 발송된 문자메시지입니다" & vbCrLf & _
                "dvalue=sms.sample-host.example;192.168.100.4;www.sample-print.example(숫자 IP식 웹주소)" & vbCrLf & _
                "" & vbCrLf & _
                "발신자 전화번호는 사업자정보관리에 등록된 대표자 핸드폰번호로 작동한다는 점", MsgBoxStyle.Information, "문자메시지 동시전송 안내")
    End Sub

    Private Sub bt복수거래처선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt복수거래처선택.Click
        Dim Dialog As New SEL_CUST
        Dialog.ShowDialog()
        ' Cleared before the result is checked, so cancelling the dialog also drops any earlier
        ' selection.
        cfgIDX거래처 = ""
        If Dialog.DialogResult = DialogResult.OK Then
            arMID = Dialog.MARR
            Dim i As Integer
            For i = 0 To arMID.Length - 1
                cfgIDX거래처 = cfgIDX거래처 & arMID(i) & ","
            Next
            '마지막 콤마삭제
            cfgIDX거래처 = drLEFT(cfgIDX거래처, cfgIDX거래처.Length - 1)
        End If
    End Sub

    ''' <summary>
    ''' Direct selection and the typed range exclude each other, so only one input set is enabled at
    ''' a time.
    ''' </summary>
    Private Sub ck거래처직접선택_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck거래처직접선택.CheckedChanged
        bt복수거래처선택.Enabled = ck거래처직접선택.Checked
        tb거래처시작범위.Enabled = Not ck거래처직접선택.Checked
        tb거래처끝범위.Enabled = Not ck거래처직접선택.Checked
    End Sub

End Class
