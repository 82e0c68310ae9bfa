' Lists firmlwer rows (or dropdown rows, when a caller passes a name) in a FarPoint Spread sheet
' and colours suspect registration numbers, phone numbers and possible duplicates. The user can
' delete checked rows or clear one row's 거래처오류 field. Form_Load builds the columns through fp유틸,
' restores the saved window and column sizes, then runs 자료조회. After that, every button and
' checkbox goes through bt새로고침_Click, which queries again and moves the cursor back to the row
' with the same 인식 value. On closing, the size and column widths are packed into a fixed-width
' string, which is written to configuration only when it differs from the one 화면크기복구 read.
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class DeskDemoDown
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성된 코드 "

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

#End Region

    '화면 변수
    Public vip상호명 As String = "", vip맥주소 As String = ""
    ''' <summary>
    ''' Set by bt종료_Click from the active row's 순번 just before closing, so the caller can read it
    ''' afterwards; it stays 0 when the sheet has no rows.
    ''' </summary>
    Public vipAutokey As Integer

    '화면변수 설정
    Private fsz화면크기 As String = ""
    Private fstCONFIG As String
    Private fsz화면칼럼 As String
    Private fsw칼럼 As String

    ''' <summary>
    ''' Wraps Fp; pos(name, ...) turns a field name from spFIELD into a column index, and every cell
    ''' access in this form uses it instead of fixed column numbers.
    ''' </summary>
    Private fo As fp유틸

    ''' <summary>
    ''' Stays False until Form_Load has finished the first query, so CheckedChanged events raised
    ''' during setup do not start a refresh.
    ''' </summary>
    Private fb_first As Boolean = False

    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '종료시에 화면크기값 저장
        Me.WindowState = FormWindowState.Normal 'Maximize 인 경우에 저장이 되지않음에 따라

        Dim sz화면크기 As String = ""

        ' Layout string: height in 4 characters, width in 4, top in 5, left in 5, then 3 per
        ' column. 화면크기복구 reads these back at offsets 1, 5, 9, 14 and 19, so the widths passed to
        ' drSTR here must stay in step with those offsets.
        sz화면크기 = sz화면크기 & util.drSTR(Me.Height, 4)
        sz화면크기 = sz화면크기 & util.drSTR(Me.Width, 4)
        sz화면크기 = sz화면크기 & util.drSTR(Me.Top, 5)
        sz화면크기 = sz화면크기 & util.drSTR(Me.Left, 5)

        Dim i As Integer
        For i = 0 To Me.FpS.Columns.Count - 1
            sz화면크기 = sz화면크기 & util.drSTR(Me.FpS.Columns(i).Width, 3)
        Next

        ' Saved under the key that 화면크기복구 stored in fsw칼럼, so this handler depends on that method
        ' having run during Load.
        If Me.fsz화면크기 <> sz화면크기 Then
            util.cfg(Me.fsw칼럼, sz화면크기)
        End If

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For any xJIGWON value other than the two listed, Close is requested; the remaining setup
        ' in this handler still runs in this call.
        If config.xJIGWON = "selvonix" Or config.xJIGWON = "jaltarex" Then
            '예외
        Else
            Me.Close()
        End If

        ' A non-empty vip상호명 puts the form in picker mode: 자료조회 queries dropdown instead of
        ' firmlwer, and bt종료 hands back vipAutokey.
        If Me.vip상호명 <> "" Then
            Me.Text = "** " & Me.vip상호명 & "  " & Me.vip맥주소
            Me.ck수집버전only.Visible = False
            Me.bt종료.Text = "확인 후 대화상자 종료"
        End If
        '화면배경설정
        If config.cfgFCOLOR = 0 Then
            Me.FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.FpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색 : util.F버튼색상처리(Me.BackColor, Me.bt삭제, Me.bt종료)
        End If

        Me.ck수집버전only.Text = config.x수집버전 & "만보이기"

        ' Each spFIELD entry names a sheet column that pos can look up later; the hidden 전체 column
        ' is used as a sort key and 인식 as the row key for reselection and deletion.
        Me.fo = New fp유틸(Me.Fp)
        Me.fo.spFIELD = {{"자동", "", ""},
                {"순번", "", ""},
                {"거래처", "", ""},
                {"전화번호", "", ""},
                {"폰번호", "", ""},
                {"업태", "", ""},
                {"종목", "", ""},
                {"첫번째", "", ""},
                {"적요확인", "", ""},
                {"주소칸", "", ""},
                {"우편번호", "", ""},
                {"사업자", "", ""},
                {"법인", "", ""},
                {"대표자", "", ""},
                {"거래처오류", "", ""},
                {"거래처명변경", "", ""},
                {"수집버전", "", ""},
                {"인식", "", ""},
                {"전체", "", ""}}
        ' An empty two-dimensional array, so no extension columns are defined.
        Me.fo.spEXTEND = New String(-1, -1) {}
        Me.fo.fp정의(False, True)

        With Me.FpS
            ' Column 0 becomes the selection checkbox; bt삭제_Click reads it by the fixed index 0,
            ' not through pos.
            With .Columns(0) '체크박스
                Dim fpct_ck As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                fpct_ck.ThreeState = False
                fpct_ck.TextTrue = "선택"
                fpct_ck.TextFalse = ""
                .CellType = fpct_ck
            End With
            .ColumnHeader.Cells(0, 0).Text = "선택"
        End With

        '업데이트가능
        Me.FpS.Columns(Me.fo.pos("거래처", True, True)).Locked = False
        Me.Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.FpS.DefaultStyle.CellType = util_Farpoint.TxtCell

        '화면상 행변환
        Me.FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        ' Whole-row single selection keeps ActiveRowIndex pointing at one row, which the refresh,
        ' reset and close buttons read.
        Me.FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        '칼럼 머리글 정렬
        Me.FpS.ColumnHeader.Columns(0, Me.FpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
        Me.FpS.ColumnHeader.Columns(0, Me.FpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell

        If config.cfgFCOLOR = 0 Then
            Me.FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.FpS.ActiveSkin = util_Farpoint.YellowSkin
        End If

        '정렬가능하게
        Dim i As Integer
        For i = 0 To Me.FpS.ColumnCount - 1
            Me.FpS.Columns(i).AllowAutoSort = True
        Next

        ' Runs after fp정의 because widths are applied only to the columns that already exist.
        Me.화면크기복구()

        '조회
        Me.자료조회(0)

        Me.fb_first = True

        '숨기기
        Me.FpS.Columns(Me.fo.pos("전체", True, True)).Visible = False

    End Sub

#Region "조회"
    ''' <summary>
    ''' Reads the saved layout; if it is blank, the key path text itself is parsed instead, and any
    ''' column width that parses to 0 falls back to 50.
    ''' </summary>
    Private Sub 화면크기복구()
        '저장
        Me.fstCONFIG = "화면설정/Address/화면크기"
        Me.fsw칼럼 = "화면설정/Address/화면칼럼"

        Me.fsz화면크기 = util.cfgRead(Me.fsw칼럼, Me.fstCONFIG, "")
        If Me.fsz화면크기.Trim = "" Then
            Me.fsz화면크기 = Me.fstCONFIG
        End If

        ' The slices passed are top (9,5), left (14,5), width (5,4) and height (1,4), matching the
        ' order in which Form_Closing writes them.
        Call MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(Me.fsz화면크기, 9, 5), True), util.drVAL(util.SUBS(Me.fsz화면크기, 14, 5), True), util.drVAL(util.SUBS(Me.fsz화면크기, 5, 4), True), util.drVAL(util.SUBS(Me.fsz화면크기, 1, 4), True), False)

        Me.fsz화면칼럼 = util.SUBS(Me.fsz화면크기, 19, 10000000)
        Dim i As Integer
        Dim w As Integer
        For i = 0 To Me.FpS.Columns.Count - 1
            ' Column i takes characters 3i+1 to 3i+3 of the column part; for example, column 2
            ' reads characters 7 to 9, which are characters 25 to 27 of the whole string.
            w = util.drVAL(util.SUBS(Me.fsz화면칼럼, (i * 3) + 1, 3), True)
            Me.FpS.Columns(i).Width = IIf(w = 0, 50, w)
        Next
    End Sub

    ''' <summary>
    ''' 맥주소 is an 인식 value to reselect after loading; when no row matches it, the previous active
    ''' row index is used.
    ''' </summary>
    Private Sub 자료조회(Optional ByVal 맥주소 As Integer = 0)

        Dim f폰번호 As String '이것은 바뀌면 안된다
        Dim f전화번호 As String '이것은 바뀌면 안된다
        Dim f거래처 As String
        Me.Cursor = Cursors.WaitCursor
        Dim lo As OleDbConnection = New OleDbConnection(config.ConnStr)

        ' Captured before RowCount is reset, because the reload clears the selection.
        Dim 기존db위치 As Integer = Me.FpS.ActiveRowIndex
        Dim 찾은위치 As Integer = -1
        Dim i인식Run As Int32 = 0
        Dim i삭제Run As Int32 = 0
        Dim 전체, 전화번호없음, 폰번호없음 As Integer
        Dim i전체, i전체2, i전체3, i사업자있음 As Integer
        Dim l인식 As Integer

        Dim sql As String

        Dim ds As DataTable

        If Me.vip상호명 <> "" Then
            '선택
            sql = "select * from dropdown where RealPart ='" & util.STRT(Me.vip상호명, "", "") & "'"

            ' The ItemCount filter is added only when the trimmed vip맥주소 is exactly 12 characters;
            ' otherwise only RealPart restricts the rows. In this branch the counters stay 0, so
            ' lb안내 is left unchanged.
            If Me.vip맥주소.Trim.Length = 12 Then
                sql = sql & " and (ItemCount = '" & Replace(Me.vip맥주소, "'", "''") & "' or ItemCount = '" & Replace(Me.vip맥주소, "'", "''") & "')"
            End If

        Else

            ' These three counts over the current 수집버전 are used only as numerators and
            ' denominators for the percentages in lb안내.
            sql = "select  Count(*) from firmlwer where 수집버전 = '" & config.x수집버전 & "' "
            ds = UtilWebService.QryHome(sql, True)
            전체 = ds.Rows(0).Item(0)

            sql = "select  Count(*) from firmlwer where 폰번호 ='' and 수집버전 = '" & config.x수집버전 & "' "
            ds = UtilWebService.QryHome(sql, True)
            폰번호없음 = ds.Rows(0).Item(0)

            sql = "select  Count(*) from firmlwer where 전화번호 ='' and 수집버전 = '" & config.x수집버전 & "' "
            ds = UtilWebService.QryHome(sql, True)
            전화번호없음 = ds.Rows(0).Item(0)

            If Me.ck인식오류only.Checked Then
                ' Error-only mode keeps rows of the version that have an empty 사업자, 거래처오류 '22', or
                ' a missing phone or mobile number.
                sql = "Select * From firmlwer where ((사업자 ='' and 수집버전 = '" & config.x수집버전 & "') or ([거래처오류]='22' and 수집버전 = '" & config.x수집버전 & "') or ((폰번호 ='' or 전화번호='') and 수집버전 = '" & config.x수집버전 & "')) "
            Else
                sql = "Select * From firmlwer where   수집버전 = '" & config.x수집버전 & "'  "
            End If

            sql = sql & "  and 거래처 >''  "

        End If

        ' A name typed in tb거래처 replaces whichever query was built above with a prefix LIKE search
        ' that has no version filter.
        If Me.tb거래처.Text <> "" Then sql = "Select * From firmlwer where 거래처 like '" & util.STRT(Me.tb거래처.Text, "", "") & "%'"
        ds = UtilWebService.QryHome(sql, True)

        ' Rows are read through DefaultView, so they enter the sheet in 전화번호 order.
        ds.DefaultView.Sort = "전화번호 "

        Me.FpS.RowCount = 0
        Me.FpS.RowCount = ds.Rows.Count

        Dim dr As DataRowView

        Dim i As Integer
        For i = 0 To ds.Rows.Count - 1
            dr = ds.DefaultView.Item(i)
            Me.FpS.Cells(i, Me.fo.pos("거래처", True, True)).Text = util.NullToStr(dr("거래처"))

            ' The hidden 전체 column copies 거래처오류 in white on red; it becomes the first sort key
            ' below.
            Me.FpS.Cells(i, Me.fo.pos("전체", True, True)).ForeColor = Color.White
            Me.FpS.Cells(i, Me.fo.pos("전체", True, True)).BackColor = Color.Red
            Me.FpS.Cells(i, Me.fo.pos("전체", True, True)).Text = util.NullToStr(dr("거래처오류"))
            ' 사업자 turns red when SAUPCHK rejects it or when drAT returns 0 for the literal "ZZ" &
            ' "11" search; the row's 거래처 text is then turned white.
            If util.SAUPCHK(util.NullToStr(dr("사업자"))) = False Or util.drAT("ZZ" & "11", util.NullToStr(dr("사업자")), False) = 0 Then
                Me.FpS.Cells(i, Me.fo.pos("사업자", True, True)).BackColor = Color.Red
                Me.FpS.Cells(i, Me.fo.pos("거래처", True, True)).ForeColor = Color.White
            End If

            If util.drAT("ZZ" & "11", util.NullToStr(dr("전화번호")), False) = 0 Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).BackColor = Color.Red
                Me.FpS.Cells(i, Me.fo.pos("거래처", True, True)).ForeColor = Color.White
            End If

            Me.FpS.Cells(i, Me.fo.pos("폰번호", True, True)).Text = util.NullToStr(dr("폰번호"))
            Me.FpS.Cells(i, Me.fo.pos("업태", True, True)).Text = util.NullToStr(dr("업태"))
            Me.FpS.Cells(i, Me.fo.pos("적요확인", True, True)).Text = util.NullToStr(dr("적요확인"))
            Me.FpS.Cells(i, Me.fo.pos("순번", True, True)).Text = util.NullToStr(dr("순번"))
            Me.FpS.Cells(i, Me.fo.pos("주소칸", True, True)).Text = util.NullToStr(dr("주소칸"))
            Me.FpS.Cells(i, Me.fo.pos("우편번호", True, True)).Text = util.NullToStr(dr("우편번호"))
            Me.FpS.Cells(i, Me.fo.pos("사업자", True, True)).Text = util.NullToStr(dr("사업자"))
            Me.FpS.Cells(i, Me.fo.pos("법인", True, True)).Text = util.NullToStr(dr("법인"))
            Me.FpS.Cells(i, Me.fo.pos("대표자", True, True)).Text = util.NullToStr(dr("대표자"))
            Me.FpS.Cells(i, Me.fo.pos("거래처오류", True, True)).Text = util.NullToStr(dr("거래처오류"))
            Me.FpS.Cells(i, Me.fo.pos("수집버전", True, True)).Text = util.NullToStr(dr("수집버전"))
            f거래처 = util.NullToStr(dr("거래처"))
            Me.FpS.Cells(i, Me.fo.pos("거래처명변경", True, True)).Text = util.NullToStr(dr("거래처명변경"))
            f전화번호 = util.NullToStr(dr("전화번호"))
            f폰번호 = util.NullToStr(dr("폰번호"))

            Me.FpS.Cells(i, Me.fo.pos("거래처", True, True)).Text = f거래처
            Me.FpS.Cells(i, Me.fo.pos("폰번호", True, True)).Text = f폰번호
            Me.FpS.Cells(i, Me.fo.pos("종목", True, True)).Text = util.NullToStr(dr("종목"))
            Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = f전화번호

            Dim f주소칸 As String = util.NullToStr(dr("주소칸"))
            ' Address counters: i인식Run counts 시, i전체2 counts 구, i전체3 counts 동, and i전체 counts
            ' addresses containing all three. They feed the last four parts of lb안내.
            If util.drAT("시", f주소칸, False) > 0 Then i인식Run = i인식Run + 1
            If util.drAT("구", f주소칸, False) > 0 Then i전체2 = i전체2 + 1
            If util.drAT("동", f주소칸, False) > 0 Then i전체3 = i전체3 + 1
            If util.drAT("시", f주소칸, False) > 0 And util.drAT("구", f주소칸, False) > 0 And util.drAT("동", f주소칸, False) > 0 Then i전체 = i전체 + 1

            Me.FpS.Cells(i, Me.fo.pos("인식", True, True)).Text = dr("인식")  '인식방법

        Next

        ' Sorting by 전체 ascending groups equal 거래처오류 values. This must happen before the duplicate
        ' scan, which compares each row only with the rows after it.
        Dim sp As SortInfo() = New SortInfo(0) {}
        sp(0) = New SortInfo(Me.fo.pos("전체", True, True), True, System.Collections.Comparer.Default)
        Me.FpS.SortRows(0, Me.FpS.RowCount, sp)
        Dim j As Integer

        Dim ls사업자 As String, ls전화번호 As String, ls폰번호 As String, ls전화번호앞6자리 As String

        For i = 0 To Me.FpS.RowCount - 1
            ls사업자 = Me.FpS.Cells(i, Me.fo.pos("사업자", True, True)).Text
            ls전화번호 = Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text
            ls폰번호 = Me.FpS.Cells(i, Me.fo.pos("폰번호", True, True)).Text
            f전화번호 = Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text
            ls전화번호앞6자리 = util.drLEFT(ls전화번호, 6)
            ' The rewrite changes only the displayed 전화번호 cell; f전화번호 was read before it, so the
            ' duplicate comparison below uses the original text.
            If ls전화번호앞6자리 = "01022" Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = "010" & util.SUBS(ls전화번호, 7, 10000000)
            ElseIf ls전화번호앞6자리 = "01023" Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = "010" & util.SUBS(ls전화번호, 7, 10000000)
            ElseIf ls전화번호앞6자리 = "01024" Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = "010" & util.SUBS(ls전화번호, 7, 10000000)
            ElseIf ls전화번호앞6자리 = "01025" Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = "010" & util.SUBS(ls전화번호, 7, 10000000)
            ElseIf ls전화번호앞6자리 = "01026" Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = "010" & util.SUBS(ls전화번호, 7, 10000000)
            ElseIf ls전화번호앞6자리 = "01028" Then
                Me.FpS.Cells(i, Me.fo.pos("전화번호", True, True)).Text = "010" & util.SUBS(ls전화번호, 7, 10000000)
            End If

            ' Runs only in error-only mode, once per row that has a 사업자. The first later row with
            ' the same 전화번호 but a different 폰번호 turns this row's name blue, or red when the 사업자
            ' and the current 수집버전 also match; that red case is counted in i삭제Run.
            If ls사업자 <> "" And Me.ck인식오류only.Checked Then
                i사업자있음 = i사업자있음 + 1
                For j = i + 1 To Me.FpS.RowCount - 1
                    If ls폰번호 <> Me.FpS.Cells(j, Me.fo.pos("폰번호", True, True)).Text And f전화번호 = Me.FpS.Cells(j, Me.fo.pos("전화번호", True, True)).Text Then
                        Me.FpS.Cells(i, Me.fo.pos("거래처", True, True)).ForeColor = Color.Blue
                        If ls사업자 = Me.FpS.Cells(j, Me.fo.pos("사업자", True, True)).Text And config.x수집버전 = Me.FpS.Cells(j, Me.fo.pos("수집버전", True, True)).Text Then
                            Me.FpS.Cells(i, Me.fo.pos("거래처", True, True)).ForeColor = Color.Red

                            i삭제Run = i삭제Run + 1
                        End If
                        Exit For
                    End If
                Next
            End If

        Next


        ' Outside error-only mode the rows are re-sorted by 순번, descending, through
        ' Comparer.Default on the cell values.
        If Me.ck인식오류only.Checked = False Then
            sp(0) = New SortInfo(Me.fo.pos("순번", True, True), False, System.Collections.Comparer.Default)
            Me.FpS.SortRows(0, Me.FpS.RowCount, sp)
        End If

        ' Row order is now final, so the index found here is the one that gets selected.
        For i = 0 To Me.FpS.RowCount - 1
            l인식 = Me.FpS.Cells(i, Me.fo.pos("인식", True, True)).Text
            If 맥주소 = l인식 Then
                찾은위치 = i
                Exit For
            End If
        Next

        ' Choice of row: the row whose 인식 matched, else the old index if it is still in range,
        ' else row 0. For example, an old index of 15 with 10 new rows selects row 0.
        If Me.FpS.RowCount > 0 Then
            If 찾은위치 > -1 Then
                i = 찾은위치
            ElseIf Me.FpS.RowCount > 기존db위치 Then
                i = 기존db위치
            Else
                i = 0
            End If

            Me.FpS.SetActiveCell(i, 0)

            Me.FpS.AddSelection(i, 0, 1, 1)

            Me.Fp.ShowRow(0, i, VerticalPosition.Top)

        End If


        Me.Cursor = Cursors.Arrow

        ' Percentages are built only when 전체 > 0, which keeps the division defined; for example, 3
        ' of 200 gives 1.5.
        If 전체 > 0 Then
            Me.lb안내.Text = "전체 " & config.x수집버전 & " " & 전체 & " 건 중" & i삭제Run & "건을 확인 후 " & util.TRA(i삭제Run / 전체 * 100, "#.#", "", -1, -1).Trim
            Me.lb안내.Text = Me.lb안내.Text & " * " & 전화번호없음 & "건    " & util.TRA(전화번호없음 / 전체 * 100, "#.#", "", -1, -1).Trim
            Me.lb안내.Text = Me.lb안내.Text & " ## " & 폰번호없음 & "건    " & util.TRA(폰번호없음 / 전체 * 100, "#.#", "", -1, -1).Trim
            Me.lb안내.Text = Me.lb안내.Text & " ## " & i인식Run & "건   " & util.TRA(i인식Run / 전체 * 100, "#.#", "", -1, -1).Trim
            Me.lb안내.Text = Me.lb안내.Text & " ## " & i전체2 & "건        " & util.TRA(i전체2 / 전체 * 100, "#.#", "", -1, -1).Trim
            Me.lb안내.Text = Me.lb안내.Text & " ## " & i전체3 & "건          " & util.TRA(i전체3 / 전체 * 100, "#.#", "", -1, -1).Trim
            Me.lb안내.Text = Me.lb안내.Text & " ## " & i전체 & "건          " & util.TRA(i전체 / 전체 * 100, "#.#", "", -1, -1).Trim
        End If
    End Sub

    ''' <summary>
    ''' Counts the checked rows, asks for confirmation, then deletes them all with one DELETE ... IN
    ''' built from their 인식 values.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim i As Int32
        Dim 삭제건 As Int32
        Dim sql_삭제조건 As String
        Dim sql As String
        Dim ErrStr As String : Dim b결과 As Boolean

        Dim i인식 As Integer

        Dim 기존db위치 As Integer = Me.FpS.ActiveRowIndex

        If Me.FpS.RowCount = 0 Then Exit Sub

        For i = 0 To Me.FpS.RowCount - 1
            If Me.FpS.Cells(i, 0).Value = True Then
                삭제건 = 삭제건 + 1
            End If
        Next

        If 삭제건 = 0 Then MsgBox("삭제할 항목을 지정해 주십시오.") : Exit Sub

        If MsgBox("삭제하겠습니까", MsgBoxStyle.YesNo, 삭제건 & "건삭제확인") = MsgBoxResult.No Then Exit Sub

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        sql_삭제조건 = ""
        For i = 0 To Me.FpS.RowCount - 1
            If Me.FpS.Cells(i, 0).Value = True Then
                i인식 = Me.FpS.Cells(i, Me.fo.pos("인식", True, True)).Text
                sql_삭제조건 = sql_삭제조건 & i인식 & ","
            End If
        Next

        ' Drops the trailing comma; for example, rows with 인식 12 and 40 give "12,40," and then
        ' "12,40". The count check above keeps this string non-empty.
        sql_삭제조건 = util.drLEFT(sql_삭제조건, sql_삭제조건.Length - 1)

        sql = "delete from firmlwer where 인식 in (" & sql_삭제조건 & ")"

        ErrStr = ""
        b결과 = UtilWebService.NoneQryHome(sql, ErrStr)

        ' Only ErrStr decides failure here; on error the message is shown and the sheet is not
        ' refreshed.
        If ErrStr <> "" Then
            MsgBox(ErrStr)
            Exit Sub
        End If

        ' The refresh reselects by the active row's 인식; if that row was deleted, the old index is
        ' used instead.
        Me.bt새로고침_Click(sender, e)

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If Me.FpS.RowCount > 0 Then
            Dim i기존db위치 As Integer = Me.FpS.ActiveRowIndex
            ' The active row's 순번 is read as text and stored in the Integer field before the form
            ' closes.
            vipAutokey = Me.FpS.Cells(i기존db위치, Me.fo.pos("순번", True, True)).Text
        End If
        Me.Close()
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        Dim 기존db위치 As Integer = Me.FpS.ActiveRowIndex
        Dim il As Integer

        ' An empty sheet has no active row to read 인식 from, so 0 is passed instead.
        If Me.FpS.RowCount = 0 Then
            Call 자료조회(0)
            Exit Sub
        End If

        il = Me.FpS.Cells(기존db위치, Me.fo.pos("인식", True, True)).Text
        Call 자료조회(il)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck수집버전only.CheckedChanged
        ' Same guard as in the other checkbox handler: no refresh until Form_Load has completed
        ' the first query.
        If fb_first = False Then Exit Sub
        bt새로고침_Click(sender, e)
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck인식오류only.CheckedChanged
        If fb_first = False Then Exit Sub
        bt새로고침_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clears 거래처오류 on the active row. The row is loaded by 순번 through config.HostConnStr, and the
    ''' OleDbCommandBuilder generates the UPDATE for the modified DataTable.
    ''' </summary>
    Private Sub bt수집정보초기화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수집정보초기화.Click
        Dim 기존db위치 As Integer = Me.FpS.ActiveRowIndex
        Dim ility As Integer
        Dim fa As OleDb.OleDbDataAdapter
        Dim cb0 As OleDb.OleDbCommandBuilder

        Dim dta0 As DataTable

        If Me.FpS.RowCount = 0 Then Exit Sub

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ility = Me.FpS.Cells(기존db위치, Me.fo.pos("순번", True, True)).Text

        Dim lo거래처 As OleDbConnection = New OleDbConnection(config.HostConnStr)

        Dim sql0 As String = ""
        sql0 = "Select * From Firmlwer where 순번 =" & ility
        fa = New OleDbDataAdapter(sql0, lo거래처)
        cb0 = New OleDbCommandBuilder(fa)
        dta0 = New DataTable
        fa.Fill(dta0)
        ' If no row has that 순번, nothing is written, but the sheet is still refreshed.
        If dta0.Rows.Count > 0 Then
            dta0.DefaultView.Item(0).Item("거래처오류") = ""

            fa.Update(dta0)
        End If

        Call bt새로고침_Click(sender, e)

    End Sub

    Private Sub bt상호명삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상호명삭제.Click
        Me.tb거래처.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the clicked row's 거래처 into tb거래처, so the next refresh filters by that prefix until
    ''' bt상호명삭제 clears it.
    ''' </summary>
    Private Sub FpS_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim i기존db위치 As Integer = Me.FpS.ActiveRowIndex
        Me.tb거래처.Text = Me.FpS.Cells(i기존db위치, Me.fo.pos("거래처", True, True)).Text
    End Sub
#End Region


End Class
