Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports dNet1
Imports VelnoLia.util

Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every schedule entry, then every detail row, into fpS as consecutive blocks of rows,
    ''' each row begun by AddPrintRow, and finally trims the sheet and refreshes the preview. Cells
    ''' are addressed by column name through printColumns.pos, so every literal name here has to
    ''' match a column known to printColumns.
    ''' </summary>
    Private Sub FillPrintSheet()
        If ("") = "" Then

            ' This configured font is used for the small label rows: the attachment row of each
            ' schedule entry and the kind row of each detail entry.
            Dim f_STailFont As System.Drawing.Font = util.F폰트변환(util.cfgRead(FORM_NAME, "", ""), "", "")

            Dim aiRow As Integer 'RowIdx: 작업용 행번호 변수.
            ' -1 means no row has been written yet; every write below targets aiRow right after an
            ' AddPrintRow call, and the trimming at the end relies on aiRow holding the last
            ' written row.
            aiRow = -1
            Dim i As Integer
            For i = 0 To scheduleTable.Rows.Count - 1
                Dim row As DataRow = scheduleTable.Rows(i)
                ' colorKeys and colorValues are parallel arrays: the entry's id is searched in
                ' colorKeys and the colour at the same index is used. For example, an id found at
                ' index 3 takes colorValues(3), and an IndexOf result of -1 falls back to black.
                Dim colorIdx As Integer = Array.IndexOf(colorKeys, row("id"))
                Dim _color As Color
                If colorIdx > -1 Then
                    _color = colorValues(colorIdx)
                Else
                    _color = Color.Black
                End If
                Call AddPrintRow(aiRow)
                ' The first row of an entry wraps the date cell, spans the category column over
                ' two columns for the fixed label, and puts the entry colour on the body column.
                fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                fpS.Cells(aiRow, printColumns.pos("항목", True, True)).Font = headerFont
                fpS.Cells(aiRow, printColumns.pos("본문", True, True)).ForeColor = _color
                ' Only the first ten characters of the stored value are shown, and the same ten
                ' characters are passed through CTOD so that YOIL can append the weekday.
                fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = "" & drLEFT(row("일자"), 10) & "" & util.YOIL(util.CTOD(drLEFT(row("일자"), 10)), False) & ""
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 2
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = "일정"
                fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""

                'SCHEDULE_SAUP
                Call AddPrintRow(aiRow)
                ' The second row is a caption line with the fixed text in the company column and
                ' the other cells blanked.
                fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = ""
                fpS.Cells(aiRow, printColumns.pos("업체명", True, True)).Text = "구분"
                fpS.Cells(aiRow, printColumns.pos("작성자", True, True)).Text = ""
                ' The third row shows the company on the left in the header font and entry colour,
                ' and on the right a small grey slice of the category taken by SUBS with 12 and 5.
                Call AddPrintRow(aiRow)
                fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                fpS.Cells(aiRow, printColumns.pos("업체명", True, True)).Font = headerFont
                fpS.Cells(aiRow, printColumns.pos("업체명", True, True)).ForeColor = _color
                fpS.Cells(aiRow, printColumns.pos("업체명", True, True)).Text = row("업체명")
                fpS.Cells(aiRow, printColumns.pos("업체명", True, True)).ColumnSpan = 1
                fpS.Cells(aiRow, printColumns.pos("업체명", True, True)).HorizontalAlignment = CellHorizontalAlignment.Left
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Font = smallFont
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ForeColor = Color.Gray
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = util.SUBS(row("구분"), 12, 5)
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                fpS.Cells(aiRow, printColumns.pos("작성자", True, True)).Text = ""
                fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""

                Call AddPrintRow(aiRow)
                ' A new read-only, multiline rich text cell type is built for each entry, but it
                ' is attached only when the chosen body is RTF.
                Dim rtfCell As New Farpoint.Win.Spread.CellType.RichTextCellType
                rtfCell.Multiline = True
                rtfCell.WordWrap = True
                rtfCell.ReadOnly = True

                Dim Body1 As String
                Dim Body2 As String
                Dim Body As String

                Body1 = row("본문")
                Body2 = util.NullToStr(row("타이틀"))

                ' 타이틀 is used only when it begins with the five-character marker "$RTF$";
                ' otherwise 본문 is used. For example, a 타이틀 starting with "$RTF$" gives Body = 타이틀
                ' whatever 본문 holds, while a plain-text 타이틀 gives Body = 본문.
                If drLEFT(Body2, 5) = "$RTF$" Then
                    Body = Body2
                Else
                    Body = Body1
                End If
                ' STRT is applied with the marker and config.xID before the prefix is tested
                ' again, so the choice of cell type is made on the transformed text rather than on
                ' the raw column value.
                Body = util.STRT(Body, "$RTF$", config.xID)
                fpS.Cells(aiRow, printColumns.pos("본문", True, True)).Font = tb본문.Font
                fpS.Cells(aiRow, printColumns.pos("본문", True, True)).ForeColor = tb본문.ForeColor
                ' The rich text cell type is used only while the transformed body still starts
                ' with the marker; any other body goes into a plain word-wrapping cell.
                If drLEFT(Body, 5) = "$RTF$" Then
                    fpS.Cells(aiRow, printColumns.pos("본문", True, True)).CellType = rtfCell
                    fpS.Cells(aiRow, printColumns.pos("본문", True, True)).Value = Body
                Else
                    fpS.Cells(aiRow, printColumns.pos("본문", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(aiRow, printColumns.pos("본문", True, True)).Value = Body
                End If
                ' The body spans two columns and is top-aligned, so long text grows downward from
                ' the top of its row.
                fpS.Cells(aiRow, printColumns.pos("본문", True, True)).ColumnSpan = 2
                fpS.Cells(aiRow, printColumns.pos("본문", True, True)).HorizontalAlignment = CellHorizontalAlignment.Left
                fpS.Cells(aiRow, printColumns.pos("본문", True, True)).VerticalAlignment = CellVerticalAlignment.Top
                fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""

                ' This row depends on the form's attachedFile, not on the current scheduleTable
                ' row, so when it is set every schedule entry gets the same download row.
                If Not attachedFile Is Nothing Then
                    Call AddPrintRow(aiRow)
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Font = f_STailFont
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).ForeColor = Color.Black
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = "첨부파일"
                    fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = "다운로드"
                    ' The button shows attachIcon. Its Note tag, like the other tags set in this
                    ' method (01, 04, 06, 07), tells the button kinds apart, so a new button needs
                    ' a tag of its own.
                    Dim xButtunSendBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                    xButtunSendBtn.Picture = attachIcon
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 1
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).CellType = xButtunSendBtn
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Note = "01!첨부!"
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                End If

                ' Each entry ends with a spacer row labelled "행간"; the final RowCount decrement
                ' relies on the last written row being such a spacer.
                Call AddPrintRow(aiRow)
                fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = ""
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 2
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = "행간"
                fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""
            Next i

            ' DataView.Find searches on the sort key, so sorting by idx makes the later lookup by
            ' UpGubunNum match against idx. When imageTable has no rows the sort is not set, Find
            ' then throws inside the Try, and the missing-attachment button is shown.
            If imageTable.Rows.Count > 0 Then imageTable.DefaultView.Sort = "idx ASC"
            For i = 0 To detailTable.Rows.Count - 1
                Dim row_DDL As DataRow = detailTable.Rows(i)
                Dim a_GubunKind As Object
                a_GubunKind = row_DDL("GubunKind")

                ' Rows of kind "일정보존" produce only a two-row block, the 내용 text with a "다음호출"
                ' label followed by a spacer; every other kind takes the coloured path below.
                If a_GubunKind = "일정보존" Then
                    Call AddPrintRow(aiRow)
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Font = headerFont
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).ForeColor = Color.Black
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = row_DDL("내용")
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 2
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = "다음호출"
                    fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""

                    Call AddPrintRow(aiRow)
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = ""
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 2
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = "행간"
                    fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""
                Else
                    ' This is the same parallel-array colour lookup as for schedule entries, but
                    ' it is keyed on gubun.
                    Dim colorIdx As Integer = Array.IndexOf(colorKeys, row_DDL("gubun"))
                    Dim _color As Color
                    If colorIdx > -1 Then
                        _color = colorValues(colorIdx)
                    Else
                        _color = Color.Black
                    End If
                    ' The header row of a detail entry shows DayNum in the entry colour, with grey
                    ' category text built from a slice of GubunName followed by TEXT_DEL.
                    Call AddPrintRow(aiRow)
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Font = headerFont
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).ForeColor = _color
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = row_DDL("DayNum")
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 1
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Left
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Font = smallFont
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ForeColor = Color.Gray
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = util.SUBS(row_DDL("GubunName"), 12, 5) & row_DDL("TEXT_DEL")
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                    fpS.Cells(aiRow, printColumns.pos("작성자", True, True)).Text = ""
                    fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""


                    ' The kind row shows gubunName1 in the configured font. The 구분 cell spans two
                    ' columns with the label "첨부종류" unless a branch below narrows it to one
                    ' column.
                    Call AddPrintRow(aiRow)
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Font = f_STailFont
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).ForeColor = Color.Black
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = row_DDL("gubunName1")
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 2
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Left
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).VerticalAlignment = CellVerticalAlignment.Top
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = "첨부종류"
                    ' The leading part of GubunName selects the extra content of this row; a name
                    ' that matches none of the three kinds leaves the body cell blank.
                    Dim aName As String = util.drLEFT(row_DDL!GubunName, 6)

                    If aName.StartsWith("일정보존", StringComparison.Ordinal) Then
                        fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 1
                        fpS.Cells(aiRow, printColumns.pos("본문", True, True)).Text = row_DDL("내용")
                        fpS.Cells(aiRow, printColumns.pos("작성자", True, True)).Text = row_DDL("DayNum")
                        ' For saved-schedule rows, the date cell is replaced by a pink READ
                        ' button, and the 내용 text and DayNum fill the body and author columns.
                        Dim xButtunSendBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                        xButtunSendBtn.Text = "READ"
                        xButtunSendBtn.TextColor = Color.Pink
                        xButtunSendBtn.WordWrap = True
                        fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = xButtunSendBtn
                        fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Note = "04!열기!"
                        fpS.Cells(aiRow, printColumns.pos("일자", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    ElseIf aName.StartsWith("첨부파일", StringComparison.Ordinal) Then
                        fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 1
                        ' The body takes GubunName from position 8, with a length large enough to
                        ' reach the end of any name, so the kind prefix is left out.
                        fpS.Cells(aiRow, printColumns.pos("본문", True, True)).Text = util.SUBS(row_DDL("GubunName"), 8, 10000000)
                        fpS.Cells(aiRow, printColumns.pos("작성자", True, True)).Text = row_DDL("DayNum")
                        Dim xButtunSendBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                        Try
                            Dim img3 As Image = Nothing
                            ' Find returns -1 when no idx equals UpGubunNum. Indexing the view
                            ' with -1 then throws, as does bytes that are not an image, and each
                            ' of these cases ends in the Catch.
                            Dim idx2 As Integer = imageTable.DefaultView.Find(row_DDL("UpGubunNum"))
                            Dim b As Byte() = imageTable.DefaultView(idx2)("내용")
                            Using ms As New System.IO.MemoryStream(b, 0, b.Length)
                                ms.Write(b, 0, b.Length)
                                ms.Position = 0
                                Using srcImg As System.Drawing.Image = System.Drawing.Image.FromStream(ms, True)
                                    img3 = New System.Drawing.Bitmap(srcImg)
                                End Using
                            End Using

                            ' The "읽기" text and the "06!첨부읽기!" tag are set only after decoding
                            ' succeeds.
                            fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = "읽기"
                            xButtunSendBtn.Picture = img3
                            fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Note = "06!첨부읽기!"
                        Catch ex As Exception
                            ' On any failure the button shows blue text instead of a picture and
                            ' carries no tag; the cell type is assigned after the Try in both
                            ' cases.
                            xButtunSendBtn.Text = "첨부누락"
                            xButtunSendBtn.TextColor = Color.Blue
                            xButtunSendBtn.WordWrap = True
                            fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Note = "" ' ERP를 위해 pass
                        End Try
                        fpS.Cells(aiRow, printColumns.pos("일자", True, True)).CellType = xButtunSendBtn
                        fpS.Cells(aiRow, printColumns.pos("일자", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    ElseIf aName.StartsWith("작성자지정", StringComparison.Ordinal) Then
                        ' The assigned name is always shown, but the release button appears only
                        ' when config.xID equals the row's ID; for any other ID the text appears
                        ' without the button.
                        fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = "담당확정:" & SUBS(row_DDL("GubunName"), 8, 10000000)
                        If config.xID = row_DDL!ID Then '작성자지정에만 사용.
                            fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 1
                            Dim xButtunSendBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                            xButtunSendBtn.Text = "담당만료?"
                            xButtunSendBtn.TextColor = Color.Green
                            xButtunSendBtn.WordWrap = True
                            fpS.Cells(aiRow, printColumns.pos("구분", True, True)).CellType = xButtunSendBtn
                            fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Note = "07!작성자해제!"
                            fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                        End If
                    Else
                        fpS.Cells(aiRow, printColumns.pos("본문", True, True)).Text = ""
                    End If

                    Call AddPrintRow(aiRow)
                    fpS.Cells(aiRow, printColumns.pos("일자", True, True)).Text = ""
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).ColumnSpan = 2
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    fpS.Cells(aiRow, printColumns.pos("구분", True, True)).Text = "행간"
                    fpS.Cells(aiRow, printColumns.pos("보존기간", True, True)).Text = ""
                End If
            Next i

            ' If an earlier fill left more rows than were written this time, the sheet is first
            ' cut back to aiRow + 1 rows; the decrement then drops the last row, which is the
            ' trailing spacer.
            If aiRow < fpS.RowCount - 1 Then fpS.RowCount = aiRow + 1
            If fpS.RowCount > 0 Then fpS.RowCount -= 1 '행삭제
            ' The preview handler is called directly with a new sender and new event arguments so
            ' that it redraws from the refilled sheet.
            Call ShowPrintPreview(New Object, New System.EventArgs)
        End If
    End Sub

End Class
