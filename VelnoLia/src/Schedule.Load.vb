Imports VelnoLia.util
Imports VelnoLia.util_Farpoint
Imports FarPoint.Win.Spread

Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"
    Private afnt월, afnt전 As Font
    Private a폰트 As String

    ''' <summary>
    ''' Default layout string: height (4), width (4), top (5) and left (5) fields from position 1,
    ''' then one flag character per checkbox from position 19.
    ''' </summary>
    Private f폼설정값 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("Schedule.f폼설정값")
    ''' <summary>
    ''' Key under which F폼설정 reads the layout string and FormClosing writes it back.
    ''' </summary>
    Private a폼설정 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("Schedule.a폼설정")
    ''' <summary>
    ''' Layout string as loaded; FormClosing compares against it so the setting is only written when
    ''' something changed.
    ''' </summary>
    Private a폼설정값 As String
    ''' <summary>
    ''' Flag block from position 19 of the layout string; position n holds the nth checkbox in the
    ''' order FormClosing writes them.
    ''' </summary>
    Private a폼체크 As String
    ''' <summary>
    ''' Set only at the end of Schedule_Load, so F화면크기조정 leaves the grids alone while the form is
    ''' still being built.
    ''' </summary>
    Private b총 As Boolean
    '
    Private w일월, w일화, w일수 As Integer
    ''' <summary>
    ''' Column indexes in FpDayS: the three checkbox columns, the category combo, the last fixed
    ''' column, the content column and the hidden range w일요일..w일공개.
    ''' </summary>
    Private w일구분, w일고정열, w일내용, w일요일, w일공개 As Integer
    Private a구분목록() As String
    ''' <summary>
    ''' Column indexes in Fp반복S; columns 0..k고정열 count as fixed width when w시간구분 is stretched.
    ''' </summary>
    Private k휴일, k요일, k내용, k고정열, w시간구분 As Integer
    '
    Private ty1, ty2 As FarPoint.Win.Spread.CellType.TextCellType
    Private ty3 As FarPoint.Win.Spread.CellType.RichTextCellType
    '
    Private ward As CSchedule
#End Region

#Region "뜯어고친 VARIABLE"
    ''' <summary>
    ''' Selection background colour shared by the month and week sheets.
    ''' </summary>
    Private r1컬러 As Color
#End Region

    Private Sub Schedule_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub

    Private Sub Schedule_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the normal state first makes Height, Width, Top and Left give the normal
        ' bounds instead of the maximized ones.
        Me.WindowState = FormWindowState.Normal
        Dim f설정값 As String = ""
        ' The widths here (4, 4, 5, 5) must match the positions F폼설정 reads (1, 5, 9, 14), and the
        ' flags must follow in the same order, starting at 19.
        f설정값 = f설정값 & drSTR(Me.Height, 4)
        f설정값 = f설정값 & drSTR(Me.Width, 4)
        f설정값 = f설정값 & drSTR(Me.Top, 5)
        f설정값 = f설정값 & drSTR(Me.Left, 5)
        '
        f설정값 = f설정값 & StrIF(ckID별.Checked, StrY, StrN)
        f설정값 = f설정값 & StrIF(ck완료포함.Checked, StrY, StrN)
        f설정값 = f설정값 & StrIF(ck공개only.Checked, StrY, StrN)
        f설정값 = f설정값 & StrIF(ck컬러표시.Checked, StrY, StrN)
        f설정값 = f설정값 & StrIF(ck만기어음.Checked, StrY, StrN)
        f설정값 = f설정값 & StrIF(ck주문관리.Checked, StrY, StrN)
        f설정값 = f설정값 & StrIF(ck가로인쇄.Checked, StrY, StrN)
        If a폼설정값 <> f설정값 Then Call cfg(a폼설정, f설정값)
    End Sub

    Private Sub Schedule_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If cfg숫자(CS_설정, "", "") = 1 Then
            ckID별.Visible = False
        End If

        bt연수원.Visible = (config.xJIGWON = CS_연수원 Or config.xJIGWON = CS_연수원Lady)

        F폼설정()
        F폼색상지정()

        Dim xTitle() As String
        Dim Xf월() As String, i As Integer

        ' Index 0 holds the CS_시각 label, so indexes 1–24 hold "00"–"23" and hour h sits at index
        ' h+1; the minute list maps minute m straight to index m.
        ReDim xTitle(24)
        ReDim Xf월(59)

        xTitle(0) = CS_시각
        For i = 0 To 23
            xTitle(i + 1) = STRZERO(i, 2)
        Next
        For i = 0 To 59
            Xf월(i) = STRZERO(i, 2)
        Next

        cb시작시.DataSource = xTitle
        cb시작분.DataSource = Xf월

        ' Setting Text selects the matching item, e.g. hour 9 becomes "09", which is index 10 of
        ' xTitle.
        cb시작시.Text = STRZERO(config.x가상시계.Hour, 2)
        cb시작분.Text = STRZERO(config.x가상시계.Minute, 2)
        cb알람.SelectedIndex = 0
        cb반복주기.SelectedIndex = 0
        cb휴일넘김.SelectedIndex = 0
        tb비고.Enabled = False

        ward.F기념일(False)
        cb오늘.DataSource = ward.al사이트
        cb오늘.SelectedIndex = 0

        ' Enables resizing only now that every column index and width has been set up.
        b총 = True
        If initWORK <> "" Then
            ' Characters 5 and 8 are skipped as separators; a string shorter than ten characters
            ' or with non-digits in those fields makes CInt throw.
            dt1.Value = New DateTime(CInt(SUBS(initWORK, 1, 4)), CInt(SUBS(initWORK, 6, 2)), CInt(SUBS(initWORK, 9, 2)))
            TabControl1.SelectedIndex = 3
        Else
            dt1.Value = config.x가상시계
        End If
    End Sub

    Private Sub F폼색상지정()
        ty1.Multiline = True
        ty2.WordWrap = True
        ty2.Multiline = True
        ty3.Multiline = True

        Dim cb구분 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cb구분.Items = a구분목록
        cb구분.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cb구분.Editable = False
        cb구분.MaxDrop = 20

        '달력화면
        FpMonth.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        FpMonth.TextTipDelay = 1
        FpMonth.TextTipAppearance = util_Farpoint.TipApp
        ' The month sheet is read-only; editing happens in the day view, where only some columns
        ' are unlocked.
        FpMonthS.DefaultStyle.Locked = True
        FpMonthS.RowHeaderVisible = False
        FpMonthS.DefaultStyle.Font = afnt월
        FpMonthS.DefaultStyle.CellType = ty1
        FpMonthS.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Left
        FpMonthS.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        FpMonthS.ColumnHeader.Cells(0, 0).ForeColor = config.color휴일
        FpMonthS.SelectionBackColor = r1컬러
        FpMonthS.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors

        ' Case 2 also gives column 6's header the holiday colour; column 0 is always coloured, and
        ' case 1 adds nothing.
        Select Case cfg숫자(CS_달력첫째줄, "", "")
            Case 1
            Case 2
                FpMonthS.ColumnHeader.Cells(0, 6).ForeColor = config.color휴일
        End Select

        ' Each week uses two rows: an even date row and an odd content row. Only the content rows
        ' get top alignment, which matches F화면크기조정 resizing just those rows.
        FpMonthS.Rows(1).VerticalAlignment = CellVerticalAlignment.Top
        FpMonthS.Rows(3).VerticalAlignment = CellVerticalAlignment.Top
        FpMonthS.Rows(5).VerticalAlignment = CellVerticalAlignment.Top
        FpMonthS.Rows(7).VerticalAlignment = CellVerticalAlignment.Top
        FpMonthS.Rows(9).VerticalAlignment = CellVerticalAlignment.Top
        FpMonthS.Rows(11).VerticalAlignment = CellVerticalAlignment.Top

        If cfg숫자(CS_달력내용스크롤, "", "") = 1 Then
            ty1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Else
            FpWeekS.DefaultStyle.Locked = True
            FpWeekS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        End If

        '주간화면
        FpWeekS.RowHeaderVisible = False
        FpWeekS.DefaultStyle.Font = afnt월
        FpWeekS.DefaultStyle.CellType = ty1
        FpWeekS.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        FpWeekS.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        FpWeek.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        FpWeekS.Columns(1).HorizontalAlignment = CellHorizontalAlignment.Left
        ' Rich text is only used for the week content column when colour display is checked.
        If ck컬러표시.Checked = True Then FpWeekS.Columns(1).CellType = ty3 Else FpWeekS.Columns(1).CellType = ty1
        FpWeekS.SelectionBackColor = r1컬러
        FpWeekS.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors

        '일간(반복포함)화면
        Dim ckBox4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        ckBox4.ThreeState = False
        ckBox4.TextTrue = ""
        ckBox4.TextFalse = ""
        ' The sheet stays locked and single-select, so rows can be picked but not edited.
        Fp반복S.DefaultStyle.Locked = True
        Fp반복S.RowHeaderVisible = True
        Fp반복S.DefaultStyle.CellType = ty1
        Fp반복S.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp반복S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        Fp반복.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        '
        Fp반복S.Columns(w시간구분).CellType = ty2
        Fp반복S.Columns(w시간구분).HorizontalAlignment = CellHorizontalAlignment.Left
        Fp반복S.Columns(k내용).HorizontalAlignment = CellHorizontalAlignment.Left
        Fp반복S.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Fp반복S.Columns(k휴일).ForeColor = config.color휴일
        Fp반복S.Columns(k요일).ForeColor = Color.FromArgb(0, HexToDec(EDックSql_함수_16진수), 0)
        ' The default row must be cast to Row before Resizable can be set, which lets users change
        ' row heights.
        DirectCast(Fp반복S.Rows.Default, FarPoint.Win.Spread.Row).Resizable = True
        Fp반복S.RowHeader.Columns(0).Width = 30

        '일간화면
        FpDayS.DefaultStyle.Locked = True
        FpDayS.RowHeaderVisible = False
        FpDayS.DefaultStyle.CellType = ty1
        FpDayS.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        FpDayS.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        FpDay.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        ' Adjacent equal values in column 0 are always merged into one cell.
        FpDayS.SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
        '
        With FpDayS
            ' These columns are unlocked while the sheet default stays locked, so only the
            ' checkboxes, category and content can be edited in place.
            .Columns(w일월).CellType = ckBox4
            .Columns(w일월).Locked = False
            .Columns(w일화).CellType = ckBox4
            .Columns(w일화).Locked = False
            .Columns(w일수).CellType = ckBox4
            .Columns(w일수).Locked = False
            .Columns(w일구분).CellType = cb구분
            .Columns(w일구분).Locked = False
            .Columns(w일내용).CellType = ty2
            .Columns(w일내용).Locked = False
            .Columns(w일내용).HorizontalAlignment = CellHorizontalAlignment.Left
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            ' Hides every column in the index range from w일요일 to w일공개, inclusive.
            .Columns(w일요일, w일공개).Visible = False
        End With

        '폰트설정
        a폰트 = ""
        With afnt전
            a폰트 = a폰트 & ASPACE(.Name, 20)
            a폰트 = a폰트 & drSTR(.Size, 3)
            a폰트 = a폰트 & StrIF(.Underline, CS_밑줄, "")
            a폰트 = a폰트 & StrIF(.Italic, CS_이태꼴, "")
            a폰트 = a폰트 & StrIF(.Bold, CS_굵은꼴, "")
            a폰트 = a폰트 & StrIF(.Strikeout, CS_가운데줄, "")
        End With
        a폰트 = ASPACE(a폰트, 30)

    End Sub

    Private Sub F폼설정()
        ' A missing or blank setting falls back to the default layout string.
        a폼설정값 = cfgRead(a폼설정, f폼설정값, "")
        If a폼설정값.Trim = "" Then a폼설정값 = f폼설정값
        ' Arguments are passed in the order top, left, width, height, taken from the fields
        ' FormClosing wrote.
        MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(a폼설정값, 9, 5), True)), CInt(drVAL(SUBS(a폼설정값, 14, 5), True)), CInt(drVAL(SUBS(a폼설정값, 5, 4), True)), CInt(drVAL(SUBS(a폼설정값, 1, 4), True)), False)

        a폼체크 = SUBS(a폼설정값, 19, 10000000)
        ' If the stored flags are shorter than the default's (trailing spaces ignored), all flags
        ' come from the default instead, so no checkbox reads past the end.
        If a폼체크.TrimEnd.Length < SUBS(f폼설정값, 19, 10000000).TrimEnd.Length Then a폼체크 = SUBS(f폼설정값, 19, 10000000)

        ckID별.Checked = BooIF(SUBS(a폼체크, 1, 1) = CS0, False, True)
        ck완료포함.Checked = BooIF(SUBS(a폼체크, 2, 1) = CS1, True, False)
        ck공개only.Checked = BooIF(SUBS(a폼체크, 3, 1) = CS2, True, False)
        ck컬러표시.Checked = BooIF(SUBS(a폼체크, 4, 1) = CS3, True, False)
        ck만기어음.Checked = BooIF(SUBS(a폼체크, 5, 1) = CS4, False, True)
        ck주문관리.Checked = BooIF(SUBS(a폼체크, 6, 1) = CS5, False, True)
        ck가로인쇄.Checked = BooIF(SUBS(a폼체크, 7, 1) = CS6, False, True)

        ' A hidden checkbox is forced off, so its filter cannot stay active when it can't be seen.
        ck만기어음.Visible = config.ChkPass(CS0_, 1, "")
        If Not ck만기어음.Visible Then ck만기어음.Checked = False
        ck주문관리.Visible = config.ChkPass(ED3_06, 1, "") And config.ChkPass(ED3_07, 1, "")
        If Not ck주문관리.Visible Then ck주문관리.Checked = False
        '
    End Sub

    Private Sub Schedule_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub F화면크기조정()
        If b총 Then
            ' Skips resizing while the form is shorter than its minimum height, where the sums
            ' below could go negative.
            If MinimumSize.Height > Me.Height Then
                Exit Sub
            End If
            Dim i As Integer
            ' Seven equal day columns, e.g. a width of 705 gives (705−5)/7 = 100.
            Dim w As Integer = CInt((FpMonth.Width - 5) / 7)
            ' Six week pairs share the height left after six date rows of Rows(0)'s height and 33
            ' pixels; e.g. a height of 633 with 20-pixel date rows gives (633−120−33)/6 = 80 per
            ' content row.
            Dim h As Integer = CInt((FpMonth.Height - FpMonthS.Rows(0).Height * 6 - 33) / 6)
            FpMonthS.Columns(0, 6).Width = w
            For i = 1 To 6
                FpMonthS.Rows((i - 1) * 2 + 1).Height = h
            Next

            ' The week content column takes whatever width column 0 and 25 pixels leave.
            w = CInt(FpWeek.Width - FpWeekS.Columns(0).Width - 25)
            FpWeekS.Columns(1).Width = w
            h = CInt((FpWeek.Height - 25) / 7)

            ' Starting at 31 covers the 30-pixel row header set in F폼색상지정; e.g. a width of 900
            ' with 400 of fixed columns leaves 900−431−30 = 439 for w시간구분.
            w = 31
            For i = 0 To k고정열
                w = CInt(w + Fp반복S.Columns(i).Width)
            Next
            Fp반복S.Columns(w시간구분).Width = Fp반복.Width - w - 30

            ' FpDayS has no row header, so the sum starts at 0 and w일내용 takes the rest, less 30.
            w = 0
            For i = 0 To w일고정열
                w = CInt(w + FpDayS.Columns(i).Width)
            Next
            FpDayS.Columns(w일내용).Width = FpDay.Width - w - 30
        End If
    End Sub

End Class
