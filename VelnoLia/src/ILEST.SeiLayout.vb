Option Strict Off
Option Explicit On

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    '==========================================================================================
    Private Sub F세이()
        ' frmPRINT is never shown here. Its fpS sheet receives the named values passed to F행추가
        ' throughout the method, and its spread is saved to XML at the end.
        Dim frmPRINT As New frmPRINT
        Dim fpE As FarPoint.Win.Spread.SheetView

        Dim i As Integer, grdNo As Integer, WorkDBCon As OleDb.OleDbConnection
        Dim ea() As FarPoint.Win.Spread.SortInfo
        Dim SangCustName As String, tR As Integer, 열수 As Integer

        Dim row As Integer, fct As Integer, spT As String
        Dim tR1, tR2 As Integer, 순번값 As Integer, 품목번호 As Integer, 대분류번호 As Integer
        Dim c0, c1, c2, c3, c4, c5, c6, c7, c8, 세척값 As String
        Dim Ea1, Ea3, Ea4, Ea5, 당량값 As Decimal
        Dim TOTAL_SUYANG As Decimal, TOTAL_gum As Decimal, TOTAL_gum2 As Decimal
        Dim 순번카운터 As Integer = 0
        Dim 자유규격1, 자유규격2 As String

        ' Clears fpS to two text columns and no rows so that the F행추가 values from this run start on
        ' an empty sheet.
        With frmPRINT.fpS
            .ColumnCount = 2
            .RowCount = 0
            .DefaultStyle.CellType = TxtCell
        End With

        ' ar is a two-dimensional table. The code below reads column 1 for the header text, column
        ' 2 for the field key, column 4 for the alignment marker and column 5 for the value kept
        ' in spFIELD slot 2.
        Dim ar As System.Array : ar = F016_청구서견적서(27, False)

        Dim Nm As String : Nm = "청구서견적서"
        ' cfgID is a layout string whose first two characters hold the column count.
        Dim cfgID As String : cfgID = cfgRead(Nm, "", "")
        ' Work type 38 always uses the 영문청구서 layout, whatever is stored under 청구서견적서.
        If cfgFWORK = 38 Then cfgID = "영문청구서"
        ' When the count reads as 0 (empty or non-numeric), the default layout ar(0, 0) is used
        ' and written back with cfg, so the next run finds a stored value.
        If Microsoft.VisualBasic.Val(SUBS(cfgID, 1, 2)) = 0 Then
            cfgID = ar(0, 0)
            cfg(Nm, cfgID)
        End If

        ' Empty tb제목 means the form caption is used. Otherwise the box text is used with "제목="
        ' removed. Cell (0, 0) applies the same rule below.
        Dim 제목 As String = ""
        If tb제목.Text.Trim = "" Then
            제목 = Text
        Else
            제목 = STRT(tb제목.Text, "제목=", "")
        End If
        Dim cnt As Integer

        frm인쇄.MeText양식여백 = 제목
        ' The caption joins the title, the customer name, mDate without dashes, and mJunNo passed
        ' through STRZERO with width 3.
        frm인쇄.Text = 제목 & " by " & Me.mCustName & " (" & STRT(Me.mDate, "-", "") & " - " & STRZERO(Me.mJunNo, 3)
        frm인쇄.Title = frm인쇄.Text

        F행추가(frmPRINT.fpS, "양식여백", frm인쇄.MeText양식여백)
        F행추가(frmPRINT.fpS, "그리드명", frm인쇄.Text)
        F행추가(frmPRINT.fpS, "제목", frm인쇄.Title)

        열수 = CInt(Microsoft.VisualBasic.Val(SUBS(cfgID, 1, 2)))
        ' CHK_FORM checks the column count against ar's upper bound. On failure the method returns
        ' before any connection is opened or any sheet is changed.
        If CHK_FORM(열수, ar.GetUpperBound(0), cfgID, "") = False Then Me.Cursor = System.Windows.Forms.Cursors.Arrow : Exit Sub

        ' Each column gets five slots: 0 header text, 1 alignment marker (empty means left), 2 ar
        ' column 5, 3 the key that chooses the cell content in the item loop, and 4 the ar row
        ' index minus one.
        frm인쇄.spFIELD = New String(열수 - 1, 4) {}

        myFps.ColumnCount = 열수

        For tR = 1 To 열수
            ' Column numbers sit in 4-character steps after the count. For tR = 1 the two
            ' characters at 3 give the ar row; for tR = 3 they are read at position 11.
            cnt = 4 * tR - 1
            fct = CInt(Microsoft.VisualBasic.Val(SUBS(cfgID, cnt, 2)))
            frm인쇄.spFIELD(tR - 1, 0) = ar(fct, 1)

            myFps.ColumnHeader.Cells(0, tR - 1).Text = ar(fct, 1)
            myFps.ColumnHeader.Cells(0, tR - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            ' The first column's marker is forced empty, so item cells in that column are always
            ' left-aligned.
            If tR = 1 Then
                frm인쇄.spFIELD(tR - 1, 1) = ""
            Else
                frm인쇄.spFIELD(tR - 1, 1) = ar(fct, 4)
            End If

            frm인쇄.spFIELD(tR - 1, 2) = ar(fct, 5)
            frm인쇄.spFIELD(tR - 1, 3) = ar(fct, 2)
            frm인쇄.spFIELD(tR - 1, 4) = fct - 1
        Next

        ' Loads renamed headers into spFIELD항목변경. A non-empty entry replaces the ar header text
        ' here and again in title row 8.
        frm인쇄.F항목변경값불러오기(Nm, 0)

        For tR = 0 To myFps.ColumnCount - 1
            myFps.ColumnHeader.Cells(0, tR).Text = frm인쇄.spFIELD(tR, 0)

            If frm인쇄.spFIELD항목변경.Length > 0 AndAlso frm인쇄.spFIELD항목변경(tR) <> "" Then
                myFps.ColumnHeader.Cells(0, tR).Text = frm인쇄.spFIELD항목변경(tR)
            End If

            myFps.ColumnHeader.Cells(0, tR).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Next

        ' The header rows merge columns 0–3 and then column 4 onward. With fewer than 5 columns
        ' the right block would have a span of zero or less, so the layout is refused.
        If myFps.ColumnCount < 5 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("양식이 자연스럽게 출력되려면 빈칸이 될수있으므로" & vbLf & vbLf & _
                   "옵션 설정에서 열순서를 확인바랍니다!!!", vbCritical)
            Exit Sub
        End If

        If tb제목.Text.Trim = "" Then
            Me.myFps.Cells(0, 0).Text = Me.Text
        Else
            Me.myFps.Cells(0, 0).Text = STRT(tb제목.Text, "제목=", "")
        End If

        F행추가(frmPRINT.fpS, "제목명", myFps.Cells(0, 0).Text)

        ' Row 0 spans the full width. In rows 2–7 a left block covers columns 0–3 and a right
        ' block covers the rest. With 9 columns the right block spans 5.
        myFps.Cells(0, 0).ColumnSpan = myFps.ColumnCount '폭
        For i = 2 To 7
            myFps.Cells(i, 0).ColumnSpan = 4
            myFps.Cells(i, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            myFps.Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            myFps.Cells(i, 4).ColumnSpan = myFps.ColumnCount - 4
            myFps.Cells(i, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            myFps.Cells(i, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Next

        ' The contact text from F비고문구읽기 is sent as 담당자. The same key is sent again after the
        ' connection opens, this time with the F비고문구 result.
        myFps.Cells(2, 0).Text = F비고문구읽기()
        F행추가(frmPRINT.fpS, "담당자", myFps.Cells(2, 0).Text)

        myFps.Cells(2, 4).Font = myFps.Cells(2, 0).Font

        ' The combo index plus one picks the date style for row 2, column 4. 1 gives the full date
        ' with weekday and voucher number, 2 year and month with a blank day, 3 year only, 4 blank
        ' slots, 5 nothing, and 6 date with weekday. Styles 4–6 also turn off is인쇄일시표시. No
        ' selection gives 0, so the cell keeps its text.
        Select Case cb일자표시.SelectedIndex + 1
            Case 1
                myFps.Cells(2, 4).Text = YEAR4(mDate) & " (" & YOIL(CTOD(mDate), False) & ") / " & STRT(mDate, "-", "") & " - " & STRZERO(mJunNo, 3)
            Case 2
                ' Characters 1–4 and 6–7 of YEAR4(mDate) fill the year and month slots.
                myFps.Cells(2, 4).Text = SUBS(YEAR4(mDate), 1, 4) & "년 " & SUBS(YEAR4(mDate), 6, 2) & "월    일"
            Case 3
                myFps.Cells(2, 4).Text = SUBS(YEAR4(mDate), 1, 4) & "년    월    일"
            Case 4
                myFps.Cells(2, 4).Text = "    년    월    일"
                frm인쇄.is인쇄일시표시 = False
            Case 5
                myFps.Cells(2, 4).Text = ""
                frm인쇄.is인쇄일시표시 = False
            Case 6
                myFps.Cells(2, 4).Text = YEAR4(mDate) & " (" & YOIL(CTOD(mDate), False) & ")"
                frm인쇄.is인쇄일시표시 = False
        End Select

        F행추가(frmPRINT.fpS, "일자", myFps.Cells(2, 4).Text)

        ' A top border spans the whole of row 3, above the recipient line.
        myFps.Cells(3, 0, 3, myFps.ColumnCount - 1).Border =
            New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)

        myFps.Cells(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' Row 3 carries the customer name followed by 귀중.
        myFps.Cells(3, 0).Text = Me.mCustName & " 귀중"
        F행추가(frmPRINT.fpS, "거래처", myFps.Cells(3, 0).Text)

        ' With a title present, the text before "주문" becomes the orderer name. If drAT returns 4
        ' for "ABC주문서", SUBS keeps "ABC". Without a match, drLEFT drops one character from the
        ' trimmed length.
        If tb제목.Text.Trim <> "" Then
            Dim arT As Integer
            arT = drAT("주문", tb제목.Text, False)
            If arT > 0 Then
                SangCustName = SUBS(tb제목.Text, 1, arT - 1)
            Else
                SangCustName = drLEFT(tb제목.Text, tb제목.Text.Trim.Length - 1)
            End If

            myFps.Cells(7, 0).Text = "아래와 같이 " & SangCustName & "주문드립니다. 확인후 보내주시기 바랍니다."

        Else
            ' With no title, InWork takes the place of the orderer name.
            myFps.Cells(7, 0).Text = "아래와 같이 " & InWork & "주문드립니다. 확인후 보내주시기 바랍니다."
        End If
        F행추가(frmPRINT.fpS, "비고", myFps.Cells(7, 0).Text)

        ' Fonts are applied only after every header text has been set.
        F견적서청구서폰트(myFps, 0, False)

        myFps.Cells(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' A 2-point bottom line under row 7 separates the header block from the column titles in
        ' row 8.
        myFps.Cells(7, 0, 7, myFps.ColumnCount - 1).Border =
            New FarPoint.Win.LineBorder(Color.Black, 2, False, False, False, True)

        ' Column titles are written as ordinary cells in row 8 (is엑셀헤더표시 is False), and every
        ' column is switched to a text cell.
        For tR = 0 To myFps.ColumnCount - 1
            myFps.Columns.Get(tR).CellType = TxtCell
            myFps.Cells(8, tR).Text = frm인쇄.spFIELD(tR, 0)

            If frm인쇄.spFIELD항목변경.Length > 0 AndAlso frm인쇄.spFIELD항목변경(tR) <> "" Then
                myFps.Cells(8, tR).Text = frm인쇄.spFIELD항목변경(tR)
            End If

            ' The value sent to frmPRINT is read straight from spFIELD항목변경, even when the shown
            ' title comes from spFIELD.
            F행추가(frmPRINT.fpS, "컬럼" & tR, frm인쇄.spFIELD항목변경(tR))
            myFps.Cells(8, tR).BackColor = Color.WhiteSmoke
            myFps.Cells(8, tR).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Next

        frm인쇄.is견적서 = True
        frm인쇄.is그리드 = False
        ' InWorkKind 13 also marks the sheet as 발주서. Other kinds leave is발주서 as it was.
        If InWorkKind = 13 Then
            frm인쇄.is발주서 = True
        End If

        frm인쇄.is엑셀헤더표시 = False
        frm인쇄.arr자동줄연동 = New Integer(1) {9, -1}
        frm인쇄.is공급자인쇄 = True

        ' frm인쇄's current sheet is dropped and the sheet built from myFps is added. From here on,
        ' frm인쇄.fp.Sheets(0) refers to that added sheet.
        frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)

        frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(myFps))

        ' Default width, row, font and stamp settings handed to frm인쇄 as name=value strings.
        frm인쇄.c환경폭디폴트 = "P제품LEFT2=2.8,P제품CENTER2=2.8,P제품RIGHT2=3.4,P제품LEFT=4.2,P제품CENTER=14,P제품RIGHT=7.4"
        frm인쇄.c환경줄디폴트 = "TU001=5.3,TU002=6.7,TU003=7.2,TU004=8,TU005=8.7,TU006=9.5,TU007=10.3,TU008=11.1,TU009=11.9,TU010=12.7,TU011=6.7,TU012=7.5,TU013=8.3,TU014=9.1,TU015=9.9,TU016=10.7,TU017=11.5,TU018=12.3,TU019=13.1,TU020=6.4,TU021=6.866661,TU022=7.733322,TU023=8.599983,TU024=9.466644,TU025=10.333305,TU026=11.199966,TU027=12.066627,TU028=12.933288,TU029=13.799949,TU030=6.6,TU031=7.4,TU032=8.2,TU033=9,TU034=9.8,TU035=10.6,TU036=11.4,TU037=12.2,TU038=13,TU039=13.8,TU040=6.933333,TU041=7.766665,TU042=8.599997,TU043=9.433329,TU044=10.266661,TU045=11.099993,TU046=11.933325,TU047=12.766657,TU048=13.599989,TU049=7.2,TU050=8,TU051=8.8,TU052=9.6,TU053=10.4,TU054=11.2,TU055=12,TU056=12.8,TU057=13.6,TU058=7.466667,TU059=8.299999,TU060=9.133331,TU061=9.966663,TU062=10.799995,TU063=11.633327,TU064=12.466659,TU065=13.299991,TU066=14.133323,TU067=7.5,TU068=8.3,TU069=9.1,TU070=9.9,TU071=10.7,TU072=11.5,TU073=12.3,TU074=13.1,TU075=13.9,TU076=7.733333,TU077=8.566665,TU078=9.399997,TU079=10.233329,TU080=11.066661,TU081=11.899993,TU082=12.733325,TU083=13.566657,TU084=14.399989,TU085=9,TU086=9.8,TU087=10.6,TU088=11.4,TU089=12.2,TU090=13,TU091=13.8,TU092=14.6,TU093=9.066667,TU094=9.899999,TU095=10.733331,TU096=11.566663,TU097=12.399995,TU098=13.233327,TU099=14.066659,TU100=14.899991,TU101=10.5,TU102=11.3,TU103=12.1"
        frm인쇄.c환경폰트디폴트 = "FU001=9,FU002=10.5,FU003=12,FU004=9,FU005=9,FU006=9,FU007=9,FU008=9,FU009=9,FU010=9,FU011=9.5,FU012=9.5,FU013=9.5,FU014=9.5,FU015=9.5,FU016=9.5,FU017=9.5,FU018=9.5,FU019=9.5,FU020=10,FU021=10,FU022=10,FU023=10,FU024=10,FU025=10,FU026=10,FU027=10,FU028=10,FU029=10.5,FU030=10.5,FU031=10.5,FU032=10.5,FU033=10.5,FU034=10.5,FU035=10.5,FU036=10.5,FU037=10.5,FU038=11,FU039=11,FU040=11,FU041=11,FU042=11,FU043=11,FU044=11,FU045=11,FU046=11,FU047=11.5,FU048=11.5,FU049=11.5,FU050=11.5,FU051=11.5,FU052=11.5,FU053=11.5,FU054=11.5,FU055=11.5,FU056=12,FU057=12,FU058=12,FU059=12,FU060=12,FU061=12,FU062=12,FU063=12,FU064=12,FU065=12.5,FU066=12.5,FU067=12.5,FU068=12.5,FU069=12.5,FU070=12.5,FU071=12.5,FU072=12.5,FU073=12.5,FU074=13,FU075=13,FU076=13,FU077=13,FU078=13,FU079=13,FU080=13,FU081=13,FU082=13,FU083=13.5,FU084=13.5,FU085=13.5,FU086=13.5,FU087=13.5,FU088=13.5,FU089=13.5,FU090=13.5,FU091=13.5,FU092=14.5,FU093=14.5,FU094=14.5,FU095=14.5,FU096=14.5,FU097=14.5,FU098=14.5,FU099=14.5,FU100=14.5,FU101=15.5,FU102=15.5,FU103=15.5,FU104=9,FU105=10.5,FU106=12"
        frm인쇄.c도장디폴트 = "IMG:%ADD%|20|1|1"

        ' The fax number from the customer record is kept on frm인쇄 and also sent to frmPRINT along
        ' with the phone number.
        frm인쇄.c팩스번호 = GuraeRead("FAX", mCust, False, False)

        F행추가(frmPRINT.fpS, "팩스", frm인쇄.c팩스번호)
        F행추가(frmPRINT.fpS, "전화", GuraeRead("전화", mCust, False, False))

        ' The connection opens only after every early exit. The item lookups in the loop use it,
        ' and it is closed right after the loop.
        WorkDBCon = New OleDb.OleDbConnection(config.ConnStr)
        WorkDBCon.Open()
        Try

        Dim 송장담당자 As String : 송장담당자 = F비고문구(WorkDBCon)

        F행추가(frmPRINT.fpS, "담당자", 송장담당자)

        ' A detached spread receives a copy of Fps전표. Any sort is applied to that copy's sheet,
        ' not to the voucher grid itself.
        Dim fpE1 As New FarPoint.Win.Spread.FpSpread()
        Dim fpESheet As New FarPoint.Win.Spread.SheetView

        fpE1.Sheets.Add(fpESheet)

        Dim fpUtil1 As New fp유틸(fpE1)
        ' The field definitions of f전표 are cloned, so fp정의 sets up the copy with the voucher's
        ' columns.
        fpUtil1.spFIELD = CType(f전표.spFIELD.Clone(), String(,))
        fpUtil1.spEXTEND = CType(f전표.spEXTEND.Clone(), String(,))
        fpUtil1.fp정의(False, True)

        fpUTIL.fp내용복사(Fps전표, fpESheet)

        ' The name-order print sorts by product, then by spec, both ascending. It runs only when
        ' pos finds both columns (not -1).
        If ck품목가나다순인쇄.Checked Then
            If f전표.pos("제품", False, True) > -1 AndAlso f전표.pos("규격", False, True) > -1 Then
                ReDim ea(1)
                ea(0) = New FarPoint.Win.Spread.SortInfo(f전표.pos("제품", False, True), True, System.Collections.Comparer.Default)
                ea(1) = New FarPoint.Win.Spread.SortInfo(f전표.pos("규격", False, True), True, System.Collections.Comparer.Default)

                fpE1.Sheets(0).SortRows(0, fpE1.Sheets(0).RowCount, ea)
            End If
        End If

        i = 0

        ' The loop takes its count from Fps전표 but reads the copied sheet, so both must hold the
        ' same number of rows.
        For grdNo = 0 To Fps전표.RowCount - 1

            fpE = fpESheet
            ' tR is reused here as the row kind. It decides below whether the row adds to the
            ' totals.
            tR = fpE.Cells(grdNo, f전표.pos("필미기번호", True, True)).Value
            tR1 = fpE.Cells(grdNo, f전표.pos("수량순번", True, True)).Value
            tR2 = fpE.Cells(grdNo, f전표.pos("금액순번", True, True)).Value
            순번값 = fpE.Cells(grdNo, f전표.pos("순번", True, True)).Value
            품목번호 = fpE.Cells(grdNo, f전표.pos("분류", True, True)).Value
            대분류번호 = fpE.Cells(grdNo, f전표.pos("품명금번", True, True)).Value

            c0 = fpE.Cells(grdNo, f전표.pos("규격코드", True, True)).Text
            c1 = fpE.Cells(grdNo, f전표.pos("제품코드", True, True)).Text
            c2 = fpE.Cells(grdNo, f전표.pos("적요", True, True)).Text
            c3 = fpE.Cells(grdNo, f전표.pos("적요2", True, True)).Text
            c4 = fpE.Cells(grdNo, f전표.pos("입력수량", True, True)).Text   '입력수량
            c5 = fpE.Cells(grdNo, f전표.pos("발주수량", True, True)).Text
            c6 = fpE.Cells(grdNo, f전표.pos("금번금액", True, True)).Text '금번금액
            c7 = fpE.Cells(grdNo, f전표.pos("금번세척", True, True)).Text '금번세척
            c8 = fpE.Cells(grdNo, f전표.pos("누계세척", True, True)).Text '누계세척
            세척값 = fpE.Cells(grdNo, f전표.pos("세척", True, True)).Text
            ' drVAL turns the text values into numbers: Ea1 quantity, Ea3 amount, and Ea4 and Ea5
            ' the two 세척 values.
            Ea1 = CDec(drVAL(c4, True))
            Ea3 = CDec(drVAL(c6, True))
            Ea4 = CDec(drVAL(c7, True))
            Ea5 = CDec(drVAL(c8, True))

            '금액삽입
            If 품목번호 > 0 AndAlso F특수업종(17) Then
                vxb = F철강통합_변환(WorkDBCon, 품목번호, "수량", Ea1, Ea3, Ea4, 세척값)
                vxc = F철강통합_변환(WorkDBCon, 품목번호, "금액", Ea1, Ea3, Ea4, 세척값)
                vxd = F철강통합_변환(WorkDBCon, 품목번호, "기길이", Ea1, Ea3, Ea4, 세척값)
                vxe = F철강통합_변환(WorkDBCon, 품목번호, "폭", Ea1, Ea3, Ea4, 세척값)
                vxf = F철강통합_변환(WorkDBCon, 품목번호, "No韓1", Ea1, Ea3, Ea4, 세척값)
                vxg = F철강통합_변환(WorkDBCon, 품목번호, "No韓2", Ea1, Ea3, Ea4, 세척값)
            Else
                vxb = ""
                vxc = ""
                vxd = ""
                vxe = ""
                vxf = ""
                vxg = ""
            End If
            ' Kinds 5, 6, 11 and 12 are left out of the totals. Every other row is added,
            ' including rows with item number 0 that are never printed. For Ea4 values 3000 and
            ' 500 on two counted rows, TOTAL_gum becomes 3500.
            Select Case tR
                Case 5, 6, 11, 12

                Case Else
                    TOTAL_SUYANG = TOTAL_SUYANG + Ea1
                    TOTAL_gum = TOTAL_gum + Ea4
                    TOTAL_gum2 = TOTAL_gum2 + Ea5
            End Select

            ' Only rows with an item number become print rows. i counts them for the F행추가 keys and
            ' for 전체행수.
            If 품목번호 > 0 Then
                i = i + 1
                With frm인쇄.fp.Sheets(0)
                    .RowCount = .RowCount + 1
                    row = frm인쇄.fp.Sheets(0).RowCount - 1
                    ' For each layout column, alignment comes from marker slot 1 and content from
                    ' key slot 3.
                    For fct = 0 To frm인쇄.spFIELD.GetUpperBound(0)
                        If frm인쇄.spFIELD(fct, 1) = "" Then
                            frm인쇄.fp.Sheets(0).Cells(row, fct).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        Else
                            frm인쇄.fp.Sheets(0).Cells(row, fct).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        End If
                        spT = frm인쇄.spFIELD(fct, 3)
                        Select Case spT
                            Case "순번"
                                ' The 순번 and 일자 keys both print values taken from mDate, not from
                                ' the voucher row.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = YEAR4(mDate)
                            Case "일자"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = STRT(mDate, "년", "")
                            Case "순번2"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = 품목번호
                            Case "대분류명"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = F대분류명(WorkDBCon, 대분류번호, 0)
                            Case "분류"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c0
                            Case "제품", "제품명"
                                ' Work type 38 prints the product text from character 10 onward,
                                ' dropping the first nine characters.
                                If cfgFWORK = 38 Then
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = SUBS(c1, 10, 10000000)
                                Else
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c1
                                End If
                            Case "품명"
                            Case "규격", "규격명"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c2
                            Case "규격A", "규격A명"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c5
                            Case "단위"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c2
                            Case "입력수량", "포장수량"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c4
                            ' Every price column stays blank unless ck단가금액 is checked.
                            Case "단가"
                                If ck단가금액.Checked Then
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c6
                                End If
                            Case "단가금액"
                                If 품목번호 > 0 Then
                                    If ck단가금액.Checked Then
                                        If Ea3 <> 0 Then
                                            ' When the item's 부가세포함 value is 0, the amount is
                                            ' divided by 1.1: 11000 prints as 10000 in xxPICPR
                                            ' format. Otherwise Ea3 prints as it is. A zero amount
                                            ' leaves the cell empty.
                                            If ItemReadFast(WorkDBCon, "부가세포함", 품목번호, False, False) = 0 Then
                                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = util.TRA(CDbl(Ea3) / 1.1, config.xxPICPR)
                                            Else
                                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = util.TRA(Ea3, config.xxPICPR)
                                            End If
                                        End If
                                    End If
                                End If
                            Case "수량단가"
                                If ck단가금액.Checked Then
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c7
                                End If
                            Case "금액수량"
                                If ck단가금액.Checked Then
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c8
                                End If
                            Case "총금액"
                                If ck단가금액.Checked Then
                                    ' Prints the sum of the two 세척 values: 3000 and 500 give 3500
                                    ' in xxPICGUM format.
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRG(Ea4 + Ea5, config.xxPICGUM).Trim
                                End If
                            Case "브랜드"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = ItemReadFast(WorkDBCon, "브랜드", 품목번호, False, False)
                            Case "기질"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = ItemReadFast(WorkDBCon, "기질", 품목번호, False, False)
                            Case "품종"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = ItemReadFast(WorkDBCon, "품종", 품목번호, False, False)
                            Case "유형"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = ItemReadFast(WorkDBCon, "유형", 품목번호, False, False)
                            Case "순번3"
                                순번카운터 += 1
                                ' The counter grows only on printed rows that have a 순번3 column,
                                ' so the numbering is 1, 2, 3… across the printed items, sent
                                ' through drSTR with width 4.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = drSTR(순번카운터, 4)
                            Case "비고1"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = c3
                            Case "출고번호"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = ""
                            Case "합계박스"
                                ' The box and weight columns read item fields by name and format
                                ' them with xxPICPR.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "합계박스", 품목번호, False, False), config.xxPICPR)
                            Case "입력박스"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "입력박스", 품목번호, False, False), config.xxPICPR)
                            Case "포장박스"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "포장박스", 품목번호, False, False), config.xxPICPR)
                            Case "무게"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "무게", 품목번호, False, False), config.xxPICPR)
                            Case "자유규격1", "자유규격2"
                                자유규격1 = c1
                                자유규격2 = c2
                                If spT = "자유규격1" Then
                                    ' F자유규격 splits product and spec text into two parts. 자유규격1
                                    ' takes element 0 and 자유규격2 takes element 1.
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = F자유규격(자유규격1, 자유규격2)(0)
                                Else
                                    frm인쇄.fp.Sheets(0).Cells(row, fct).Text = F자유규격(자유규격1, 자유규격2)(1)
                                End If
                            Case "재고단위", "GRAMSU", "당량"
                                당량값 = ItemReadFast(WorkDBCon, "GRAMSU", 품목번호, False, False)
                                Select Case spT
                                    Case "총수량숫자"
                                        frm인쇄.fp.Sheets(0).Cells(row, fct).Text =
                                            Ea2Box(당량값, Ea1, True, 0, 0, False)

                                    Case "총수량숫자박스"
                                        frm인쇄.fp.Sheets(0).Cells(row, fct).Text =
                                            Ea2Box(당량값, Ea1, True, 0, 0, True)

                                    Case "EAA"
                                        frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(당량값, config.xxPICEA)
                                End Select
                            Case "입수"
                                ' 입수 and 입수A read the 포장박스 and 입력박스 fields, the same fields as the
                                ' box columns above.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "포장박스", 품목번호, False, False), config.xxPICPR)
                            Case "입수A"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "입력박스", 품목번호, False, False), config.xxPICPR)
                            Case "입수B"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "입수B", 품목번호, False, False), config.xxPICPR)
                            Case "은행"
                                ' The 은행 and 계좌번호 keys print the 입수C and 입수D item fields.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "입수C", 품목번호, False, False), config.xxPICPR)
                            Case "계좌번호"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "입수D", 품목번호, False, False), config.xxPICPR)
                            Case "입수E"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = TRA(ItemReadFast(WorkDBCon, "입수E", 품목번호, False, False), config.xxPICPR)
                            ' This key is evaluated from config.SaName at run time, and the value
                            ' is looked up by the row's 순번값.
                            Case config.SaName("F18")
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = SaReadFast(WorkDBCon, "F18", 순번값, True)
                            Case "중박스"
                                ' 중박스 prints the first "/"-separated part of the spec text.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = drSPLIT(c2, "/", 2, 1000)(0)
                            Case "공백이후"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = F적요공백_뒤(c2)
                            Case "적요2"
                                ' The converted values map to the keys as follows: 적요2 gets vxc,
                                ' 금액 vxd, 수량 vxe, 계산수량 vxf, 길이 vxb and No韓1 vxg.
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = vxc
                            Case "금액"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = vxd
                            Case "수량"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = vxe
                            Case "계산수량"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = vxf
                            Case "길이"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = vxb
                            Case "No韓1"
                                frm인쇄.fp.Sheets(0).Cells(row, fct).Text = vxg
                        End Select
                        ' Each printed cell is also sent to frmPRINT under 컬럼, then STRZERO(i, 3),
                        ' then the key. Cells with no matching key are sent as they were left.
                        F행추가(frmPRINT.fpS, "컬럼" & STRZERO(i, 3) & spT, frm인쇄.fp.Sheets(0).Cells(row, fct).Text)
                    Next
                End With
            End If
        Next

        ' The connection is no longer needed. The totals come from the sums built in the loop.
        Finally
            WorkDBCon.Close()
        End Try
        ' One extra row is added after the items for the totals or the closing line.
        With frm인쇄.fp.Sheets(0)
            .RowCount = .RowCount + 1
            row = frm인쇄.fp.Sheets(0).RowCount - 1

            ' Work type 38 writes 합계 in column 4, the quantity total in column 6 and the amount
            ' total in the last column. Rows 4–6 always carry the summary lines.
            If cfgFWORK = 38 Then
                .Cells(row, 4).Text = "합   계"
                .Cells(row, 6).Text = TRG(TOTAL_SUYANG, config.xxPICGUM)
                .Cells(row, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                .Cells(row, .ColumnCount - 1).Text = TRG(TOTAL_gum, config.xxPICGUM)
                .Cells(row, .ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                .Cells(4, 0).Text = "총  합  금  액  :  " & TRG(TOTAL_gum, config.xxPICGUM) & " 원(VAT포함)"
                .Cells(5, 0).Text = "총 수 량 )(통) :  " & TRG(TOTAL_gum2, config.xxPICGUM) & " 통 (VAT포함)"
                ' The third line adds both sums: 3000 and 500 give 3500.
                .Cells(6, 0).Text = "총 마대통 )(통) :  " & TRG(TOTAL_gum + TOTAL_gum2, config.xxPICGUM) & " 통 (VAT포함)"
            Else
                ' A setting of one character or less after trimming falls back to the built-in
                ' closing line. Otherwise the configured text is printed.
                If cfgFORROW_EMP.Trim.Length <= 1 Then
                    .Cells(row, 1).Text = "**********  더 이상의 공백은 없습니다.  **********"
                Else
                    .Cells(row, 1).Text = cfgFORROW_EMP
                End If

                ' Sixty blank rows are added before P합계표시 runs, so its total row is placed after
                ' that blank space.
                .RowCount = .RowCount + 60
                frm인쇄.P합계표시(False, False, "합계", 9, False, 1, False)
                ' Unchecked, the summary lines still print, but with 0 in place of each total.
                If ck합계표시.Checked Then
                    .Cells(4, 0).Text = "총  합  금  액  :  " & TRG(TOTAL_gum, config.xxPICGUM) & " 원(VAT포함)"
                    .Cells(5, 0).Text = "총 수 량 )(통) :  " & TRG(TOTAL_gum2, config.xxPICGUM) & " 통 (VAT포함)"
                    .Cells(6, 0).Text = "총 마대통 )(통) :  " & TRG(TOTAL_gum + TOTAL_gum2, config.xxPICGUM) & " 통 (VAT포함)"
                Else
                    .Cells(4, 0).Text = "총  합  금  액  :  " & TRG(0, config.xxPICGUM) & " 원(VAT포함)"
                    .Cells(5, 0).Text = "총 수 량 )(통) :  " & TRG(0, config.xxPICGUM) & " 통 (VAT포함)"
                    .Cells(6, 0).Text = "총 마대통 )(통) :  " & TRG(0, config.xxPICGUM) & " 통 (VAT포함)"
                End If
                F행추가(frmPRINT.fpS, "총금액", .Cells(4, 0).Text)
                F행추가(frmPRINT.fpS, "총수량", .Cells(5, 0).Text)
                F행추가(frmPRINT.fpS, "총마대", .Cells(6, 0).Text)
            End If
        End With

        With frm인쇄.fp.Sheets(0)
            ' A one-point border covers everything from the title row 8 to the last row and across
            ' all columns.
            .Cells(8, 0, .RowCount - 1, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
        End With
        '다시운영추가
        If ck적요.Checked AndAlso frm인쇄.pos체크("적요", True) > -1 Then
            frm인쇄.fp.Sheets(0).ColumnHeader.Cells(0, frm인쇄.pos("적요", True)).Text = "다시운영"
            frm인쇄.fp.Sheets(0).Cells(8, frm인쇄.pos("적요", True)).Text = "지난주출력"
        End If

        ' Sends the number of printed item rows and the layout's column count.
        F행추가(frmPRINT.fpS, "전체행수", i)
        F행추가(frmPRINT.fpS, "전체열수", myFps.ColumnCount)

        ' The file is written with a relative name, so it lands in the process's current
        ' directory.
        frmPRINT.fp.Save("청구서견적서.xml", True)

        ' The cursor is reset only on this path and the two early exits. The message tells the
        ' user that printing is ready.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        MsgBox("프린트 내용이 준비되었습니다. '출력'을 누르세요", vbOKOnly)
    End Sub

End Class
