Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports OpenNETCF.Win32
Imports System.Drawing.Printing
Imports dznet.dzOffice
Imports excel = Microsoft.Office.Interop.Excel
Imports stdole
Imports System.Drawing.Text
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Management
Imports BarcodeLib
Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the remarks text in two parts and joins them. xm starts from tb건명 and gets each
    ''' checked ck option appended; xn collects the ctm menu-item fields. xn is added after xm with
    ''' a separator, then the tb기타 text is added last, and trailing whitespace is trimmed.
    ''' </summary>
    Private Function F비고문구(ByVal sl As OleDbConnection) As String
        Dim xm, xn As String

        If d6(9692) Then
            xn += sj(1821918) + DBUtil.GuraeReadFast(sl, sj(1821932), mCust, False, False)
        Else
            xm = tb건명.Text
            xn = ""

            ' Each checked option appends a label from sj plus its value, so the order of these
            ' lines is the order in the output.
            If ck납품예정일.Checked Then xm = xm & sj(1821656) & util.DTOC4(dt납기.Value, False)
            If ck유효일.Checked Then xm = xm & sj(1821676) + util.DTOC4(dt유효.Value, False)
            If ck납품장소.Checked Then xm = xm & sj(1821692) + tb납품장소.Text
            ' The tb계약금 text has its trailing spaces dropped, is parsed by util.drVAL, is
            ' formatted with the config.xxPICGUM picture by util.TRG, and is trimmed so no padding
            ' stays inside the sentence.
            If ck계약금.Checked Then xm = xm & sj(1821710) + util.TRG(util.drVAL(tb계약금.Text.TrimEnd, True), config.xxPICGUM, sj(1821728)).Trim
            If ck중도금.Checked Then xm = xm & sj(1821734) + util.TRG(util.drVAL(tb중도금.Text.TrimEnd, True), config.xxPICGUM, sj(1821752)).Trim

            ' Every customer field is looked up by mCust through DBUtil.GuraeReadFast on the open
            ' connection sl. Each lookup is a separate call, and each one is made only when its
            ' menu item is checked.
            If ctm거래처전화.Checked Then xn += sj(1821758) + DBUtil.GuraeReadFast(sl, sj(1821772), mCust, False, False)
            If ctm거래처전화2.Checked Then xn += sj(1821782) + DBUtil.GuraeReadFast(sl, sj(1821798), mCust, False, False)
            If ctm거래처팩스.Checked Then xn += sj(1821810) + DBUtil.GuraeReadFast(sl, sj(1821824), mCust, False, False)
            If ctm거래처주소.Checked Then xn += sj(1821834) + DBUtil.GuraeReadFast(sl, sj(1821848), mCust, False, False)
            If ctm거래처이메일.Checked Then xn += sj(1821860) + DBUtil.GuraeReadFast(sl, sj(1821876), mCust, False, False)
            If ctm거래처휴대폰.Checked Then xn += sj(1821890) + DBUtil.GuraeReadFast(sl, sj(1821906), mCust, False, False)
            If ctm거래처담당.Checked Then xn += sj(1821918) + DBUtil.GuraeReadFast(sl, sj(1821932), mCust, False, False)
        End If

        ' These lines run in both branches above. The staff fields also require mSa > 0, so a zero
        ' or negative staff number leaves out every staff line.
        If ctm거래처관리코드.Checked Then xn += sj(1821944) + DBUtil.GuraeReadFast(sl, sj(1821962), mCust, False, False)
        If ctm사원명.Checked And mSa > 0 Then xn += sj(1821976) + config.SaName(sj(1821984)) & sj(1821992) + DBUtil.SaReadFast(sl, sj(1821998), mSa, True)
        If ctm사원전화.Checked And mSa > 0 Then xn += sj(1822010) + config.SaName(sj(1822018)) & sj(1822026) + DBUtil.SaReadFast(sl, sj(1822036), mSa, True)
        If ctm사원휴대폰.Checked And mSa > 0 Then xn += sj(1822046) + config.SaName(sj(1822054)) & sj(1822062) + DBUtil.SaReadFast(sl, sj(1822074), mSa, True)
        If ctm사원주소.Checked And mSa > 0 Then xn += sj(1822086) + config.SaName(sj(1822094)) & sj(1822102) + DBUtil.SaReadFast(sl, sj(1822112), mSa, True)
        ' The account line is added only when this sv공급자대체 lookup is non-empty. The text it
        ' appends comes from a second sv공급자대체 call with a different key.
        If ctm계좌번호.Checked And VatUtil.sv공급자대체(sj(1822124), "", "", False, 0) <> "" Then xn += sj(1822146) & VatUtil.sv공급자대체(sj(1822164), "", "", False, 0)
        If ctm사원비고.Checked And mSa > 0 Then xn += sj(1822186) + config.SaName(sj(1822194)) & sj(1822202) + DBUtil.SaReadFast(sl, sj(1822212), mSa, True)

        ' The separator goes in only when both parts have text. For example, xm "" and xn "X" give
        ' "X" with no leading separator.
        If xn <> "" Then
            If xm <> "" Then xm = xm + sj(1822224)
            xm = xm + xn
        End If

        ' tb기타1 and tb기타2 are always joined with the sj separator, even when one of them is empty.
        If ck기타.Checked Then
            If xm <> "" Then xm = xm + sj(1822230)
            xm = xm & tb기타1.Text + sj(1822236) + tb기타2.Text
        End If

        Return xm.TrimEnd

    End Function
    ''' <summary>
    ''' Fills the template sheet's header rows 2 to 6, copies the positive rows of Fps전표 below row
    ''' 8, and sorts them. It then inserts a subtotal after each run of equal column-2 values,
    ''' appends grand-total and tax rows, and either prints at once or shows frm인쇄 as a dialog.
    ''' </summary>
    Private Sub F정원특수서식()
        If d6(9696) Then
            Dim o As New 대용라벨_수주서
            Dim i As Integer

            frm인쇄.Text = sj(1822242)
            frm인쇄.Title = frm인쇄.Text
            frm인쇄.is견적서 = True
            frm인쇄.is외곽선 = False
            frm인쇄.is그리드 = False
            frm인쇄.is공급자인쇄 = False
            o.myDaeYongS.DefaultStyle.CellType = util_Farpoint.TxtCell

            ' util.prtASPACE pads each header line to width 45 before the closing text is added,
            ' so the column-0 labels line up.
            o.myDaeYongS.Cells(2, 0).Text = util.prtASPACE(sj(1822264) + mCustName, 45, sj(1822278)) & sj(1822284)
            o.myDaeYongS.Cells(3, 0).Text = util.prtASPACE(sj(1822290) + s기타1, 45, sj(1822308)) & sj(1822314)
            o.myDaeYongS.Cells(4, 0).Text = util.prtASPACE(sj(1822320) + s기타2, 45, sj(1822342)) & sj(1822348)
            o.myDaeYongS.Cells(5, 0).Text = util.prtASPACE(sj(1822354) + util.YEAR4(mDate) & sj(1822366) & util.YOIL(util.CTOD(mDate), False) & sj(1822372), 45, sj(1822378)) & sj(1822384)
            ' The header total is RSUMEX + RSUMVAT; for example, 100000 + 10000 is printed as
            ' 110000 in the xxPICGUM format.
            o.myDaeYongS.Cells(6, 0).Text = util.prtASPACE(sj(1822390) + util.TRG(RSUMEX + RSUMVAT, config.xxPICGUM, sj(1822400)) & sj(1822406), 45, sj(1822412)) & sj(1822418)
            o.myDaeYongS.Cells(2, 4).Text = VatUtil.sv공급자대체(sj(1822424), "", "", False, 0)
            o.myDaeYongS.Cells(3, 4).Text = VatUtil.sv공급자대체(sj(1822432), "", "", False, 0)
            o.myDaeYongS.Cells(4, 4).Text = sj(1822440) & VatUtil.sv공급자대체(sj(1822456), "", "", False, 0)
            o.myDaeYongS.Cells(5, 4).Text = sj(1822464) + VatUtil.sv공급자대체(sj(1822476), "", "", False, 0) & sj(1822484) & VatUtil.sv공급자대체(sj(1822500), "", "", False, 0)

            o.myDaeYongS.Columns(0, 5).HorizontalAlignment = CellHorizontalAlignment.Left
            o.myDaeYongS.Columns(6, 8).HorizontalAlignment = CellHorizontalAlignment.Right

            ' xa is the bold font given to every subtotal, grand-total and tax row below.
            Dim xa As New System.Drawing.Font(sj(1822508), 9, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))

            ' Row 8 receives the column-header captions, so the headings print as an ordinary row
            ' directly above the item rows, which start at row 9.
            For i = 0 To o.myDaeYongS.ColumnCount - 1
                o.myDaeYongS.Cells(8, i).Text = o.myDaeYongS.ColumnHeader.Cells(0, i).Text
            Next

            ' The filled template replaces frm인쇄.fpS, and the With block below works on
            ' frm인쇄.fp.Sheets(0).
            frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)
            frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(o.myDaeYongS))
            frm인쇄.c환경폭디폴트 = sj(1822518)
            frm인쇄.c환경줄디폴트 = sj(1822576)
            frm인쇄.c환경폰트디폴트 = sj(1822640)
            frm인쇄.is스킨 = False

            Dim aa As Integer
            Dim bb As String

            With frm인쇄.fp.Sheets(0)

                ' Only rows whose value in the f전표.pos column is greater than 0 are copied. bb is
                ' split, with util.SUBS(bb, 1, 8) going to column 2 (the group key) and the text
                ' from position 10 going to column 4.
                For i = 0 To Fps전표.RowCount - 1
                    aa = Fps전표.Cells(i, f전표.pos(sj(1822690), True, True)).Value
                    If aa > 0 Then
                        .RowCount += 1
                        Dim bkRow As Integer = .RowCount - 1
                        bb = Fps전표.Cells(i, f전표.pos(sj(1822702), True, True)).Text
                        .Cells(bkRow, 0).Text = Fps전표.Cells(i, f전표.pos(sj(1822710), True, True)).Text
                        .Cells(bkRow, 1).Text = Fps전표.Cells(i, f전표.pos(sj(1822718), True, True)).Text
                        .Cells(bkRow, 2).Text = util.SUBS(bb, 1, 8)
                        .Cells(bkRow, 3).Text = Fps전표.Cells(i, f전표.pos(sj(1822728), True, True)).Text
                        .Cells(bkRow, 4).Text = util.SUBS(bb, 10, 10000000)
                        .Cells(bkRow, 5).Text = Fps전표.Cells(i, f전표.pos(sj(1822736), True, True)).Text
                        .Cells(bkRow, 6).Text = Fps전표.Cells(i, f전표.pos(sj(1822744), True, True)).Text
                        .Cells(bkRow, 7).Text = Fps전표.Cells(i, f전표.pos(sj(1822752), True, True)).Text
                        .Cells(bkRow, 8).Text = Fps전표.Cells(i, f전표.pos(sj(1822760), True, True)).Text
                    End If
                Next

                ' Rows 0 to 8 belong to the template, so a count of 9 or less means no item was
                ' copied; a message is shown and nothing is printed.
                If .RowCount <= 9 Then
                    MsgBox(sj(1822768))
                    Exit Sub
                End If

                ' Column 0 is sorted descending, then columns 3, 4 and 5 ascending. Only rows from
                ' 9 on are sorted, so the header rows stay in place.
                Dim sortColumn(-1) As SortInfo
                ReDim Preserve sortColumn(3)
                sortColumn(0) = New SortInfo(0, False, Comparer.Default)
                sortColumn(1) = New SortInfo(3, True, Comparer.Default)
                sortColumn(2) = New SortInfo(4, True, Comparer.Default)
                sortColumn(3) = New SortInfo(5, True, Comparer.Default)
                .SortRows(9, frm인쇄.fpS.RowCount - 9, sortColumn)
                frm인쇄.SortRows사용했다 = True

                Dim mPart, nPart As String
                Dim mJukyo, nJukyo As String
                Dim sumEA, sumGum As Decimal

                mPart = ""
                mJukyo = ""

                ' The loop walks the rows from 9 and closes a group whenever column 2 changes.
                ' Example: rows 9 A, 10 A, 11 B. At i = 11, B differs from A, so a subtotal is
                ' inserted at 11 and B moves to 12. After B is summed, i becomes 13, past the last
                ' row, so the final subtotal is appended at 13. Grouping follows only adjacency
                ' after the sort led by column 0, so equal column-2 values that are not next to
                ' each other get separate subtotals.
                i = 9
                Do
                    nPart = .Cells(i, 2).Text
                    nJukyo = .Cells(i, 7).Text
                    If mPart <> nPart Then
                        If mPart <> "" Then
                            ' Rows.Add inserts the subtotal at i, pushing the new group's first
                            ' row down to i + 1. The i += 1 below moves onto that row before it is
                            ' summed.
                            .Rows.Add(i, 1)
                            .Rows(i).Font = xa
                            .Cells(i, 3).Text = sj(1822792)
                            .Cells(i, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                            .Cells(i, 6).Text = util.TRA(sumEA, config.xxPICEA, sj(1822804), -1, -1)
                            ' Column 7 of a subtotal repeats the column-7 text of the group's
                            ' first row.
                            .Cells(i, 7).Text = mJukyo
                            .Cells(i, 8).Text = util.TRA(sumGum, config.xxPICGUM, sj(1822810), -1, -1)
                            i += 1
                        End If
                        mPart = nPart
                        mJukyo = nJukyo
                        sumEA = 0
                        sumGum = 0
                    End If
                    ' Quantities (column 6) and amounts (column 8) are parsed back from the
                    ' displayed text with util.drVAL.
                    sumEA += util.drVAL(.Cells(i, 6).Text, True)
                    sumGum += util.drVAL(.Cells(i, 8).Text, True)
                    i += 1
                    ' Reaching past the last row appends the last group's subtotal and ends the
                    ' loop. The loop body runs at least once because more than 9 rows are
                    ' guaranteed here.
                    If i > .RowCount - 1 Then
                        .RowCount += 1
                        i = .RowCount - 1
                        .Rows(i).Font = xa
                        .Cells(i, 3).Text = sj(1822816)
                        .Cells(i, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                        .Cells(i, 6).Text = util.TRA(sumEA, config.xxPICEA, sj(1822828), -1, -1)
                        .Cells(i, 7).Text = mJukyo
                        .Cells(i, 8).Text = util.TRA(sumGum, config.xxPICGUM, sj(1822834), -1, -1)
                        Exit Do
                    End If
                Loop

                ' The grand total shows RSUMEXEA and RSUMEX as passed in, not a sum of the
                ' subtotal rows above.
                .RowCount += 1
                i = .RowCount - 1
                .Rows(i).Font = xa
                .Cells(i, 3).Text = sj(1822840)
                .Cells(i, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(i, 6).Text = util.TRA(RSUMEXEA, config.xxPICEA, sj(1822848), -1, -1)
                .Cells(i, 8).Text = util.TRG(RSUMEX, config.xxPICGUM, sj(1822854))

                ' The tax row fills only column 8, with RSUMVAT.
                .RowCount += 1
                i = .RowCount - 1
                .Rows(i).Font = xa
                .Cells(i, 3).Text = sj(1822860)
                .Cells(i, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(i, 8).Text = util.TRG(RSUMVAT, config.xxPICGUM, sj(1822870))

                ' LineBorder flags are left, top, right and bottom. Row 7 gets only a bottom line,
                ' which closes off the header area.
                .Cells(7, 0, 7, o.myDaeYongS.ColumnCount - 1).Border = New LineBorder(Color.Black, 1, False, False, False, True)

                ' Columns 1 onward from row 8 get right and bottom lines, and column 0 also gets a
                ' left line, which together form the item grid.
                .Cells(8, 1, .RowCount - 1, .ColumnCount - 1).Border = New LineBorder(Color.Black, 1, False, False, True, True)
                .Cells(8, 0, .RowCount - 1, 0).Border = New LineBorder(Color.Black, 1, True, False, True, True)
            End With

            ' is즉시인쇄 chooses between sending the sheet straight to frm인쇄.F즉시인쇄 and showing frm인쇄 modally.
            If is즉시인쇄 Then
                frm인쇄.F즉시인쇄()
            Else
                frm인쇄.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the checkbox state through util.cfg as 1 or 0. Changes made while is로드완료 is False are
    ''' not stored.
    ''' </summary>
    Private Sub ck납품예정일_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck납품예정일.CheckedChanged
        If is로드완료 = False Then Exit Sub

        If ck납품예정일.Checked Then
            util.cfg(sj(1822876), 1)
        Else
            util.cfg(sj(1822894), 0)
        End If

    End Sub

End Class
