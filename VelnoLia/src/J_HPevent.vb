''' <summary>
''' Loads event and reservation records into the grid and mirrors the active row into the detail
''' panel on the right. Load defines the grid's columns through fp유틸, restores the saved window
''' geometry and column widths, then fills the grid. Every later step finds its column through
''' fp회사.pos with a caption, so those captions are the shared key between filling, display and
''' write-back. Selecting a row copies its cells into the panel. The remark and delete buttons
''' update CalendarOneDayEvent by the hidden ID column, then patch or reload the grid. Closing packs
''' size, position and widths into a fixed-width string saved under form_tag.
''' </summary>
Public Class J_HPevent

    ''' <summary>
    ''' Wraps the main grid and turns column captions into indexes. It is created in Load, so every
    ''' other handler assumes Load has already run.
    ''' </summary>
    Private fp회사 As fp유틸
    Private fp이력 As fp유틸
    Private fp추천 As fp유틸

    ''' <summary>
    ''' Holds the column-width part of the layout string, three characters per column in column
    ''' order.
    ''' </summary>
    Dim str칼럼쉐더확인 As String
    ''' <summary>
    ''' AutoSaveKey is the default layout string, used when nothing is saved. form_tag is the
    ''' settings key it is read and written under.
    ''' </summary>
    Dim AutoSaveKey As String
    Dim form_tag As String
    ''' <summary>
    ''' Keeps the layout string read at load so the closing handler can skip the write when nothing
    ''' changed.
    ''' </summary>
    Dim cfgsearch As String

    Dim CheckBoxCellType As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Dim ComboBoxCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim TextBoxCellType As FarPoint.Win.Spread.CellType.TextCellType

    ''' <summary>
    ''' EnterBackColor is the highlight that EnterCell paints on the active row. EnterFont is
    ''' applied to every 상호명 cell during the fill.
    ''' </summary>
    Dim EnterColor As Integer
    Dim EnterBackColor As System.Drawing.Color
    Dim EnterFont As Font

    ''' <summary>
    ''' The order matters: the columns must be defined before widths are applied per column and
    ''' before 스프레드자료 resolves captions with pos.
    ''' </summary>
    Private Sub J_HPevent_Load(sender As Object, e As EventArgs)
        fp회사 = New fp유틸(Me.fp)
        With fp회사
            Dim 항목(,) As String
            ' There is one row per grid column, with the caption in slot 0. The first entry has no
            ' caption and is the one later fetched with pos("") as the checkbox column.
            ReDim 항목(19 - 1, 3 - 1)

            항목(00, 0) = "" : 항목(00, 1) = "" : 항목(00, 2) = ""
            항목(01, 0) = "병원명" : 항목(01, 1) = "" : 항목(01, 2) = ""
            항목(02, 0) = "대표명" : 항목(02, 1) = "" : 항목(02, 2) = ""
            항목(03, 0) = "사업자번호" : 항목(03, 1) = "" : 항목(03, 2) = ""
            항목(04, 0) = "면허번호" : 항목(04, 1) = "" : 항목(04, 2) = ""
            항목(05, 0) = "개설자명" : 항목(05, 1) = "" : 항목(05, 2) = ""
            항목(06, 0) = "소재지" : 항목(06, 1) = "" : 항목(06, 2) = ""
            항목(07, 0) = "약도" : 항목(07, 1) = "" : 항목(07, 2) = ""
            항목(08, 0) = "응급실정보" : 항목(08, 1) = "" : 항목(08, 2) = ""
            항목(09, 0) = "추천질환" : 항목(09, 1) = "" : 항목(09, 2) = ""
            항목(10, 0) = "진료시간" : 항목(10, 1) = "" : 항목(10, 2) = ""
            항목(11, 0) = "특이사항 및 추가내용" : 항목(11, 1) = "" : 항목(11, 2) = ""
            항목(12, 0) = "설치주" : 항목(12, 1) = "" : 항목(12, 2) = ""
            항목(13, 0) = "설치주소" : 항목(13, 1) = "" : 항목(13, 2) = ""
            항목(14, 0) = "실제설치일" : 항목(14, 1) = "" : 항목(14, 2) = ""
            항목(15, 0) = "HP만료일" : 항목(15, 1) = "" : 항목(15, 2) = ""
            항목(16, 0) = "I D" : 항목(16, 1) = "" : 항목(16, 2) = ""
            항목(17, 0) = "PWD" : 항목(17, 1) = "" : 항목(17, 2) = ""
            항목(18, 0) = "홈페이지 URL 현황" : 항목(18, 1) = "" : 항목(18, 2) = ""

            ' spFIELD must be assigned before fp정의, which builds the sheet's columns from this
            ' array.
            .spFIELD = 항목
            fp회사.fp정의(False, True)

            fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

            fpS.Rows.Default.Resizable = False

            ' Every column defaults to a text cell. Sorting is enabled for all columns except
            ' column 0, which holds the checkbox.
            fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
            fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
            fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            For i As Integer = 1 To fpS.ColumnCount - 1
                fpS.Columns(i).AllowAutoSort = True
            Next

            ' The checkbox column is unlocked so staff can tick rows. btn삭제 then acts on every
            ' ticked row, not only on the active one.
            fpS.Columns(fp회사.pos("", True, True)).CellType = CheckBoxCellType
            fpS.Columns(fp회사.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            fpS.Columns(fp회사.pos("", True, True)).Locked = False
            fpS.ColumnHeader.Columns(0, 0).CellType = CheckBoxCellType

            ' The ID column is hidden but still read by the delete and remark-save handlers as the
            ' database key.
            fpS.Columns(fp회사.pos("ID", True, True)).Visible = False

        End With

        ' Clears the ten placeholder rows set in the designer before any data arrives.
        fpS.RowCount = 0
        ' These strings must stay identical to the ones 구분toString returns, because 전화번호입력 matches
        ' grid text back to combo items by text.
        Cb구분.Items.Add("02.구두예약")
        Cb구분.Items.Add("03.전화예약")
        Cb구분.Items.Add("05.당청")
        ' The branch items follow the same 0, 1, 2 order as the codes in 구분_영업점toString.
        cb영업점.Items.Add("부산-7")
        cb영업점.Items.Add("서울-8")
        cb영업점.Items.Add("D/N")
        Button9.Text = "추천이 있다면 추천번호를 입력해 주세요."
        Call INI_칼럼폭조정()
        Call 스프레드자료()
        fp.FocusRenderer = Nothing
    End Sub
    ''' <summary>
    ''' Fills a DataTable through an OleDbDataAdapter, sizes the grid to its row count and writes
    ''' each record cell by cell. It also tallies two of the types into the header labels. The grid
    ''' is set to zero rows first, so styles from the previous load are dropped.
    ''' </summary>
    Private Sub 스프레드자료()

        Dim da As New Data.OleDb.OleDbDataAdapter
        Dim db As New OleDb.OleDbConnection(config.HostConnStr)
        Dim str, sql As String
        Dim cnt추천, cnt후기 As Integer
        sql = ""
        da = New Data.OleDb.OleDbDataAdapter(sql, db)
        Dim cb As Data.OleDb.OleDbCommandBuilder = New Data.OleDb.OleDbCommandBuilder(da)
        Dim dt As Data.DataTable = New Data.DataTable
        da.Fill(dt)
        Dim dataView As Data.DataView = dt.DefaultView
        fpS.RowCount = 0
        fpS.RowCount = dt.Rows.Count

        If (dataView.Count > 0) Then
            For i As Integer = 0 To (dataView.Count - 1)
                Dim dataRowView As Data.DataRowView = dataView(i)
                Dim str작성일자 As String = NullToStr(dataRowView("작성일자"))
                ' 작성일자 must parse as a date on every row. DateTime.Parse throws otherwise, and
                ' nothing here catches it.
                Dim dt작성일자 As DateTime = DateTime.Parse(str작성일자)
                ' The 구분 column shows 상호명 followed by the weekday that YOIL returns for the write
                ' date, plus 요일.
                fpS.Cells(i, fp회사.pos("구분", True, True)).Value = NullToStr(dataRowView("상호명")) & " " & YOIL(dt작성일자, False) & "요일"
                ' The numeric type code 0, 1 or 2 is mapped to its label. Any other code returns
                ' Nothing, matches no case and leaves the row's colours at their default.
                Select Case 구분toString(NullToNum(dataRowView("구분")))
                    Case "03.전화예약"
                        cnt후기 = cnt후기 + 1
                        fpS.Cells(i, fp회사.pos("회사구분", True, True)).ForeColor = Color.FromArgb(229, 40, 40)
                        fpS.Cells(i, fp회사.pos("회사구분", True, True)).BackColor = Color.FromArgb(253, 232, 237)
                        ' Cells painted ControlLight mark fields that do not apply to this type.
                        ' fp_EnterCell skips ControlLight cells, so this greying survives row
                        ' highlighting.
                        fpS.Cells(i, fp회사.pos("병원", True, True)).Value = ""
                        fpS.Cells(i, fp회사.pos("병원", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("원장님", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("구분_영업점", True, True)).BackColor = SystemColors.ControlLight
                    Case "05.당청"
                        cnt추천 = cnt추천 + 1
                        fpS.Cells(i, fp회사.pos("회사구분", True, True)).ForeColor = Color.FromArgb(55, 47, 157)
                        fpS.Cells(i, fp회사.pos("회사구분", True, True)).BackColor = Color.FromArgb(220, 220, 233)
                        fpS.Cells(i, fp회사.pos("병원", True, True)).Value = ""
                        fpS.Cells(i, fp회사.pos("병원", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("원장님", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("구분_영업점", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("설치", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("설치2", True, True)).BackColor = SystemColors.ControlLight
                    Case "02.구두예약"
                        fpS.Cells(i, fp회사.pos("회사구분", True, True)).ForeColor = Color.FromArgb(55, 47, 157)
                        fpS.Cells(i, fp회사.pos("회사구분", True, True)).BackColor = Color.FromArgb(220, 220, 233)
                        ' Only 구두예약 rows show a branch name in the 병원 column, taken from the 영업점
                        ' code.
                        fpS.Cells(i, fp회사.pos("병원", True, True)).Value = 구분_영업점toString(NullToNum(dataRowView("영업점")))
                        fpS.Cells(i, fp회사.pos("구분_영업점", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("원장님", True, True)).BackColor = SystemColors.ControlLight
                        fpS.Cells(i, fp회사.pos("설치", True, True)).BackColor = SystemColors.ControlLight
                End Select
                fpS.Cells(i, fp회사.pos("회사구분", True, True)).Value = 구분toString(NullToNum(dataRowView("구분")))
                fpS.Cells(i, fp회사.pos("회사구분", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                fpS.Cells(i, fp회사.pos("상호명", True, True)).Font = EnterFont
                fpS.Cells(i, fp회사.pos("상호명", True, True)).Value = NullToStr(dataRowView("상호명"))
                str = NullToStr(dataRowView("사업자번호"))
                ' A 10-digit business number is split 3-2-5. For example, "1234567890" becomes
                ' "123-45-67890". Any other length is shown unchanged.
                If (str.Length = 10) Then
                    fpS.Cells(i, fp회사.pos("사업자번호", True, True)).Value = str.Substring(0, 3) & "-" & str.Substring(3, 2) & "-" & str.Substring(5, 5)
                Else
                    fpS.Cells(i, fp회사.pos("사업자번호", True, True)).Value = NullToStr(dataRowView("사업자번호"))
                End If
                fpS.Cells(i, fp회사.pos("성명", True, True)).Value = NullToStr(dataRowView("성명"))
                fpS.Cells(i, fp회사.pos("업종", True, True)).Value = NullToStr(dataRowView("업종"))
                fpS.Cells(i, fp회사.pos("이메일", True, True)).Value = NullToStr(dataRowView("이메일"))
                fpS.Cells(i, fp회사.pos("휴대전화", True, True)).Value = NullToStr(dataRowView("휴대전화"))
                fpS.Cells(i, fp회사.pos("사진첨부", True, True)).Value = NullToStr(dataRowView("사진첨부"))
                fpS.Cells(i, fp회사.pos("당청횟수", True, True)).Value = NullToNum(dataRowView("당청횟수"))
                fpS.Cells(i, fp회사.pos("연락가능한시간", True, True)).Value = NullToStr(dataRowView("연락가능한시간"))
                fpS.Cells(i, fp회사.pos("비고저장날짜", True, True)).Value = NullToStr(dataRowView("비고저장날짜"))
                fpS.Cells(i, fp회사.pos("당첨일자", True, True)).Value = NullToStr(dataRowView("당첨일자"))
                fpS.Cells(i, fp회사.pos("추천사업자번호", True, True)).Value = NullToStr(dataRowView("추천사업자번호"))
                ' The winning date is optional. The weekday column is filled only when that date
                ' is present, and it must then parse as a date.
                If NullToStr(dataRowView("당첨일자")) <> "" Then
                    str작성일자 = NullToStr(dataRowView("당첨일자"))
                    dt작성일자 = DateTime.Parse(str작성일자)
                    fpS.Cells(i, fp회사.pos("당첨일자력", True, True)).Value = NullToStr(dataRowView("당첨일자")) & " " & YOIL(dt작성일자, False) & "요일"
                End If
                fpS.Cells(i, fp회사.pos("비고", True, True)).Value = NullToStr(dataRowView("비고"))
                fpS.Cells(i, fp회사.pos("내용", True, True)).Value = NullToStr(dataRowView("내용"))
            Next
            ' lb후기cnt counts 03.전화예약 rows and lb추천cnt counts 05.당청 rows. 02.구두예약 rows add to
            ' neither.
            lb후기cnt.Text = cnt후기.ToString
            lb추천cnt.Text = cnt추천.ToString
        Else
            lb후기cnt.Text = "0"
            lb추천cnt.Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' Decodes the fixed-width layout string. Characters 1-4 are height, 5-8 width, 9-13 top and
    ''' 14-18 left, then three per column. The form values are passed in top, left, width, height
    ''' order.
    ''' </summary>
    Private Sub INI_칼럼폭조정()
        cfgsearch = util.cfgRead(form_tag, AutoSaveKey, "")

        ' An empty saved value falls back to the built-in default layout.
        If (cfgsearch.Trim() = "") Then
            cfgsearch = AutoSaveKey
        End If

        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(cfgsearch, 9, 5), True)), CInt(util.drVAL(util.SUBS(cfgsearch, 14, 5), True)), CInt(util.drVAL(util.SUBS(cfgsearch, 5, 4), True)), CInt(util.drVAL(util.SUBS(cfgsearch, 1, 4), True)), False)

        str칼럼쉐더확인 = util.SUBS(cfgsearch, 19, 10000000)

        ' If the saved string has geometry but no widths, the widths are taken from the default
        ' string instead.
        If (str칼럼쉐더확인.Trim.Length = 0) Then
            str칼럼쉐더확인 = util.SUBS(AutoSaveKey, 19, 10000000)
        End If

        Dim str고객사 As String

        For i As Integer = 0 To fpS.Columns.Count - 1
            ' Column i reads characters i*3+1 to i*3+3. For example, "120080" gives column 0 a
            ' width of 120 and column 1 a width of 80. A missing or non-positive value becomes 30.
            Dim mw As Integer = CInt(util.drVAL(util.SUBS(str칼럼쉐더확인, i * 3 + 1, 3), True))
            fpS.Columns(i).Width = IIf(mw <= 0, 30, mw)
        Next

        str고객사 = util.SUBS(str칼럼쉐더확인, fpS.Columns.Count * 3 + 1, 10000000)
    End Sub

    ''' <summary>
    ''' Writes the layout in the same slot order that INI_칼럼폭조정 reads. Each width must fit its
    ''' three-digit slot, or the next load reads shifted values.
    ''' </summary>
    Private Sub 수정_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        ' Restoring the normal state first means the saved size and position describe the
        ' un-maximized window.
        Me.WindowState = FormWindowState.Normal
        Dim rmfmfhf As String = ""

        rmfmfhf = rmfmfhf & util.drSTR(Me.Height, 4)
        rmfmfhf = rmfmfhf & util.drSTR(Me.Width, 4)
        rmfmfhf = rmfmfhf & util.drSTR(Me.Top, 5)
        rmfmfhf = rmfmfhf & util.drSTR(Me.Left, 5)

        For i As Integer = 0 To fpS.Columns.Count - 1
            rmfmfhf = rmfmfhf & util.drSTR(fpS.Columns(i).Width, 3)
        Next

        ' The settings are rewritten only when the layout differs from the string read at load.
        If (cfgsearch <> rmfmfhf) Then
            util.cfg(form_tag, rmfmfhf)
        End If

    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object. Codes outside 0 to 2 return Nothing.
    ''' </summary>
    Public Function 구분toString(구분 As Integer)
        Select Case 구분
            Case 0
                구분toString = "02.구두예약"
            Case 1
                구분toString = "03.전화예약"
            Case 2
                구분toString = "05.당청"
        End Select
    End Function

    ''' <summary>
    ''' Maps a stored branch code to its label. Codes outside 0 to 2 return Nothing.
    ''' </summary>
    Public Function 구분_영업점toString(구분 As Integer)
        Select Case 구분
            Case 0
                구분_영업점toString = "부산-7"
            Case 1
                구분_영업점toString = "서울-8"
            Case 2
                구분_영업점toString = "D/N"
        End Select
    End Function

    ''' <summary>
    ''' Scans every cell on each cell entry. It resets backgrounds everywhere except the 상호명 column,
    ''' then highlights the active row except the 이메일 column, then whitens the active cell unless it
    ''' is in 휴대전화. ControlLight cells are never repainted. Any exception is swallowed, which can
    ''' leave the highlighting half applied.
    ''' </summary>
    Private Sub fp_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim 기본색 As System.Drawing.Color
        Try

            Dim Row, ActiveRow, Col, ActiveCol As Integer


            ActiveRow = fpS.ActiveRowIndex
            ActiveCol = fpS.ActiveColumnIndex


            For Col = 0 To fpS.ColumnCount - 1
                For Row = 0 To fpS.RowCount - 1
                    If (Col <> fp회사.pos("상호명", True, True)) And fpS.Cells(Row, Col).BackColor <> SystemColors.ControlLight Then
                        fpS.Cells(Row, Col).BackColor = 기본색
                    End If
                Next
            Next

            For Col = 0 To fpS.ColumnCount - 1
                If (Col <> fp회사.pos("이메일", True, True)) And fpS.Cells(ActiveRow, Col).BackColor <> SystemColors.ControlLight Then
                    fpS.Cells(ActiveRow, Col).BackColor = EnterBackColor
                End If
            Next

            If (ActiveCol <> fp회사.pos("휴대전화", True, True)) And fpS.Cells(ActiveRow, ActiveCol).BackColor <> SystemColors.ControlLight Then
                fpS.Cells(ActiveRow, ActiveCol).BackColor = System.Drawing.ColorTranslator.FromHtml("#FFFFFF")
            End If



        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Any selection change refreshes the detail panel from the active row.
    ''' </summary>
    Private Sub fp_SelectionChanged(sender As Object, e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged
        Call 전화번호입력()
    End Sub
    ''' <summary>
    ''' Copies the active row's cells into the panel controls. It also shows or hides the fields
    ''' that apply to the row's type.
    ''' </summary>
    Private Sub 전화번호입력()
        Dim i As Integer
        Dim ActiveRow = fpS.ActiveRowIndex
        Dim str회사구분 As String = fpS.Cells(ActiveRow, fp회사.pos("회사구분", True, True)).Text

        For i = 0 To Cb구분.Items.Count - 1
            If str회사구분 = Util.drLEFT(Cb구분.Items.Item(i), 10) Then
                Cb구분.SelectedIndex = i
                Exit For
            End If
        Next

        ' 02 hides the branch, contact-time and referral fields, and 03 shows only the referral
        ' fields. 05 shows all of them and selects the row's branch. Any other text leaves
        ' visibility as it was.
        Select Case str회사구분
            Case "02.구두예약"
                btn영업점.Visible = False
                cb영업점.Visible = False
                btn연락가능한시간.Visible = False
                tb연락가능한시간.Visible = False
                Button9.Visible = False
                tb추천사업자번호.Visible = False
            Case "03.전화예약"
                btn영업점.Visible = False
                cb영업점.Visible = False
                btn연락가능한시간.Visible = False
                tb연락가능한시간.Visible = False
                Button9.Visible = True
                tb추천사업자번호.Visible = True
            Case "05.당청"
                btn영업점.Visible = True
                cb영업점.Visible = True
                btn연락가능한시간.Visible = True
                tb연락가능한시간.Visible = True
                Button9.Visible = True
                tb추천사업자번호.Visible = True
                Dim 영업점 As String = fpS.Cells(ActiveRow, fp회사.pos("구분_영업점", True, True)).Text
                For i = 0 To cb영업점.Items.Count - 1
                    If 영업점 = Util.drLEFT(cb영업점.Items.Item(i), 10) Then
                        cb영업점.SelectedIndex = i
                        Exit For
                    End If
                Next
        End Select

        ' Passes the first nine characters of the 작성일자 cell to CTOD. Shorter text makes Substring
        ' throw, and no Try surrounds this method.
        dt작성일자.Value() = CTOD(fpS.Cells(ActiveRow, fp회사.pos("작성일자", True, True)).Text.Substring(0, 9))
        tb상호명.Text = fpS.Cells(ActiveRow, fp회사.pos("상호명", True, True)).Text
        tb사업자번호.Text = fpS.Cells(ActiveRow, fp회사.pos("사업자번호", True, True)).Text
        tb성명.Text = fpS.Cells(ActiveRow, fp회사.pos("성명", True, True)).Text
        tb업종.Text = fpS.Cells(ActiveRow, fp회사.pos("업종", True, True)).Text
        tb이메일.Text = fpS.Cells(ActiveRow, fp회사.pos("이메일", True, True)).Text
        tb휴대전화.Text = fpS.Cells(ActiveRow, fp회사.pos("휴대전화", True, True)).Text
        tb당청횟수.Text = fpS.Cells(ActiveRow, fp회사.pos("당청횟수", True, True)).Text
        tb연락가능한시간.Text = fpS.Cells(ActiveRow, fp회사.pos("연락가능한시간", True, True)).Text
        tb추천사업자번호.Text = fpS.Cells(ActiveRow, fp회사.pos("추천사업자번호", True, True)).Text
        tb비고.Text = fpS.Cells(ActiveRow, fp회사.pos("비고", True, True)).Text
        tb내용.Text = fpS.Cells(ActiveRow, fp회사.pos("내용", True, True)).Text

        ' The save-date label appears only when the row has a saved remark date.
        If fpS.Cells(ActiveRow, fp회사.pos("비고저장날짜", True, True)).Text <> "" Then
            lb비고저장날짜.Text = fpS.Cells(ActiveRow, fp회사.pos("비고저장날짜", True, True)).Text
            lb비고저장날짜.Visible = True
        Else
            lb비고저장날짜.Visible = False
        End If

        ' The winning-date picker is only shown or hidden here. Its value is not set from the row.
        If fpS.Cells(ActiveRow, fp회사.pos("당첨일자", True, True)).Text = "" Then
            dt당첨일자.Visible = False
        Else
            dt당첨일자.Visible = True
        End If
        ' The attachment cell holds an image path or location, which the PictureBox loads
        ' directly.
        If fpS.Cells(ActiveRow, fp회사.pos("사진첨부", True, True)).Text = "" Then
            PictureBox1.ImageLocation = Nothing
        Else
            PictureBox1.ImageLocation = fpS.Cells(ActiveRow, fp회사.pos("사진첨부", True, True)).Text
        End If
    End Sub
    ''' <summary>
    ''' Reloads the whole grid from the database.
    ''' </summary>
    Private Sub btn회사변경_Click(sender As Object, e As EventArgs) Handles btn회사변경.Click
        스프레드자료()
    End Sub

    ''' <summary>
    ''' The first pass checks that at least one row is ticked, so no confirmation is asked when
    ''' nothing is ticked. The second pass marks each ticked row as deleted by setting result to 99
    ''' and stamping etc with NOW(). Nothing is physically removed.
    ''' </summary>
    Private Sub btn삭제_Click(sender As Object, e As EventArgs) Handles btn삭제.Click
        If (fpS.RowCount = 0) Then Exit Sub
        Dim res As MsgBoxResult
        Dim cnt삭제 As Int32
        Dim row As Integer
        Dim flag삭제 As Boolean
        For row = 0 To fpS.RowCount - 1
            If fpS.Cells(row, fp회사.pos("", True, True)).Value = True Then
                flag삭제 = True
            End If

        Next
        If (flag삭제 = False) Then
            MsgBox("선택된 데이터가 없습니다")
            Exit Sub
        End If
        res = MsgBox("삭제 하시겠습니까?", MsgBoxStyle.YesNo, "확인")
        If res = vbNo Then
            Exit Sub
        End If
        For row = 0 To fpS.RowCount - 1
            If fpS.Cells(row, fp회사.pos("", True, True)).Value = True Then
                Dim 현재줄 = fpS.ActiveRowIndex
                Dim 현재칼럼 = fpS.ActiveColumnIndex
                Try
                    ' Each row gets its own connection. A failure is swallowed and not counted, so
                    ' the final message reports only the rows that were updated.
                    Using conn As New OleDb.OleDbConnection(config.HostConnStr)
                    conn.Open()
                    Dim cmds As OleDb.OleDbCommand = conn.CreateCommand()
                    cmds.CommandText = "UPDATE CalendarOneDayEvent SET result = 99, etc=NOW() where ID = ?"
                    ' The hidden ID cell must hold a number. If CLng fails, that row is skipped by
                    ' the Catch.
                    cmds.Parameters.AddWithValue("@ID", CLng(fpS.Cells(row, fp회사.pos("ID", True, True)).Text))
                    cmds.ExecuteNonQuery()
                    End Using
                    cnt삭제 = cnt삭제 + 1
                Catch ex As Exception
                End Try
            End If
        Next

        ' The grid is reloaded only when at least one row changed.
        If (cnt삭제 > 0) Then
            MsgBox(cnt삭제.ToString + "개의 데이터가 삭제되었습니다", MsgBoxStyle.OkOnly, Nothing)
            스프레드자료()
        End If
    End Sub

    ''' <summary>
    ''' Opens the active row's attachment in a ZoomImage dialog titled with its path. Rows without
    ''' an attachment are ignored, and load errors are swallowed.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        Try
            Dim ActiveRow = fpS.ActiveRowIndex
            Dim 원본 As String = fpS.Cells(ActiveRow, fp회사.pos("사진첨부", True, True)).Text
            If 원본 = "" Then Exit Sub

            Dim New_View As ZoomImage = New ZoomImage(원본)
            New_View.Text = 원본
            New_View.ShowDialog()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Saves the remark text and a save date for the active row, located by its hidden ID.
    ''' </summary>
    Private Sub btn비고저장_Click(sender As Object, e As EventArgs) Handles btn비고저장.Click
        If (fpS.RowCount = 0) Then Exit Sub
        Dim ActiveRow = fpS.ActiveRowIndex
        Dim ActiveCol = fpS.ActiveColumnIndex
        Try
            Dim 비고저장날짜 As String
            Using conn As New OleDb.OleDbConnection(config.HostConnStr)
            conn.Open()
            Dim cmds As OleDb.OleDbCommand = conn.CreateCommand()
            ' An empty remark also clears the stored date. Otherwise the date is today's date,
            ' formatted yyyy-MM-dd.
            If tb비고.Text = "" Then
                비고저장날짜 = ""
                lb비고저장날짜.Visible = False
            Else
                Dim time1 As New DateTime
                time1 = DateTime.Now
                비고저장날짜 = time1.ToString("yyyy-MM-dd")
                lb비고저장날짜.Text = 비고저장날짜
                lb비고저장날짜.Visible = True
            End If
            cmds.CommandText = "UPDATE CalendarOneDayEvent SET 비고 = ? , 비고저장날짜 = ? where ID = ?"
            cmds.Parameters.AddWithValue("@비고", tb비고.Text)
            cmds.Parameters.AddWithValue("@비고저장날짜", 비고저장날짜)
            cmds.Parameters.AddWithValue("@ID", CLng(fpS.Cells(ActiveRow, fp회사.pos("ID", True, True)).Text))
            cmds.ExecuteNonQuery()
            End Using

            ' The grid cells are updated only after ExecuteNonQuery succeeds. This keeps the grid
            ' in step with the database without a full reload.
            fpS.Cells(ActiveRow, fp회사.pos("비고", True, True)).Text = tb비고.Text
            fpS.Cells(ActiveRow, fp회사.pos("비고저장날짜", True, True)).Text = 비고저장날짜

            MsgBox("비고가 저장되었습니다.", MsgBoxStyle.OkOnly, Nothing)
        Catch ex As Exception
            lb비고저장날짜.Text = fpS.Cells(ActiveRow, fp회사.pos("비고저장날짜", True, True)).Text
            lb비고저장날짜.Visible = (lb비고저장날짜.Text <> "")
            MsgBox("비고를 저장하지 못했습니다." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try

    End Sub

End Class
