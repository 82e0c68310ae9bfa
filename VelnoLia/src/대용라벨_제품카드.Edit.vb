Option Explicit Off
Option Strict Off

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' A form that shows one product's card on the sheet myFps, where cells hold captions, prices and
''' model rows; the public p fields carry the product in, and p비고3 carries the edited texts back
''' out. Setup runs 용도선택, which calls 항목선언 and then 자료보여주기. 자료보여주기 runs again whenever the mode
''' changes or the shown data must be refreshed. Printing sends myFps as the first page and clones
''' of myFpS을, filled from eItems2, as the pages after it.
''' </summary>
Public Class 대용라벨_제품카드
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' a대분류코드 runs parallel to cb대분류's items: the selected index picks the code shown next to the
    ''' name.
    ''' </summary>
    Public a대분류코드() As Integer, a대분류명() As String
    Public p대분류코드 As Integer
    Public p품목코드 As Integer
    Public p관리코드 As String
    Public p품명 As String
    Public p규격 As String
    Public p비고 As String
    Public p비고2 As String
    ''' <summary>
    ''' p비고3 holds 25 fixed 40-character fields of captions and texts. Field i spans characters
    ''' (i-1)*40+1 to i*40, so field 20 is characters 761 to 800.
    ''' </summary>
    Public p비고3 As String

    ''' <summary>
    ''' 자료보여주기 re-reads these prices from the cells before reformatting them, so after editing the
    ''' cells, not these fields, hold the current values.
    ''' </summary>
    Public p소비가, p입고가 As Decimal
    Public p출고A가, p출고B가 As Decimal
    Public p출고C가, p출고D가 As Decimal
    Public p출고E가, p출고F가 As Decimal
    Public p출고G가, p출고H가 As Decimal

    Public dt부품수정 As DataTable

    ''' <summary>
    ''' Mode 1, 2 or 3, taken from cb용도's index plus one. It picks the caption column, the lock
    ''' layout, the config key, the queries and the totals formula.
    ''' </summary>
    Dim m당신용도 As Integer

    Dim eForm As frmPRINT
    Dim eSanText As String
    Dim eFilename2 As String
    Dim eFilename As String
    ''' <summary>
    ''' eSanText is the layout string saved for each mode. eSANesc is its part from character 19 on,
    ''' holding the column widths and the tb여백주기 value.
    ''' </summary>
    Dim eSANesc As String

    Dim eFont1 As System.Drawing.Font

    ''' <summary>
    ''' eItems2 collects model rows past the 18th shown on the card, and F인쇄 spreads them over later
    ''' pages, 44 per page. mem_Lists holds (row, column) pairs in Enter-key order. eItems holds 13
    ''' caption rows, each with one default per mode.
    ''' </summary>
    Dim eItems2 As ArrayList
    Dim mem_Lists As ArrayList
    Dim eItems As ArrayList

    ''' <summary>
    ''' sArr(1) to sArr(25) mirror the 25 fields of p비고3, and index 0 is not used.
    ''' </summary>
    Dim sArr() As String

    ''' <summary>
    ''' Stays False until 용도선택 finishes, so cb용도 changes made during setup do not trigger a reload.
    ''' </summary>
    Dim sUSE As Boolean

    ''' <summary>
    ''' Sets up the card: it locks every cell and unlocks the input ranges, then fills the header
    ''' and price cells from the p fields. It splits p비고3 into sArr, and any blank field falls back
    ''' to the mode's default caption. It then registers the Enter order and fonts, runs 자료보여주기 and
    ''' loads the photo. cb용도 must have a selection, because m당신용도 - 1 indexes the caption columns
    ''' of eItems.
    ''' </summary>
    Private Sub 용도선택(ByVal a As Object, ByVal b As System.EventArgs)
        m당신용도 = cb용도.SelectedIndex + 1
        myFps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        myFps.SelectionUnit = CType(1, FarPoint.Win.Spread.Model.SelectionUnit)
        myFps.DefaultStyle.CellType = util_Farpoint.TxtCell
        myFps.DefaultStyle.Locked = True
        myFps.Cells(6, 2, 10, 2).Locked = False
        myFps.Cells(8, 4, 8, 4).Locked = False
        myFps.Cells(9, 3, 10, 3).Locked = False

        myFps.Cells(12, 1, 12, 3).Locked = False
        myFps.Cells(14, 1, 14, 3).Locked = False
        myFps.Cells(13, 3).Locked = False

        myFps.Cells(15, 2, 23, 2).Locked = False
        myFps.Cells(22, 1).Locked = False
        myFps.Cells(23, 2, 23, 2).Locked = False

        Dim sText As String

        myFps.Cells(0, 0).ColumnSpan = myFps.ColumnCount

        myFps.Cells(9, 2, 10, 2).HorizontalAlignment = CellHorizontalAlignment.Center
        myFps.Cells(12, 1, 12, 4).HorizontalAlignment = CellHorizontalAlignment.Center
        myFps.Cells(14, 1, 14, 4).HorizontalAlignment = CellHorizontalAlignment.Center

        ' The company name replaces the title cell only when it differs from the fixed company
        ' value compared here.
        If config.svCOMPANY <> "lanleno(주)" Then myFps.Cells(2, 0).Text = config.svCOMPANY
        myFps.Cells(3, 0).Text = config.svCOMPANY.Trim & "  전화 : " & config.svCOMPTEL.Trim & "  팩스 : " & config.svCOMPFAX.Trim

        myFps.Cells(4, 5).Text = "입고일자 및 번호 : " & DTOC4(config.x가상시계, False)

        myFps.Cells(5, 2).Text = cb대분류.Text
        myFps.Cells(23, 4).Text = cb품목구분.Text

        sText = "단위있음"

        myFps.Cells(9, 2).Text = TRA(p소비가, sText, "", -1, -1).Trim
        myFps.Cells(10, 2).Text = TRA(p입고가, sText, "", -1, -1).Trim

        myFps.Cells(12, 1).Text = TRA(p출고A가, sText, "", -1, -1).Trim
        myFps.Cells(12, 2).Text = TRA(p출고B가, sText, "", -1, -1).Trim
        ' A zero C price is shown as the value 1, formatted the same way, instead of zero.
        If p출고C가 = 0 Then myFps.Cells(12, 3).Text = TRA(1, sText, "", -1, -1).Trim Else myFps.Cells(12, 3).Text = TRA(p출고C가, sText, "", -1, -1).Trim
        myFps.Cells(12, 4).Text = TRA(p출고D가, sText, "", -1, -1).Trim

        myFps.Cells(14, 1).Text = TRA(p출고E가, sText, "", -1, -1).Trim
        myFps.Cells(14, 2).Text = TRA(p출고F가, sText, "", -1, -1).Trim
        myFps.Cells(14, 3).Text = TRA(p출고G가, sText, "", -1, -1).Trim
        myFps.Cells(14, 4).Text = TRA(p출고H가, sText, "", -1, -1).Trim

        Dim i As Integer
        ' Field i is the 40-character slice starting at (i-1)*40+1. For example, field 3 is
        ' characters 81 to 120, which bt저장 fills from cell (8,3).
        For i = 1 To 25
            sArr(i) = SUBS(p비고3, (i - 1) * 40 + 1, 40).Trim
        Next

        eItems.Add(New String() {"품명", "소비자가", "입고가"})
        eItems.Add(New String() {"부착부품종류", "부재번호", "규격"})
        eItems.Add(New String() {"고객명", "대용여백주기", ""})
        eItems.Add(New String() {"출고일자", "대용높이", "대용넓이"})

        eItems.Add(New String() {"차종", "", ""})
        eItems.Add(New String() {"품번", "품명", "사이즈"})

        eItems.Add(New String() {"생산공장", "", ""})
        eItems.Add(New String() {"관리공장", "", ""})
        eItems.Add(New String() {"대표번호", "", ""})

        eItems.Add(New String() {"거래은행", "", ""})
        eItems.Add(New String() {"상        호", "", ""})
        eItems.Add(New String() {"대  표     명", "", ""})
        eItems.Add(New String() {"사  업  자", "", ""})

        ' eItems(i) supplies the default for sArr(i+2), so the 13 rows cover sArr(2) to sArr(14).
        ' A field saved non-blank keeps the user's text.
        For i = 0 To eItems.Count - 1
            If sArr(i + 2).Trim = "" Then
                sArr(i + 2) = eItems(i)(m당신용도 - 1)
            End If
        Next

        ' These placements must mirror the order in which bt저장 writes the fields, or captions
        ' would move to other cells on the next load. For example, sArr(24) and sArr(25) go to
        ' rows 19 and 20 and are saved last.
        myFps.Cells(8, 1).Text = sArr(2)
        myFps.Cells(8, 3).Text = sArr(3)

        For i = 1 To 4
            myFps.Cells(11, i).Text = sArr(3 + i)
        Next

        For i = 1 To 4
            myFps.Cells(13, i).Text = sArr(7 + i)
        Next

        For i = 1 To 3
            myFps.Cells(17 + i, 1).Text = sArr(11 + i)
        Next

        myFps.Cells(8, 2).Text = sArr(15)
        myFps.Cells(8, 4).Text = sArr(16)
        myFps.Cells(9, 3).Text = sArr(17)
        myFps.Cells(10, 3).Text = sArr(18)

        myFps.Cells(15, 2).Text = sArr(19)

        myFps.Cells(18, 2).Text = sArr(20)
        myFps.Cells(19, 2).Text = sArr(24)

        myFps.Cells(20, 2).Text = sArr(25)
        myFps.Cells(21, 2).Text = sArr(21)
        myFps.Cells(22, 2).Text = sArr(22)
        myFps.Cells(23, 2).Text = sArr(23)

        ' Height 0 hides row 0 both on screen and in print.
        myFps.Rows(0).Height = 0

        항목선언()
        자료보여주기()

        '=== 사진파일 취득
        Dim filePath As String = util.cfgRead("실행폴더", "", "").Trim
        ' The folder setting is joined directly to the code, so it must end with a path separator.
        ' For example, folder "img\" and code "A1" give "img\A1.jpg".
        Dim fileName As String = filePath & p관리코드 & ".jpg"

        '=== 사진파일존재유무
        If System.IO.File.Exists(fileName) Then
            ' A failing load shows the error and leaves row 26 without a photo, and the rest of
            ' the setup still completes.
            Try
                ' The PictureBox only serves to read the file into an Image for the image cell.
                Dim pb As New PictureBox
                pb.ImageLocation = fileName
                pb.Load()
                '화면 표시
                util_Farpoint.ImgCell.Style = RenderStyle.Normal
                myFps.Cells(26, 0).CellType = util_Farpoint.ImgCell
                myFps.Cells(26, 0).Value = pb.Image
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' A cb용도 change reloads the card only from this point on.
        sUSE = True

    End Sub

    ''' <summary>
    ''' Sends the card through the same preview as printing, in e-mail mode. When ck작업지시서 is
    ''' unchecked, the right-hand model area and three texts are blanked for output; afterwards
    ''' fixed captions are written back and 자료보여주기 refills the rest. The memo and photo rows are not
    ''' hidden on this path.
    ''' </summary>
    Private Sub bt메일_Click(sender As System.Object, e As System.EventArgs) Handles bt메일.Click
        ' Keeps the texts of (8,4), (10,2), (10,3) and (16,2) to (16,4), which the blanking below
        ' would otherwise lose.
        Dim 비고 As New ArrayList
        비고.Add(myFps.Cells(8, 4).Text)
        비고.Add(myFps.Cells(10, 2).Text)
        비고.Add(myFps.Cells(16, 2).Text)
        비고.Add(myFps.Cells(10, 3).Text)
        비고.Add(myFps.Cells(16, 3).Text)
        비고.Add(myFps.Cells(16, 4).Text)

        If Not ck작업지시서.Checked Then
            myFps.Cells(5, 5, myFps.RowCount - 1, myFps.ColumnCount - 1).Text = ""
            myFps.Cells(8, 3, 8, 4).Text = ""
            myFps.Cells(10, 0, 10, 4).Text = ""
            myFps.Cells(16, 2, 16, 4).Text = ""
        End If

        ' The preview is modal, so the restoring steps run only after it closes.
        F인쇄(True)

        ' Cells (8,3) and (10,0) get fixed captions back, not their earlier text.
        If Not ck작업지시서.Checked Then
            myFps.Cells(8, 3).Text = "금액표"
            myFps.Cells(8, 4).Text = 비고(0)
            myFps.Cells(10, 0).Text = "세  액   표"
            myFps.Cells(10, 2).Text = 비고(1)
            myFps.Cells(16, 2).Text = 비고(2)
            myFps.Cells(10, 3).Text = 비고(3)
            myFps.Cells(16, 3).Text = 비고(4)
            myFps.Cells(16, 4).Text = 비고(5)
            자료보여주기()
        End If
    End Sub


    ''' <summary>
    ''' Prints with the memo row and the photo row hidden unless their boxes are checked, and makes
    ''' both rows visible again once the preview closes. The blank-and-restore steps are the same as
    ''' in the e-mail path.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt인쇄.Click
        Dim 비고 As New ArrayList
        비고.Add(myFps.Cells(8, 4).Text)
        비고.Add(myFps.Cells(10, 2).Text)
        비고.Add(myFps.Cells(16, 2).Text)
        비고.Add(myFps.Cells(10, 3).Text)
        비고.Add(myFps.Cells(16, 3).Text)
        비고.Add(myFps.Cells(16, 4).Text)

        If Not ck작업지시서.Checked Then
            myFps.Cells(5, 5, myFps.RowCount - 1, myFps.ColumnCount - 1).Text = ""
            myFps.Cells(8, 3, 8, 4).Text = ""
            myFps.Cells(10, 0, 10, 4).Text = ""
            myFps.Cells(16, 2, 16, 4).Text = ""
        End If

        If Not ck메모인쇄.Checked Then myFps.Rows(25).Visible = False
        If Not ck사진인쇄.Checked Then myFps.Rows(26).Visible = False

        F인쇄(False)

        ' Both rows are restored every time, so the screen always shows them after printing.
        myFps.Rows(25).Visible = True
        myFps.Rows(26).Visible = True

        If Not ck작업지시서.Checked Then
            myFps.Cells(8, 3).Text = "금액표"
            myFps.Cells(8, 4).Text = 비고(0)
            myFps.Cells(10, 0).Text = "세  액   표"
            myFps.Cells(10, 2).Text = 비고(1)
            myFps.Cells(16, 2).Text = 비고(2)
            myFps.Cells(10, 3).Text = 비고(3)
            myFps.Cells(16, 3).Text = 비고(4)
            myFps.Cells(16, 4).Text = 비고(5)
            자료보여주기()
        End If
    End Sub

    ''' <summary>
    ''' Builds the print job: page one is myFps shown inside myFp, and later pages are clones of the
    ''' template myFpS을 filled from eItems2. frmPREVIEW shows them modally. Page numbering goes
    ''' through the shared config fields PageStart, PageEnd and TotalPage.
    ''' </summary>
    Public Sub F인쇄(ByVal is이메일 As Boolean)
        Dim i, j As Integer
        Dim eForm As New cl제품카드인쇄
        eForm.is이메일 = is이메일

        Dim eForm2 As New frmPREVIEW
        eForm2.is이메일 = is이메일

        eForm.n대용여백주기 = drVAL(tb여백주기.Text, True)


        ' The on-screen control itself is reused, so its sheet list is cleared and only myFps is
        ' put back.
        eForm.Fp갑 = Me.myFp
        eForm.Fp갑.Sheets.Clear()
        eForm.Fp갑.Sheets.Add(myFps)

        Dim spI As FarPoint.Win.Spread.SheetView     '인쇄용 시트
        Dim pInfo As FarPoint.Win.Spread.PrintInfo   '프린트정보

        '첫 페이지 설정
        spI = eForm.Fp갑.Sheets(0)
        pInfo = spI.PrintInfo
        ' The card page prints without row or column headers.
        With pInfo
            .ShowColumnHeaders = False
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
        End With
        pInfo = Nothing
        spI = Nothing

        '두번째 페이지 설정
        eForm.Fp을 = Me.myFp을
        ' Cleared on each run so pages from an earlier print do not pile up. When there are no
        ' extra pages it stays empty and TotalPage stays 1.
        eForm.Fp을.Sheets.Clear()

        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = 1

        '페이지 추가
        Dim row수 As Decimal
        ' The number of pages is the item count divided by 44, rounded up. For example, 50 items
        ' give 1.136, so 2 pages and TotalPage 3, while 44 items give exactly 1 page.
        If ck작업지시서.Checked AndAlso eItems2.Count > 0 Then
            row수 = eItems2.Count / 44
            If row수 > Int(row수) Then
                row수 = Int(row수) + 1
            Else
                row수 = Int(row수)
            End If


            config.TotalPage = row수 + 1

            For j = 1 To row수
                ' Each page is a fresh copy of myFpS을, so the template itself is never filled.
                eForm.Fp을.Sheets.Add(fpUTIL.fpClone(myFpS을)) '페이지 복사하여 추가
            Next
        End If


        Dim q2, q3, q4 As Integer
        ' q2 is the running index into eItems2 across all pages, so page two starts where page one
        ' stopped.
        q2 = -1

        For j = 0 To eForm.Fp을.Sheets.Count - 1

            With eForm.Fp을.Sheets(j)
                .Rows(0).Height = 0

                With .PrintInfo
                    .ShowColumnHeaders = False
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                End With

                ' Column widths follow the card page, so the columns of the later pages line up
                ' with it.
                For i = 0 To eForm.Fp갑.Sheets(0).ColumnCount - 1
                    eForm.Fp을.Sheets(j).Columns(i).Width = eForm.Fp갑.Sheets(0).Columns(i).Width
                Next

                ' The row 6 headings in the card's columns 5 to 10 become row 3 of every later
                ' page.
                For i = 5 To 10
                    eForm.Fp을.Sheets(j).Cells(3, i).Text = eForm.Fp갑.Sheets(0).Cells(6, i).Text
                Next

                ' Card rows 4 to 7 in column 2 are copied to rows 2 to 5 of each page. The model
                ' columns are all left-aligned in mode 1; in modes 2 and 3 columns 7 to 10 are
                ' right-aligned.
                For i = 5 To 8

                    eForm.Fp을.Sheets(j).Cells(i - 3, 2).Text = eForm.Fp갑.Sheets(0).Cells(i - 1, 2).Text

                    Select Case m당신용도
                        Case 1
                            eForm.Fp을.Sheets(j).Columns(5, 8).HorizontalAlignment = CellHorizontalAlignment.Left

                        Case 2
                            eForm.Fp을.Sheets(j).Columns(5, 6).HorizontalAlignment = CellHorizontalAlignment.Left
                            eForm.Fp을.Sheets(j).Columns(7, 10).HorizontalAlignment = CellHorizontalAlignment.Right

                        Case Else
                            eForm.Fp을.Sheets(j).Columns(5, 6).HorizontalAlignment = CellHorizontalAlignment.Left
                            eForm.Fp을.Sheets(j).Columns(7, 10).HorizontalAlignment = CellHorizontalAlignment.Right

                    End Select

                Next

                ' Rows 4 to 47 are the 44 item rows of a page, which matches the divisor above.
                ' Column 5 is emptied before filling.
                For i = 22 To 65
                    .Cells(i - 18, 5).Text = ""
                Next

                For i = 22 To 65

                    q2 = q2 + 1
                    ' Filling stops once eItems2 runs out, leaving the rest of the last page
                    ' blank.
                    If q2 > eItems2.Count - 1 Then Exit For

                    q3 = i - 18
                    For q4 = 5 To 10

                        ' Each eItems2 entry holds six values, which go to columns 5 to 10 in
                        ' order.
                        .Cells(q3, q4).Text = eItems2(q2)(q4 - 5)

                    Next

                Next
            End With
        Next


        eForm2.PD = eForm
        eForm2.autoCenter = True
        eForm2.is중간범위인쇄 = True
        eForm2.ShowDialog()
        eForm2.Dispose()


    End Sub


    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies eSANesc: each column width is a 3-character number starting at i*3+1, so column 2
    ''' uses characters 7 to 9. A width that reads as 0, as when no layout was saved, becomes 50.
    ''' The 6 characters after the last width (34 to 39 for 11 columns) hold the tb여백주기 value.
    ''' </summary>
    Private Sub 항목가져오기()
        Dim i, nWidth As Integer
        For i = 0 To myFps.Columns.Count - 1
            nWidth = CInt(drVAL(SUBS(eSANesc, i * 3 + 1, 3), True))
            myFps.Columns(i).Width = IIf(nWidth = 0, 50, nWidth)
        Next
        tb여백주기.Text = SUBS(eSANesc, myFps.Columns.Count * 3 + 1, 6)

    End Sub

    ''' <summary>
    ''' Lists the editable cells in the order the Enter key visits them: (4,2), column 2 of rows 6
    ''' to 10 with (8,4), (9,3) and (10,3), columns 1 to 4 of rows 12 and 14, then column 2 of rows
    ''' 15 to 22. Fonts are applied from the second entry on.
    ''' </summary>
    Private Sub 항목선언()
        Dim i As Integer

        mem_Lists.Add(New Integer() {4, 2})
        mem_Lists.Add(New Integer() {6, 2})
        mem_Lists.Add(New Integer() {7, 2})
        mem_Lists.Add(New Integer() {8, 2})

        mem_Lists.Add(New Integer() {8, 4})
        mem_Lists.Add(New Integer() {9, 2})
        mem_Lists.Add(New Integer() {10, 2})

        mem_Lists.Add(New Integer() {9, 3})
        mem_Lists.Add(New Integer() {10, 3})

        For i = 1 To 4
            mem_Lists.Add(New Integer() {12, i})
        Next

        For i = 1 To 4
            mem_Lists.Add(New Integer() {14, i})
        Next

        For i = 1 To 8
            mem_Lists.Add(New Integer() {15 + i - 1, 2})
        Next

        For i = 1 To mem_Lists.Count - 1
            myFps.Cells(mem_Lists(i)(0), mem_Lists(i)(1)).Font = eFont1
        Next

    End Sub

    ''' <summary>
    ''' Refreshes the card for the current mode in this order: it re-reads and reformats the prices,
    ''' restores captions from sArr, and resets the locks and mode captions. It then restores the
    ''' saved window and column layout, and clears and refills the model area from the database.
    ''' Mode 1 lists the item's model codes; modes 2 and 3 list shipment rows year by year.
    ''' </summary>
    Private Sub 자료보여주기()
        Dim 금액표 As String
        Dim j As Integer
        Dim s금액표 As String

        ' Values are taken from the cell text so that edits made on the sheet survive the
        ' reformat.
        p소비가 = drVAL(myFps.Cells(9, 2).Text, True)
        p입고가 = drVAL(myFps.Cells(10, 2).Text, True)

        p출고A가 = drVAL(myFps.Cells(12, 1).Text, True)
        p출고B가 = drVAL(myFps.Cells(12, 2).Text, True)
        p출고C가 = drVAL(myFps.Cells(12, 3).Text, True)
        p출고D가 = drVAL(myFps.Cells(12, 4).Text, True)

        p출고E가 = drVAL(myFps.Cells(14, 1).Text, True)
        p출고F가 = drVAL(myFps.Cells(14, 2).Text, True)
        p출고G가 = drVAL(myFps.Cells(14, 3).Text, True)
        p출고H가 = drVAL(myFps.Cells(14, 4).Text, True)

        ' Rows 12 and 14 use the unit option in mode 1 and no option in the other modes. Rows 9
        ' and 10 use the no-unit option, except in mode 3, where they take the empty option.
        If cb용도.SelectedIndex + 1 = 1 Then s금액표 = "단위있음" Else s금액표 = ""
        If cb용도.SelectedIndex + 1 = 3 Then
            myFps.Cells(9, 2).Text = TRA(p소비가, s금액표, "", -1, -1).Trim
            myFps.Cells(10, 2).Text = TRA(p입고가, s금액표, "", -1, -1).Trim
        Else
            myFps.Cells(9, 2).Text = TRA(p소비가, "단위없음", "", -1, -1).Trim
            myFps.Cells(10, 2).Text = TRA(p입고가, "단위없음", "", -1, -1).Trim
        End If


        myFps.Cells(12, 1).Text = TRA(p출고A가, s금액표, "", -1, -1).Trim
        myFps.Cells(12, 2).Text = TRA(p출고B가, s금액표, "", -1, -1).Trim
        myFps.Cells(12, 3).Text = TRA(p출고C가, s금액표, "", -1, -1).Trim
        myFps.Cells(12, 4).Text = TRA(p출고D가, s금액표, "", -1, -1).Trim

        myFps.Cells(14, 1).Text = TRA(p출고E가, s금액표, "", -1, -1).Trim
        myFps.Cells(14, 2).Text = TRA(p출고F가, s금액표, "", -1, -1).Trim
        myFps.Cells(14, 3).Text = TRA(p출고G가, s금액표, "", -1, -1).Trim
        myFps.Cells(14, 4).Text = TRA(p출고H가, s금액표, "", -1, -1).Trim

        ' One cell per mode gets its own suffix: (12,1) in mode 1 and (14,4) in mode 2.
        Select Case cb용도.SelectedIndex + 1

            Case 1

                myFps.Cells(12, 1).Text = TRA(p출고A가, "단위있음", "만원이상", -1, -1).Trim

            Case 2   '1만개 이상

                myFps.Cells(14, 4).Text = TRA(p출고H가, "단위있음", "만개이상", -1, -1).Trim

            Case 3

        End Select

        ' Caption cells are rewritten from sArr, which changes only at setup and through bt제목복귀.
        ' Unsaved caption edits are therefore replaced on every refresh.
        myFps.Cells(8, 0).Text = sArr(2)
        myFps.Cells(8, 3).Text = sArr(3)
        myFps.Cells(11, 1).Text = sArr(4)
        myFps.Cells(11, 2).Text = sArr(5)
        myFps.Cells(11, 3).Text = sArr(6)
        myFps.Cells(11, 4).Text = sArr(7)
        myFps.Cells(13, 1).Text = sArr(8)
        myFps.Cells(13, 2).Text = sArr(9)
        myFps.Cells(13, 3).Text = sArr(10)
        myFps.Cells(13, 4).Text = sArr(11)
        myFps.Cells(18, 1).Text = sArr(12)
        myFps.Cells(19, 1).Text = sArr(13)
        myFps.Cells(20, 1).Text = sArr(14)

        ' Everything here is locked first, and each mode below then unlocks only its own inputs.
        myFps.Cells(8, 0).Locked = True
        myFps.Cells(8, 3).Locked = True
        myFps.Cells(11, 1, 11, 4).Locked = True
        myFps.Cells(12, 1, 12, 4).Locked = True
        myFps.Cells(13, 1, 13, 4).Locked = True
        myFps.Cells(14, 1, 14, 4).Locked = True
        myFps.Cells(18, 1, 20, 1).Locked = True

        myFps.Cells(25, 2).Locked = False
        myFps.Cells(25, 2).CellType = util_Farpoint.TxtCellWordwrap

        ' Each mode sets its own default config name in eFilename2, along with its own captions
        ' and unlocked cells.
        Select Case m당신용도

            Case 1  '대용라벨(입고)

                eFilename2 = "대용라벨2"

                myFps.Cells(7, 0).Text = "규격 : "
                myFps.Cells.Get(8, 0).Value = "변경품명"


                myFps.Cells.Get(8, 3).Value = "추가금액"

                myFps.Cells.Get(11, 1).Value = "출 고 1가"
                myFps.Cells.Get(11, 2).Value = "출 고 2가"
                myFps.Cells.Get(11, 3).Value = "소매점 할인가"
                myFps.Cells.Get(11, 4).Value = "출 고 할인가"

                myFps.Cells.Get(13, 1).Value = "10EA이상"
                myFps.Cells.Get(13, 2).Value = "30EA이상"
                myFps.Cells(13, 3).Locked = False
                myFps.Cells.Get(13, 4).Value = "100EA이상"


                myFps.Cells.Get(15, 1).Value = "생 산 공 장"
                myFps.Cells.Get(16, 1).Value = "관 리 공 장"
                myFps.Cells.Get(17, 1).Value = "전화번호"
                myFps.Cells.Get(18, 1).Value = "계 좌 번 호"
                myFps.Cells.Get(19, 1).Value = "계 좌 번 호"

                myFps.Cells(20, 1).Locked = False

                myFps.Cells(12, 1, 12, 3).Locked = False
                myFps.Cells(14, 1, 14, 3).Locked = False

            Case 2

                eFilename2 = "대용라벨3"
                myFps.Cells(7, 0).Text = "규격 : "

                myFps.Cells(8, 0).Locked = False
                myFps.Cells(8, 3).Locked = False

                myFps.Cells(11, 1).Locked = False
                myFps.Cells(11, 2).Locked = False
                myFps.Cells(11, 3).Locked = False
                myFps.Cells(11, 4).Locked = False
                myFps.Cells(13, 1).Locked = False

                myFps.Cells.Get(13, 2).Value = "30EA이상"
                myFps.Cells.Get(13, 3).Value = "50EA이상"
                myFps.Cells.Get(13, 4).Value = "100EA이상"

                myFps.Cells.Get(15, 1).Value = "생 산 공 장"
                myFps.Cells.Get(16, 1).Value = "관 리 공 장"
                myFps.Cells.Get(17, 1).Value = "전화번호"

                myFps.Cells(18, 1).Locked = False
                myFps.Cells(19, 1).Locked = False
                myFps.Cells(20, 1).Locked = False

                myFps.Cells(12, 1, 12, 4).Locked = False
                myFps.Cells(14, 1).Locked = False
                myFps.Cells(14, 3).Locked = False

            Case Else

                eFilename2 = "대용라벨4"
                myFps.Cells(7, 0).Text = "규격 : "

                myFps.Cells(8, 0).Locked = False
                myFps.Cells(8, 3).Locked = False

                myFps.Cells(11, 1).Locked = False

                myFps.Cells.Get(11, 2).Value = "출 고 2가"
                myFps.Cells.Get(11, 3).Value = "소매점 할인가"
                myFps.Cells.Get(11, 4).Value = "출 고 할인가"

                myFps.Cells.Get(13, 1).Value = "10EA이상"
                myFps.Cells.Get(13, 2).Value = "30EA이상"
                myFps.Cells(13, 3).Locked = False

                myFps.Cells.Get(15, 1).Value = "생 산 공 장"
                myFps.Cells.Get(16, 1).Value = "관 리 공 장"
                myFps.Cells.Get(17, 1).Value = "전화번호"
                myFps.Cells.Get(18, 1).Value = "계 좌 번 호"

                myFps.Cells(19, 1).Locked = False
                myFps.Cells(20, 1).Locked = False

                myFps.Cells(12, 1, 12, 2).Locked = False
                myFps.Cells(12, 4).Locked = False
                myFps.Cells(14, 1, 14, 3).Locked = False

        End Select

        '자료 읽음
        eFilename = "대용라벨" & m당신용도
        ' The key is "대용라벨" plus the mode, so each mode keeps its own layout.
        eSanText = cfgRead(eFilename, eFilename2, "")
        ' When nothing is saved, the default name itself becomes the layout text that the slices
        ' below read.
        If eSanText.Trim.Trim = "" Then eSanText = eFilename2

        '=== 변경치수처리
        MainUt.F폼조정_독립(Me, drVAL(SUBS(eSanText, 9, 5), True), drVAL(SUBS(eSanText, 14, 5), True), drVAL(SUBS(eSanText, 5, 4), True), drVAL(SUBS(eSanText, 1, 4), True), False)

        ' Characters 1 to 4 hold the height, 5 to 8 the width, 9 to 13 the top and 14 to 18 the
        ' left, in the same widths the closing handler writes. The window is placed from them just
        ' above, and everything from 19 on is the column part.
        eSANesc = SUBS(eSanText, 19, 10000000)
        항목가져오기()

        p대분류코드 = ItemUT.ItemRead("품목설정", p품목코드, False, False)
        myFps.Cells(5, 2).Text = cb대분류.Text

        '=== DB접속
        Dim sc As OleDb.OleDbConnection
        ' A single connection serves the queries below, and both exits from this method close it.
        sc = New OleDb.OleDbConnection(config.ConnStr)
        sc.Open()
        ' Rebuilt on every refresh, so overflow rows from an earlier mode are dropped.
        eItems2 = New ArrayList

        myFps.Cells(0, 0).Text = ""


        '=== spr2 클리어 ===================================

        myFps.Cells(5, 5, 24, myFps.ColumnCount - 1).Text = ""

        Dim scmd2 As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader

        Dim stSQL As String

        Select Case m당신용도

            '------------------------------------
            '=== 대용라벨(입고) 빈칸만 출력
            '------------------------------------
            Case 1
                Text = "대용라벨(입고)"
                myFps.Cells(5, 5).Text = "모델코드"
                myFps.Cells(6, 5).Text = "순번"
                myFps.Cells(6, 6).Text = "코드"
                myFps.Cells(6, 7).Text = "품명(VW)"
                myFps.Cells(6, 8).Text = "부재번호"
                myFps.Cells(6, 9).Text = "단가"
                myFps.Cells(6, 10).Text = ""

                ' The query is built by joining p품목코드 into the SQL text.
                Dim da As New OleDbDataAdapter("SELECT * from 모델코드 where 모델코드.품목코드= " & p품목코드, sc)
                Dim dt As New DataTable
                Dim dv As DataView

                da.Fill(dt)
                dv = New DataView(dt)
                dv.RowStateFilter = DataViewRowState.CurrentRows


                Dim i As Integer = 0

                For i = 0 To dv.Count - 1

                    ' j counts the listed rows. The first 18 go on the card from row 7 down; later
                    ' ones go into eItems2 for the extra pages.
                    j = j + 1     '화면상 행수 계산

                    If j <= 18 Then
                        myFps.Cells(i + 7, 5).Text = PSTR(i + 1)
                        myFps.Cells(i + 7, 6).Text = dv(i)("모델코드")
                        myFps.Cells(i + 7, 7).Text = dv(i)("차종")
                        myFps.Cells(i + 7, 8).Text = dv(i)("부재번호")
                        myFps.Cells(i + 7, 9).Text = dv(i)("단가")

                    Else
                        ' Overflow rows carry the same running number PSTR(i+1) as the card, and
                        ' their last two columns are left empty.
                        eItems2.Add(New Object() {PSTR(i + 1), dv(i)("모델코드"), dv(i)("차종"), dv(i)("부재번호"), "", ""})
                    End If

                Next

                myFps.Columns(5, 9).HorizontalAlignment = CellHorizontalAlignment.Left

                '------------------------------------
                '=== 대용라벨 --> 부품설정에서 품목의 제품리스트 출력
                '------------------------------------

            Case 2
                Text = "대용라벨2(출고)"
                myFps.Cells(5, 5).Text = "모델코드"
                myFps.Cells(6, 5).Text = "순번"
                myFps.Cells(6, 6).Text = "코드"
                myFps.Cells(6, 7).Text = "품명(VW)"
                myFps.Cells(6, 8).Text = "부재번호"
                myFps.Cells(6, 9).Text = "단가"

                myFps.Columns(5, 6).HorizontalAlignment = CellHorizontalAlignment.Left
                myFps.Columns(7, 10).HorizontalAlignment = CellHorizontalAlignment.Right

            Case Else
                Text = "대용라벨3(출고)"
                myFps.Cells(5, 5).Text = "모델코드"
                myFps.Cells(6, 5).Text = "순번"
                myFps.Cells(6, 6).Text = "코드"
                myFps.Cells(6, 7).Text = "품명(VW)"
                myFps.Cells(6, 8).Text = "부재번호"
                myFps.Cells(6, 9).Text = "단가"

                myFps.Columns(5, 6).HorizontalAlignment = CellHorizontalAlignment.Left
                myFps.Columns(7, 10).HorizontalAlignment = CellHorizontalAlignment.Right

        End Select

        myFps.SetActiveCell(6, 2)
        myFp.EditMode = True
        myFp.EditModePermanent = True

        ' Mode 1 ends here; the shipment listing below applies only to modes 2 and 3.
        If m당신용도 = 1 Then
            sc.Close()
            Exit Sub
        End If

        '그리드를 셋팅.
        '=== 모델코드 출력(용도별로 하나씩 출력 : 1, 2, 3)
        Dim jj As Integer = 7
        Dim y As Integer
        ' Years run from x가상시계's year down to svSTARTYEAR, newest first, with one query per year.
        For y = config.x가상시계.Year To config.svSTARTYEAR Step -1
            stSQL = "부품출고거래.년=" & cYY(y)
            stSQL = "SELECT * FROM 부품출고거래 where " & stSQL

            scmd2 = sc.CreateCommand
            scmd2.CommandText = stSQL & " and 부품출고거래.품목코드=" & p품목코드
            reader = scmd2.ExecuteReader

            While reader.Read
                j = j + 1
                ' Mode 3 shows 출고가C with the unit option, while mode 2 shows 띠감가격 without it.
                If cb용도.SelectedIndex + 1 = 3 Then
                    금액표 = TRA(reader("출고가C"), "단위있음", "", -1, -1).Trim
                Else
                    금액표 = TRA(reader("띠감가격"), "단위없음", "", -1, -1).Trim
                End If
                ' j keeps counting from zero across all years, so every year shares the 18-row
                ' card limit.
                If j <= 18 Then
                    myFps.Cells(jj, 5).Text = reader("모델코드")
                    myFps.Cells(jj, 6).Text = MainUt.KSTR2(reader("부재갯수"), 0)
                    myFps.Cells(jj, 7).Text = TRA(reader("출고가A"), "단위있음", "", -1, -1).Trim

                    myFps.Cells(jj, 8).Text = 금액표
                    ' Column 9 gets the PANVAT result of the two thickness fields, formatted by
                    ' util.TRG.
                    myFps.Cells(jj, 9).Text = util.TRG(MainUt.PANVAT(reader("스펀지두께"), reader("엣지감합현수막두께")), "단위있음", "")
                Else

                    ' Rows past the 18th keep six values, in the order of columns 5 to 10 on the
                    ' extra pages.
                    eItems2.Add(New Object() {reader("모델코드"), MainUt.KSTR2(reader("부재갯수"), 0), TRA(reader("출고가A"), "", "", -1, -1).Trim, 금액표, util.TRG(MainUt.PANVAT(reader("스펀지두께"), reader("엣지감합현수막두께")), "단위있음", ""), ""})

                End If

                jj = jj + 1

                ' jj starts at 7 and rises with every row read, so reading stops after 94 rows in
                ' total (7 + 94 = 101) across all years.
                If jj > 100 Then
                    reader.Close()
                    ' The reader is closed before the jump, so the connection can be closed at
                    ' s_exit.
                    GoTo s_exit
                End If

            End While

            reader.Close()

        Next y

s_exit:
        sc.Close()

        ' When ck작업지시서 is unchecked, nothing is carried over to extra pages.
        If ck작업지시서.Checked = False Then eItems2 = New ArrayList

    End Sub

    ''' <summary>
    ''' Entering any cell starts editing.
    ''' </summary>
    Private Sub myFp_EnterCell(ByVal a As Object, ByVal b As FarPoint.Win.Spread.EnterCellEventArgs) Handles myFp.EnterCell
        myFp.EditMode = True
    End Sub

    ''' <summary>
    ''' Colours the editor and selects its whole text, so typing replaces the old value.
    ''' </summary>
    Private Sub myFp_EditModeOn(ByVal a As Object, ByVal b As System.EventArgs) Handles myFp.EditModeOn
        Dim tec As FarPoint.Win.Spread.CellType.GeneralEditor
        tec = myFp.EditingControl
        tec.BackColor = Color.GreenYellow
        tec.EditModeCursorPosition = EditModeCursorPosition.SelectAll
    End Sub

    ''' <summary>
    ''' Packs the editable captions and texts into p비고3 as 25 fields of 40 characters each, then
    ''' closes with OK. Field 1 is a blank placeholder. The order must match the slices 용도선택 reads;
    ''' for example, cell (8,3) is field 3, at characters 81 to 120.
    ''' </summary>
    Private Sub bt저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt저장.Click
        Dim i As Integer

        p비고3 = ASPACE(" ", 40)

        p비고3 = p비고3 & ASPACE(myFps.Cells(8, 0).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(8, 3).Text, 40)

        For i = 1 To 4
            p비고3 = p비고3 & ASPACE(myFps.Cells(11, i).Text, 40)
        Next

        For i = 1 To 4
            p비고3 = p비고3 & ASPACE(myFps.Cells(13, i).Text, 40)
        Next

        ' Fields 12 to 14 come from column 1 of rows 18 to 20.
        For i = 1 To 3
            p비고3 = p비고3 & ASPACE(myFps.Cells(17 + i, 1).Text, 40)
        Next

        p비고3 = p비고3 & ASPACE(myFps.Cells(8, 2).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(8, 4).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(9, 3).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(10, 3).Text, 40)

        p비고3 = p비고3 & ASPACE(myFps.Cells(15, 2).Text, 40)
        ' Row 18 goes before rows 21 to 23, and rows 19 and 20 come last as fields 24 and 25.
        p비고3 = p비고3 & ASPACE(myFps.Cells(18, 2).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(21, 2).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(22, 2).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(23, 2).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(19, 2).Text, 40)
        p비고3 = p비고3 & ASPACE(myFps.Cells(20, 2).Text, 40)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds the layout string in the fixed widths the reader expects: 4 characters for height, 4
    ''' for width, 5 for top, 5 for left and 3 per column width, then the tb여백주기 value. It is saved
    ''' under the mode's key only when it differs from the string that was loaded.
    ''' </summary>
    Private Sub 대용라벨_FormClosing(ByVal a As Object, ByVal b As CancelEventArgs)
        Dim i As Integer
        Dim str영역 As String = ""

        str영역 = str영역 & drSTR(Me.Height, 4)
        str영역 = str영역 & drSTR(Me.Width, 4)
        str영역 = str영역 & drSTR(Me.Top, 5)
        str영역 = str영역 & drSTR(Me.Left, 5)
        For i = 0 To myFps.Columns.Count - 1
            str영역 = str영역 & drSTR(myFps.Columns(i).Width, 3)
        Next

        str영역 = str영역 & TRA(drVAL(tb여백주기.Text, True), "", "", -1, -1)


        If eSanText <> str영역 Then cfg(eFilename, str영역)

    End Sub

    ''' <summary>
    ''' Runs when the sheet loses focus. If the active cell is a price input (row 12 or 14, columns
    ''' 1 to 4), the totals are recalculated.
    ''' </summary>
    Private Sub myFps_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles myFp.Leave

        Dim col, row As Integer

        row = myFps.ActiveRowIndex
        col = myFps.ActiveColumnIndex

        If row < 0 Then Exit Sub

        If ((ASCAN(New Integer() {12, 14}, row) > -1) And ASCAN(New Integer() {1, 2, 3, 4}, col) > -1) Then
            Call 문지표()
        End If

    End Sub


    ''' <summary>
    ''' Recalculates on leaving a price input, testing the cell being left (taken from the event),
    ''' not the new active cell.
    ''' </summary>
    Private Sub myFp_LeaveCell(ByVal a As Object, ByVal b As FarPoint.Win.Spread.LeaveCellEventArgs) Handles myFp.LeaveCell
        Dim row As Integer

        row = myFps.ActiveRowIndex
        If row < 0 Then Exit Sub

        If ((ASCAN(New Integer() {12, 14}, b.Row) > -1) And ASCAN(New Integer() {1, 2, 3, 4}, b.Column) > -1) Then
            Call 문지표()
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the derived price cells per mode. Mode 1: (12,4) = (12,1)×(12,2)×(12,3)/100, e.g.
    ''' 1000×2×50/100 = 1000; (14,4) adds (14,1) to (14,3), e.g. 1000+100+200+300 = 1600. Mode 2:
    ''' (14,2) sums (12,1) to (12,4) and (14,1), e.g. 150; (14,4) divides that by (14,3) only when
    ''' (14,3) is not 0, e.g. 150/3 = 50. Mode 3: (12,3) = (12,1)×(12,2).
    ''' </summary>
    Private Sub 문지표()
        Dim dSTR As Decimal

        Select Case m당신용도

            Case 1            ' 1) VW대용라벨(입고)

                dSTR = drVAL(myFps.Cells(12, 1).Text, True) * drVAL(myFps.Cells(12, 2).Text, True) * drVAL(myFps.Cells(12, 3).Text, True) / 100
                myFps.Cells(12, 4).Text = TRA(dSTR, "", "%", -1, -1)

                dSTR = dSTR + (drVAL(myFps.Cells(14, 1).Text, True) + drVAL(myFps.Cells(14, 2).Text, True) + drVAL(myFps.Cells(14, 3).Text, True))
                myFps.Cells(14, 4).Text = TRA(dSTR, "", "원", -1, -1)

            Case 2   '2) VW대용라벨(출고)

                dSTR = drVAL(myFps.Cells(12, 1).Text, True) + drVAL(myFps.Cells(12, 2).Text, True) + drVAL(myFps.Cells(12, 3).Text, True) + drVAL(myFps.Cells(12, 4).Text, True) + drVAL(myFps.Cells(14, 1).Text, True)
                myFps.Cells(14, 2).Text = TRA(dSTR, "", "대", -1, -1)

                If drVAL(myFps.Cells(14, 3).Text, True) <> 0 Then
                    myFps.Cells(14, 4).Text = TRA(dSTR / drVAL(myFps.Cells(14, 3).Text, True), "", "대", -1, -1)
                End If

            Case Else    '3) VW대용라벨(출고)

                dSTR = drVAL(myFps.Cells(12, 1).Text, True) * drVAL(myFps.Cells(12, 2).Text, True)
                myFps.Cells(12, 3).Text = TRA(dSTR, "단위있음", "", -1, -1)

                ' (12,3) is read back after being written just above, so the total uses the new
                ' product, plus (12,4) and (14,1) to (14,3).
                dSTR = drVAL(myFps.Cells(12, 3).Text, True) + drVAL(myFps.Cells(12, 4).Text, True) + drVAL(myFps.Cells(14, 1).Text, True) + drVAL(myFps.Cells(14, 2).Text, True) + drVAL(myFps.Cells(14, 3).Text, True)

                myFps.Cells(14, 4).Text = TRA(dSTR, "단위있음", "", -1, -1)
        End Select

    End Sub

    ''' <summary>
    ''' Shows the name together with the code at the same index in a대분류코드, so that array needs an
    ''' entry for every item in the list.
    ''' </summary>
    Private Sub cb대분류_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb대분류.SelectedIndexChanged
        myFps.Cells(5, 2).Text = cb대분류.Text & " / " & a대분류코드(cb대분류.SelectedIndex) & "(번호)"
    End Sub

    Private Sub cb용도_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb용도.SelectedIndexChanged
        '용도코드 : 1. 대용입고
        '           2. 대용출고
        '           3. 재출고(대출에서 용도 없어짐)
        If sUSE = False Then Exit Sub

        ' Takes effect only after setup; it then switches the mode and refreshes the whole card.
        m당신용도 = cb용도.SelectedIndex + 1
        자료보여주기()
    End Sub

    ''' <summary>
    ''' Only in mode 1 does clicking (11,2) or (13,1) to (13,3) open 대용라벨_단가표 for that caption.
    ''' </summary>
    Private Sub myFp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles myFp.CellClick

        '부피,도수 값을 설정하기 위해서는

        If (m당신용도 = 1) AndAlso (((e.Row = 11 And e.Column = 2) Or (e.Row = 13 And (e.Column = 1 Or e.Column = 2 Or e.Column = 3)))) Then
            F문지표(e.Row, e.Column)
        End If

    End Sub

    ''' <summary>
    ''' Shows 대용라벨_단가표 for the clicked caption cell. On OK, n리턴 goes into the cell just below it, so
    ''' clicking (13,2) fills (14,2). The active cell then moves one row down and one column right,
    ''' and the totals are recalculated.
    ''' </summary>
    Public Function F문지표(ByVal eRow As Integer, ByVal eColumn As Integer) As Decimal
        myFp.EditMode = False

        Dim eForm As New 대용라벨_단가표
        eForm.eRow = eRow
        eForm.eColumn = eColumn
        eForm.ShowDialog()

        If eForm.DialogResult = Windows.Forms.DialogResult.OK Then
            myFps.SetActiveCell(eRow + 1, eColumn + 1)
            myFps.Cells(eRow + 1, eColumn).Text = eForm.n리턴
            문지표()
        End If

    End Function


    ''' <summary>
    ''' On Enter, recalculates the totals and moves to the next unlocked cell after the current one
    ''' in mem_Lists; from (9,2), for example, it goes to (10,2) if that cell is unlocked. When no
    ''' later cell is unlocked, it wraps to the first entry, (4,2).
    ''' </summary>
    Private Sub myFp_KeyUp(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles myFp.KeyUp
        Dim col, row As Integer

        row = myFps.ActiveRowIndex
        col = myFps.ActiveColumnIndex

        If b.KeyCode = Keys.Enter Then

            문지표()

            Dim i As Integer
            Dim eX As Integer

            ' If the current cell is not in the list, eX stays 0 and the search starts at the
            ' second entry.
            For i = 0 To mem_Lists.Count - 1
                If row = mem_Lists(i)(0) And col = mem_Lists(i)(1) Then
                    eX = i
                    Exit For
                End If
            Next

            For i = eX + 1 To mem_Lists.Count - 1
                If myFps.Cells(mem_Lists(i)(0), mem_Lists(i)(1)).Locked = False Then
                    ' In mode 1, pressing Enter on (12,1) opens 대용라벨_단가표 for (11,2) instead of
                    ' moving.
                    If m당신용도 = 1 And row = 12 And col = 1 Then
                        F문지표(11, 2)
                        Exit Sub
                    Else
                        myFps.SetActiveCell(mem_Lists(i)(0), mem_Lists(i)(1))
                    End If
                    Exit Sub
                End If
            Next

            myFps.SetActiveCell(mem_Lists(0)(0), mem_Lists(0)(1))

        End If

    End Sub

    ''' <summary>
    ''' Counts the 품목설정 rows whose 관리코드 matches p관리코드, passed as a parameter with Nothing treated as
    ''' an empty code, and reports whether the code is already taken.
    ''' </summary>
    Private Sub bt중복검사_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt중복검사.Click
        Dim sc As OleDb.OleDbConnection
        Dim scmd2 As OleDb.OleDbCommand

        sc = New OleDb.OleDbConnection(config.ConnStr)
        sc.Open()

        scmd2 = sc.CreateCommand
        scmd2.CommandText = "select count(*) from 품목설정 where 품목설정.관리코드=?"
        scmd2.Parameters.AddWithValue("관리코드", If(p관리코드, ""))

        If scmd2.ExecuteScalar > 0 Then
            MsgBox("같은 관리코드의 자료가 존재합니다." & vbNewLine & "다른 관리코드를 입력하십시오.", MsgBoxStyle.Critical, "관리코드 중복")
        Else
            MsgBox("입력하신 자료에는 같은 관리코드가 존재하지 않습니다." & vbNewLine & "사용 하셔도 좋습니다.", MsgBoxStyle.Information, "관리코드 사용 가능")
        End If

        sc.Close()

    End Sub

    Private Sub dt등록일_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt등록일.ValueChanged
        ' The chosen date is written into cell (24,4).
        myFps.Cells(24, 4).Text = DTOC4(dt등록일.Value, False)
    End Sub

    Private Sub cb품목구분_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb품목구분.SelectedIndexChanged
        myFps.Cells(23, 4).Text = cb품목구분.Text
    End Sub


    ''' <summary>
    ''' Discards edited captions: sArr(2) to sArr(14) are reset to the current mode's defaults from
    ''' eItems and written back to the caption cells.
    ''' </summary>
    Private Sub bt제목복귀_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제목복귀.Click

        Dim i As Integer

        For i = 0 To eItems.Count - 1
            sArr(i + 2) = eItems(i)(m당신용도 - 1)
        Next

        myFps.Cells(8, 0).Text = sArr(2)
        myFps.Cells(8, 3).Text = sArr(3)
        For i = 1 To 4
            myFps.Cells(11, i).Text = sArr(3 + i)
        Next
        For i = 1 To 4
            myFps.Cells(13, i).Text = sArr(7 + i)
        Next
        For i = 1 To 3
            myFps.Cells(17 + i, 1).Text = sArr(11 + i)
        Next
    End Sub


    ''' <summary>
    ''' Opens ITEMGT3 with the item, its category lists and the texts of (7,2) and (8,2), and waits
    ''' for it to close. In mode 1 the card is refreshed afterwards.
    ''' </summary>
    Private Sub bt제조처리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제조처리.Click
        Me.Cursor = Cursors.WaitCursor
        Dim fm As New ITEMGT3
        fm.pWORK = "대용제품자료"
        fm.p품목코드 = p품목코드
        fm.p대분류코드 = p대분류코드
        fm.c품명 = myFps.Cells(7, 2).Text
        fm.c규격 = myFps.Cells(8, 2).Text
        fm.a대분류코드 = a대분류코드
        fm.a대분류명 = a대분류명
        fm.ShowDialog()
        Me.Cursor = Cursors.Arrow

        If m당신용도 = 1 Then 자료보여주기()
    End Sub
End Class
