Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the memo thread in the fpS grid. For each row of dt메모 it writes a header row, a blank
    ''' row, a writer-and-time row and a body row, then an attachment row when aune is set and a
    ''' closing row. It then writes two or four rows for each row of auns, looking up stored picture
    ''' bytes in dt덧글. Each new row starts by passing the shared cursor rowPos to 다음행확보, and every
    ''' cell's column is found by name through fp컬럼유틸.pos, so the column layout is defined outside
    ''' this method. Writer colours come from the parallel arrays a사번목록 and a사번색상, and at the end the
    ''' grid is cut back to the rows written and fp_SizeChanged is called once.
    ''' </summary>
    Private Sub 본문행작성()


        ' The whole build runs only when this check returns True; otherwise the grid is left
        ' untouched and fp_SizeChanged is not called.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20764) Then
            Dim attachFont As Font
            ' Built once from configuration and shared by every attachment row and every reply
            ' body row, so it must be ready before either loop starts.
            attachFont = util.F폰트변환(util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828386), "", ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828398), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828412))

            ' The row cursor starts before the first row and is never assigned again in this
            ' method; it only reaches 다음행확보, which is called once at the start of every row written
            ' below.
            Dim rowPos As Integer = -1

            Dim memoIndex As Integer
            ' Memo rows are written in the order they sit in dt메모; nothing here sorts them.
            For memoIndex = 0 To dt메모.Rows.Count - 1
                Dim drMEMO As DataRow
                drMEMO = dt메모.Rows(memoIndex)

                Dim colorIndex As Integer
                ' Array.IndexOf matches with Object.Equals, so the field value must have the same
                ' type as the entries of a사번목록; a DBNull or a value of another type never matches
                ' and gives -1.
                colorIndex = System.Array.IndexOf(a사번목록, drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828418)))
                Dim writerColor As Color
                ' a사번목록 and a사번색상 are read as parallel arrays: a match at index 2 of a사번목록 takes
                ' a사번색상(2), so a사번색상 must be at least as long as a사번목록. With no match the writer is
                ' shown in black.
                If colorIndex > -1 Then : writerColor = a사번색상(colorIndex) : Else : writerColor = Color.Black : End If

                다음행확보(rowPos)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828428), True, True)).CellType = util_Farpoint.TxtCellWordwrap : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828434), True, True)).Font = auom : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828440), True, True)).ForeColor = writerColor
                ' The header text joins a fixed prefix, the first 10 characters of one field, a
                ' separator, the weekday that util.YOIL gives for the date util.CTOD reads from
                ' the first 10 characters of another field, and a fixed suffix. Both fields must
                ' convert to String.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828446), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828452) & util.drLEFT(CType(drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828462)), String), 10) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828476) & util.YOIL(util.CTOD(util.drLEFT(CType(drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828484)), String), 10)), False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828498)
                ' The header spans two columns; rows further down set their own span, so the spans
                ' here do not carry over between row kinds.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828504), True, True)).ColumnSpan = 2
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828510), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                ' Every row kind also gets a fixed marker text in one column and a cleared text in
                ' another, and the closing row repeats the pattern.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828516), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828528)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828536), True, True)).Text = ""

                다음행확보(rowPos)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828554), True, True)).Text = ""
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828560), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828572)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828580), True, True)).Text = ""

                ' This row holds one field in the writer's colour and, to the right, a gray
                ' excerpt of the time field in the auol font.
                다음행확보(rowPos)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828598), True, True)).CellType = util_Farpoint.TxtCellWordwrap
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828604), True, True)).Font = auom : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828610), True, True)).ForeColor = writerColor
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828616), True, True)).Text = CType(drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828622)), String)
                ' A span of 1 keeps this cell from covering the neighbouring cell, which receives
                ' the gray excerpt a few lines below.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828632), True, True)).ColumnSpan = 1
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828638), True, True)).HorizontalAlignment = CellHorizontalAlignment.Left

                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828644), True, True)).CellType = util_Farpoint.TxtCellWordwrap
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828652), True, True)).Font = auol
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828660), True, True)).ForeColor = Color.Gray
                ' util.SUBS receives start 12 and length 5; the result depends on the stored
                ' timestamp having a fixed layout.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828668), True, True)).Text = util.SUBS(CType(drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828676)), String), 12, 5)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828690), True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828698), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828710)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828720), True, True)).Text = ""

                다음행확보(rowPos)

                ' A new read-only, multiline, word-wrapping rich text cell type is created for
                ' each memo. It is used only if the chosen text carries the rich prefix.
                Dim richCell As New RichTextCellType()
                richCell.Multiline = True
                richCell.WordWrap = True
                richCell.ReadOnly = True
                Dim bodyText As String, richText As String, shownText As String
                ' The body field is converted to String directly, so it must not hold DBNull. The
                ' rich field goes through util.NullToStr before it is tested.
                bodyText = drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828738))
                richText = util.NullToStr(drMEMO(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828752)))
                ' The rich field is used only when its first five characters equal the fixed
                ' prefix; any other rich value, including an empty one, falls back to the plain
                ' body.
                If util.drLEFT(richText, 5) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828764) Then
                    shownText = richText
                Else
                    shownText = bodyText
                End If
                ' The chosen text passes through util.STRT together with config.xID before
                ' display, so the text shown can differ from the stored field.
                shownText = util.STRT(shownText, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828778), config.xID)

                ' Font and colour are copied from the auoj control so the body matches it.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828784), True, True)).Font = auoj.Font : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828790), True, True)).ForeColor = auoj.ForeColor
                ' The prefix is tested again on the text after util.STRT, so the cell type follows
                ' the text actually shown: the rich cell only when that text still starts with the
                ' prefix, a wrapping text cell otherwise.
                If util.drLEFT(shownText, 5) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828796) Then
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828810), True, True)).CellType = richCell : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828816), True, True)).Value = shownText
                Else
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828822), True, True)).CellType = util_Farpoint.TxtCellWordwrap : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828828), True, True)).Value = shownText
                End If

                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828834), True, True)).ColumnSpan = 2
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828840), True, True)).HorizontalAlignment = CellHorizontalAlignment.Left
                ' Top alignment keeps the start of a long body visible when the row is taller than
                ' one line.
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828846), True, True)).VerticalAlignment = CellVerticalAlignment.Top
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828852), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828864)

                ' aune is a form-level field, not a field of drMEMO, so either every memo gets the
                ' attachment row or none does.
                If aune Is Nothing Then
                Else
                    다음행확보(rowPos)

                    ' Written in the configured attachFont in black, right-aligned next to the
                    ' button cell.
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828870), True, True)).CellType = util_Farpoint.TxtCellWordwrap : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828876), True, True)).Font = attachFont : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828882), True, True)).ForeColor = Color.Black
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828888), True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828894), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828900)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828922), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828934)

                    Dim attachButton As New ButtonCellType
                    ' DirectCast requires aunf to be an Image or Nothing; any other type throws
                    ' InvalidCastException here and stops the whole build.
                    attachButton.Picture = DirectCast(aunf, System.Drawing.Image)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828942), True, True)).ColumnSpan = 1

                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828948), True, True)).CellType = attachButton
                    ' The cell note gives the button its hover text.
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828956), True, True)).Note = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828964)

                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828976), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                End If

                ' The closing row ends every memo. Because it is always the last row written for a
                ' memo or a reply, the trim at the end of the method removes one such row.
                다음행확보(rowPos)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828984), True, True)).Text = ""
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828990), True, True)).ColumnSpan = 2
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3828996), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829002), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829014)
                fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829022), True, True)).Text = ""

                drMEMO = Nothing
            Next

            ' DataView.Find at the image branch needs a sort order. It is set only when dt덧글 has
            ' rows; with an empty dt덧글, Find fails and that failure is caught there.
            If dt덧글.Rows.Count > 0 Then dt덧글.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829040)

            Dim replyIndex As Integer
            ' Replies are taken from auns in their stored order, after all memos, so they always
            ' appear below the last memo.
            For replyIndex = 0 To auns.Rows.Count - 1
                Dim drMEMO2 As DataRow
                drMEMO2 = auns.Rows(replyIndex)

                ' kindValue stays an Object, so the comparison below is late-bound against the
                ' fixed kind string.
                Dim kindValue As Object : kindValue = drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829058))

                ' This reply kind is written as two centred, two-column rows in black with no
                ' writer colour, body or attachment.
                If kindValue = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829070) Then
                    다음행확보(rowPos)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829080), True, True)).CellType = util_Farpoint.TxtCellWordwrap : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829086), True, True)).Font = auom : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829092), True, True)).ForeColor = Color.Black
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829098), True, True)).Text = CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829104)), String)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829118), True, True)).ColumnSpan = 2
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829124), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829130), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829142)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829152), True, True)).Text = ""

                    다음행확보(rowPos) : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829170), True, True)).Text = ""
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829176), True, True)).ColumnSpan = 2
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829182), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829188), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829200)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829208), True, True)).Text = ""

                Else
                    Dim colorIndex As Integer
                    ' Same colour lookup as for memos: a writer missing from a사번목록 is shown in
                    ' black.
                    colorIndex = System.Array.IndexOf(a사번목록, drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829226)))
                    Dim writerColor As Color
                    If colorIndex > -1 Then : writerColor = a사번색상(colorIndex) : Else : writerColor = Color.Black : End If

                    다음행확보(rowPos)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829236), True, True)).CellType = util_Farpoint.TxtCellWordwrap : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829242), True, True)).Font = auom : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829248), True, True)).ForeColor = writerColor
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829254), True, True)).Text = CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829260)), String)

                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829270), True, True)).ColumnSpan = 1
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829276), True, True)).HorizontalAlignment = CellHorizontalAlignment.Left

                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829282), True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829290), True, True)).Font = auol
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829298), True, True)).ForeColor = Color.Gray
                    ' The gray excerpt is extended with a second field of the reply row, so that
                    ' field must be convertible to text as well.
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829306), True, True)).Text = util.SUBS(CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829314)), String), 12, 5) & drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829328))
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829346), True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829354), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829366)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829376), True, True)).Text = ""

                    다음행확보(rowPos)

                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829394), True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    ' Reply bodies use attachFont, not the auoj font used for memo bodies, and are
                    ' always plain wrapping text.
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829400), True, True)).Font = attachFont : fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829406), True, True)).ForeColor = Color.Black
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829412), True, True)).Text = CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829418)), String)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829432), True, True)).ColumnSpan = 2
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829438), True, True)).HorizontalAlignment = CellHorizontalAlignment.Left
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829444), True, True)).VerticalAlignment = CellVerticalAlignment.Top
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829450), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829462)

                    ' The first six characters of the file field pick one of three button kinds;
                    ' any other value leaves the neighbouring cell empty.
                    Dim fileKind As String : fileKind = util.drLEFT(CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829468)), String), 6)
                    If fileKind = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829482) Then
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829498), True, True)).ColumnSpan = 1
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829504), True, True)).Text = CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829510)), String)
                        ' Two fields are copied into cells of the same row, so the button handler
                        ' can read them back from the grid.
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829524), True, True)).Text = CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829542)), String)

                        Dim downloadButton As New ButtonCellType
                        ' A download reply gets a text button in pink; there is no picture.
                        downloadButton.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829560) : downloadButton.TextColor = Color.Pink : downloadButton.WordWrap = True
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829572), True, True)).CellType = downloadButton
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829580), True, True)).Note = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829588)

                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829600), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    ElseIf fileKind = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829608) Then
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829624), True, True)).ColumnSpan = 1
                        ' The very large length asks util.SUBS for everything from position 8
                        ' onward, so no realistic value is cut short.
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829630), True, True)).Text = util.SUBS(CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829636)), String), 8, 10000000)
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829650), True, True)).Text = CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829668)), String)

                        ' One button cell type serves both outcomes of the Try: a picture when the
                        ' stored bytes load, a blue text button otherwise.
                        Dim imageButton As New ButtonCellType
                        Try
                            Dim img As Image : img = Nothing
                            ' Find returns -1 when no row of dt덧글 has the key; Item(-1) then
                            ' throws and the text fallback is used.
                            Dim rowid As Integer : rowid = dt덧글.DefaultView.Find(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829686)))
                            ' DirectCast needs the stored field to be a Byte array; a DBNull or
                            ' any other type throws and falls to the Catch.
                            Dim data() As Byte = DirectCast(dt덧글.DefaultView.Item(rowid)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829704)), Byte())
                            Dim mStream As New System.IO.MemoryStream(data, 0, data.Length)
                            Using (mStream)
                                mStream.Write(data, 0, data.Length)
                                mStream.Position = 0
                                ' The second argument asks Image.FromStream to apply any colour
                                ' management data embedded in the image.
                                Using src As Image = Image.FromStream(mStream, True)
                                    img = New Bitmap(src)
                                End Using
                            End Using

                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829718), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829730)
                            ' Picture, note and marker text are set only after the image has
                            ' loaded, so a failed load never leaves half-set picture state.
                            imageButton.Picture = DirectCast(img, System.Drawing.Image)
                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829738), True, True)).Note = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829746)
                        Catch ex As Exception

                            ' Any failure in the Try (key not found, field not bytes, data not an
                            ' image) ends here and shows a blue text button with its own note
                            ' instead.
                            imageButton.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829758) : imageButton.TextColor = Color.Blue : imageButton.WordWrap = True
                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829770), True, True)).Note = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829778)
                        End Try
                        ' Assigned after the Try so the cell becomes a button on both the success
                        ' path and the failure path.
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829790), True, True)).CellType = imageButton

                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829798), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    ElseIf fileKind = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829806) Then
                        ' The file text is shown after a fixed prefix for every reply of this
                        ' kind, whoever wrote it.
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829822), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829828) & util.SUBS(CType(drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829846)), String), 8, 10000000)

                        ' The green button is added only when config.xID equals the reply's writer
                        ' field; other users see the text without a button.
                        If config.xID = drMEMO2(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829860)) Then
                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829870), True, True)).ColumnSpan = 1

                            Dim ownerButton As New ButtonCellType
                            ownerButton.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829876) : ownerButton.TextColor = Color.Green : ownerButton.WordWrap = True
                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829888), True, True)).CellType = ownerButton
                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829896), True, True)).Note = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829904)

                            fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829916), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                        End If
                    Else
                        ' Unknown file kinds get an explicitly empty cell, so a cell on this row
                        ' never keeps stale text.
                        fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829924), True, True)).Text = ""
                    End If

                    ' Closing row for the reply, built the same way as the memo closing row.
                    다음행확보(rowPos)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829942), True, True)).Text = ""
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829948), True, True)).ColumnSpan = 2
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829954), True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829960), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829972)
                    fpS.Cells(rowPos, fp컬럼유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3829980), True, True)).Text = ""
                End If

                drMEMO2 = Nothing
            Next

            ' Shrinks the grid only when rows remain beyond the cursor, then always removes one
            ' more. For example, rowPos 9 with 20 rows gives 10 rows and then 9; rowPos 19 with 20
            ' rows skips the first step and also ends at 19. Either way the last row written, a
            ' closing row, is dropped.
            If rowPos < fpS.RowCount - 1 Then fpS.RowCount = rowPos + 1
            fpS.RowCount -= 1
            ' Called with a new sender and empty event arguments, after the row count is final, so
            ' whatever it does sees the trimmed grid.
            fp_SizeChanged(New Object, New EventArgs)
        End If
    End Sub


End Class
