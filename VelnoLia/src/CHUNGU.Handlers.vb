Imports dBASE
Imports dBASE.file
Imports dBASE.zz
Imports dBASE.cfg
Imports dBASE.runz
Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

    Private byq As String
    Private byr As String
    ''' <summary>
    ''' 매출금액합계 and 매출부가세합계 are always added together: the sum goes into the last sheet's first total line
    ''' and into the grand total.
    ''' </summary>
    Private 매출금액합계 As Decimal
    Private 매출부가세합계 As Decimal
    Private bzb As Decimal
    Private bzd As Decimal
    Private bzf As Decimal
    ''' <summary>
    ''' 인쇄창 is the print-preview window that cci builds and shows; it holds the workbook whose
    ''' sheets become the pages.
    ''' </summary>
    Private 인쇄창 As frmPRINT
    Private cbf As frmPRINT
    ''' <summary>
    ''' 머리행테두리 borders header row 11 on the template; cbo borders each row that closes a group.
    ''' </summary>
    Private 머리행테두리 As FarPoint.Win.ComplexBorder
    Private cbo As FarPoint.Win.ComplexBorder

    Private Sub CHUNGU_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub


    ''' <summary>
    ''' Together with the next handler this keeps one rule: showing the account number always
    ''' implies showing the receivable total.
    ''' </summary>
    Private Sub ck미수금합계출력_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ck미수금합계출력.CheckedChanged
        If ck미수금합계출력.Checked = False Then ck계좌번호표시.Checked = False
    End Sub
    Private Sub ck계좌번호표시_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ck계좌번호표시.CheckedChanged
        If ck계좌번호표시.Checked = True Then ck미수금합계출력.Checked = True
    End Sub


    Private Sub cci()
        If drVb("2011년까지는 사용함.") Then Exit Sub
        ' Printing stops unless both DLLs are in the startup folder; the cursor is reset because
        ' the caller may have set a wait cursor.
        If System.IO.File.Exists(Application.StartupPath + "\" + "FileMakeNo4.dll") = False Or System.IO.File.Exists(Application.StartupPath + "\" + "Interop.ADOX.dll") = False Then
            Cursor = Cursors.Arrow
            MsgBox("출력할 수 없습니다" + Chr(13) + "A/S를 요청해 주세요.") : Exit Sub

        End If

        ' ReDim Preserve pads the array to two entries, so a single-line svCOMPB4 still gives a
        ' valid aGumun(1) (Nothing) instead of an index error.
        Dim aGumun() As String = Split(svCOMPB4, vbCrLf) : ReDim Preserve aGumun(1)
        Dim mGumun As String
        ' Yes prints the first line of svCOMPB4 at the page foot (row 45), No prints the second.
        If MsgBox("회사는 '" + aGumun(0) + "' 에서 출력합니까?  " + aGumun(1), MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            mGumun = aGumun(0)
        Else
            mGumun = aGumun(0 + 1)
        End If


        If F청구내역채우기() = False Then Cursor = Cursors.Arrow : Exit Sub

        Dim fp0 As New FarPoint.Win.Spread.SheetView
        인쇄창 = New frmPRINT
        인쇄창.fp.OpenExcel(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214406))


        인쇄창.p이메일거래처 = mCust
        인쇄창.p상호 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214436), mCust, False, False)
        인쇄창.p휴대폰 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214448), mCust, False, False)
        인쇄창.c팩스번호 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214460), mCust, False, False)

        Dim spIN As FarPoint.Win.Spread.SheetView = 인쇄창.fp.Sheets(0)
        spIN.Protect = True : spIN.DefaultStyle.Locked = True : spIN.DefaultStyle.CellType = TxtCell
        spIN.RowCount = 46 : spIN.ColumnCount = 8
        ' Sheet column 0 is a margin and data fills columns 1 to 7, so spFIELD must have exactly
        ' seven entries (upper bound 6).
        If spIN.ColumnCount - 1 <> cbf.spFIELD.GetUpperBound(0) + 1 Then Cursor = Cursors.Arrow : MsgBox("지금 FORM에서는 " + (cbf.spFIELD.GetUpperBound(0) + 1).ToString + "개의 필드 받아 인쇄하기가 됩니다.", MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214518)) : 인쇄창.Dispose() : Exit Sub

        Dim PicCell As New FarPoint.Win.Spread.CellType.ImageCellType
        ' The image spans rows 4 to 9 and columns 4 to 7.
        spIN.Cells(4, 4).ColumnSpan = 4 : spIN.Cells(4, 4).RowSpan = 6
        spIN.Cells(4, 4).CellType = PicCell
        spIN.Cells(4, 4).Value = Image.FromFile(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214534))
        spIN.Cells(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

        spIN.Cells(12, 1, spIN.RowCount - 1, spIN.ColumnCount - 1).CellType = TxtCell


        spIN.Cells(11, 1, 11, spIN.ColumnCount - 1).Border = 머리행테두리
        spIN.Cells(45, 1).CellType = TxtCell : spIN.Cells(45, 1).Text = mGumun


        spIN = Nothing

        ' The formatted first sheet is cloned before any data is written, so every later page
        ' starts from the same blank layout.
        fp0 = fpClone(인쇄창.fp.Sheets(0)) '원본

        ' Removing from the end keeps the lower indexes valid; only sheet 0 remains to receive the
        ' first page.
        For i As Integer = 인쇄창.fp.Sheets.Count - 1 To 1 Step -1
            인쇄창.fp.Sheets.RemoveAt(i)
        Next


        Dim iSH As Integer = -1, iRO As Integer
        Dim iR As Integer, iC As Integer
        ' Data rows run from 12 to 40, since row 41 wraps back to 12, giving 29 rows per page;
        ' rows 42 to 44 are left for the totals.
        Dim GroupR1 As Integer = 12, GroupR2 As Integer = 41

        Dim GroupSumCURR As Decimal
        Dim mGroup_CompareFieldCURR, mGroup_CompareFieldNEXT As String

        iRO = GroupR1

        ' Seeded only when rows exist; with no rows the loop is skipped and sheet 0 is still
        ' labelled and totalled below.
        If cbf.fpS.RowCount > 0 Then mGroup_CompareFieldCURR = cbf.fpS.Cells(0, cbf.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214560), True)).Text

        For iR = 0 To cbf.fpS.RowCount - 1
            ' A page starts on the first row and after every wrap: sheet 0 is reused at first,
            ' later pages are fresh template clones.
            If iRO = GroupR1 Then
                If iSH <> -1 Then
                    인쇄창.fp.Sheets.Add(fpClone(fp0))
                End If
                iSH = iSH + 1
                With 인쇄창.fp.Sheets(iSH)

                    .Cells(3, 1).CellType = TxtCell
                    If ck기간표시.Checked Then
                        .Cells(3, 1).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214578) + YEAR4(byq) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214588) + YEAR4(byr)
                    Else
                        .Cells(3, 1).Text = ""
                    End If

                    .Cells(4, 1).CellType = TxtCell
                    .Cells(4, 1).Text = lb거래처.Text


                End With
            End If
            With 인쇄창.fp.Sheets(iSH)
                For iC = 0 To cbf.spFIELD.GetUpperBound(0)
                    .Cells(iRO, iC + 1).CellType = TxtCell
                    .Cells(iRO, iC + 1).HorizontalAlignment = cbf.fpS.Cells(iR, iC).HorizontalAlignment
                    .Cells(iRO, iC + 1).Text = cbf.fpS.Cells(iR, iC).Text.Trim
                Next iC
                ' The last column's amount is added to the running group sum and then blanked, so
                ' only the row that closes a group shows a figure; amounts 100 and 250 in one
                ' group give a blank and then 350.
                GroupSumCURR = GroupSumCURR + drVAL(.Cells(iRO, .ColumnCount - 1).Text, True)
                .Cells(iRO, .ColumnCount - 1).Text = ""

            End With

            If iR < cbf.fpS.RowCount - 1 Then mGroup_CompareFieldNEXT = cbf.fpS.Cells(iR + 1, cbf.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214594), True)).Text
            ' On the final row OrElse short-circuits, so the stale NEXT value is never compared;
            ' otherwise a change in the key ends the group.
            If iR = cbf.fpS.RowCount - 1 OrElse mGroup_CompareFieldCURR <> mGroup_CompareFieldNEXT Then
                인쇄창.fp.Sheets(iSH).Cells(iRO, 1, iRO, 인쇄창.fp.Sheets(iSH).ColumnCount - 1).Border = cbo
                인쇄창.fp.Sheets(iSH).Cells(iRO, 인쇄창.fp.Sheets(iSH).ColumnCount - 1).Text = TRG(GroupSumCURR, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214612))

                mGroup_CompareFieldCURR = mGroup_CompareFieldNEXT
                ' Resetting the sum here starts the next group at zero, even when the group
                ' continues across a page break.
                iC = 0
                GroupSumCURR = 0
            End If

            ' Example: with 30 rows, rows 0 to 28 fill sheet 1 and row 29 opens sheet 2 at row 12.
            iRO = iRO + 1
            iC = iC + 1
            If iRO = GroupR2 Then iRO = GroupR1
        Next

        Dim lGubunSum As Decimal
        ' This balance is combined with 매출금액합계 and 매출부가세합계: their sum is the figure on every page and the
        ' last sheet's grand total.
        lGubunSum = bzb - bzf + bzd

        For iSH = 0 To 인쇄창.fp.Sheets.Count - 1
            With 인쇄창.fp.Sheets(iSH)
                .SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214618) + (iSH + 1).ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214632) + 인쇄창.fp.Sheets.Count.ToString

                .Cells(3, 7).CellType = TxtCell : .Cells(3, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                ' Page receives the one-based sheet number before the call and is reset to 0 after
                ' the loop.
                Page = iSH + 1 : .Cells(3, 7).Text = F인쇄시각(인쇄창.fp.Sheets.Count)

                .Cells(8, 2).CellType = TxtCell : .Cells(8, 2).Formula = ""
                .Cells(8, 2).Text = TRG(lGubunSum + 매출금액합계 + 매출부가세합계, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214638)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214644)

                ' Only the last sheet gets the three-line total block: 매출금액합계 plus 매출부가세합계, the balance,
                ' and their sum.
                If iSH = 인쇄창.fp.Sheets.Count - 1 Then
                    .Cells(42, 7, 44, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                    .Cells(42, 7).Text = TRG(매출금액합계 + 매출부가세합계, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214650)).Trim
                    .Cells(43, 7).Text = TRG(lGubunSum, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214656)).Trim
                    .Cells(44, 7).Text = TRG(lGubunSum + 매출금액합계 + 매출부가세합계, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214662)).Trim '합계
                End If
            End With
        Next

        Page = 0 : 인쇄창.is그대로찍기모드 = True : 인쇄창.is계산서 = True : 인쇄창.is인쇄일시표시 = False

        인쇄창.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214668)


        ' When the config value is 0 the preview opens as a child of n메인폼; otherwise it is a
        ' separate top-level window.
        Cursor = Cursors.Arrow : If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214686), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214702), "") = 0 Then 인쇄창.MdiParent = n메인폼
        al독립폼.Add(New Object() {인쇄창, ""})
        인쇄창.Show()
    End Sub
End Class
