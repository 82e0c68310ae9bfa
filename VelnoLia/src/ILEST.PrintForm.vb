Imports LormeLia
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Remarks text written into row 31 beside the label.
    ''' </summary>
    Private vxn As String
    ''' <summary>
    ''' d공급가합계 is the supply amount and d세액합계 the tax. The total row always shows their sum, so 100000
    ''' and 10000 print 110000.
    ''' </summary>
    Private d공급가합계, d세액합계 As Decimal
    ''' <summary>
    ''' Last row of the detail area that is cleared in column 0, counting from row 10.
    ''' </summary>
    Private n마지막품목행 As Integer

    ''' <summary>
    ''' Fills sheet pn of the print form in fixed rows: 0 title, 2 date, 3 customer, 4 to 6 amounts,
    ''' 7 sentence, supplier details in columns 6 to 11 of rows 3 to 7, a bordered grid in rows 8 to
    ''' 29 and remarks in rows 30 and 31.
    ''' </summary>
    Private Sub F견적서시트작성(ByVal pn As Int32)
        Dim sh As SheetView
        Dim res As String
        Dim ndot As Int32

        ' Sheet names count from 1, so index 0 becomes suffix 1.
        sh = frm인쇄.fp.Sheets(pn)
        sh.SheetName = "견적서" & CStr(pn + 1)

        sh.Cells(10, 0, n마지막품목행, 0).Text = "" '  첫번째 인쇄후 다시 인쇄시 데이타 지움
        sh.DefaultStyle.CellType = util_Farpoint.TxtCell
        sh.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sh.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        sh.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center

        ' A title made only of spaces counts as blank.
        If Me.tb제목.Text.Trim = "" Then
            Select Case InWork
                Case "견  적  서"
                    sh.Cells(0, 0).Text = " 견   적   서 "
                    sh.Cells(3, 6).Text = ENV.U6Inc
                Case "청  구  서"
                    sh.Cells(0, 0).Text = "청   구   서"
                    sh.Cells(3, 6).Text = ENV.U6Bill
                Case Else
                    sh.Cells(0, 0).Text = "거  래  명  세  서"
                    sh.Cells(3, 6).Text = ENV.U6etc
            End Select
        Else
            sh.Cells(0, 0).Text = STRT(Me.tb제목.Text, "", "")
        End If

        ' SelectedIndex starts at 0, so the first item maps to case 1. With no selection it is -1,
        ' which gives 0, so no case matches and row 2 keeps its earlier text.
        Select Case cb일자표시.SelectedIndex + 1
            Case 1
                sh.Cells(2, 0).Text = YEAR4(mDate) + "년 " + YOIL(CTOD(mDate), False) + "요일    " + STRT(mDate, "", "") + "　" & STRZERO(mJunNo, 3) & " 번"
            Case 2
                sh.Cells(2, 0).Text = SUBS(YEAR4(mDate), 1, 4) + "년 " + SUBS(YEAR4(mDate), 6, 2) + "월"
            Case 3
                sh.Cells(2, 0).Text = SUBS(YEAR4(mDate), 1, 4) + "년"
            Case 4
                sh.Cells(2, 0).Text = "　　　　　　　"
            Case 5
                sh.Cells(2, 0).Text = ""
            Case 6
                sh.Cells(2, 0).Text = YEAR4(mDate) + "년 " + YOIL(CTOD(mDate), False) + "요일(         )"
        End Select
        sh.Cells(2, 0).HorizontalAlignment = CellHorizontalAlignment.Right

        sh.Cells(3, 0).Text = mCustName + " 귀하"

        If Me.tb제목.Text.Trim <> "" Then
            ' The verb for the sentence comes from the custom title. It is the text before the dot
            ' when drAT finds one; otherwise drLEFT keeps the trimmed length minus one characters.
            ndot = drAT(".", Me.tb제목.Text, False) : If ndot > 0 Then res = SUBS(Me.tb제목.Text, 1, ndot - 1) Else res = drLEFT(Me.tb제목.Text, Me.tb제목.Text.Trim.Length - 1)
            sh.Cells(7, 0).Text = "아래와 같이 " + res + "합니다."
        Else
            sh.Cells(7, 0).Text = "아래와 같이 " & InWork & "합니다."
        End If

        ' When this box is unchecked, only row 6 is relabelled and rows 4 and 5 are left as they
        ' were. Amounts are written only when the total box is checked.
        If Me.ck공급가부가세표시.Checked Then
            sh.Cells(4, 0).Text = "공    급    가"
            sh.Cells(5, 0).Text = "세        액"
            sh.Cells(6, 0).Text = "금액합계(VAT포함)"
            If Me.ck합계표시.Checked Then
                sh.Cells(4, 2).Text = TRG(d공급가합계, xxPICGUM, "￦") & " -"
                sh.Cells(5, 2).Text = TRG(d세액합계, xxPICGUM, "￦") & " -"
                sh.Cells(6, 2).Text = TRG(d공급가합계 + d세액합계, xxPICGUM, "￦") & " -"
            End If
        Else
            sh.Cells(6, 0).Text = "금    액"
            If Me.ck합계표시.Checked Then
                sh.Cells(6, 2).Text = TRG(d공급가합계 + d세액합계, xxPICGUM, "￦") & " -"
            End If
        End If

        sh.Cells(3, 0, 7, 0).HorizontalAlignment = CellHorizontalAlignment.Left
        sh.Cells(4, 2, 6, 2).HorizontalAlignment = CellHorizontalAlignment.Right

        F견적서청구서폰트(frm인쇄.fp.Sheets(pn), 2, False)

        '워드랩
        sh.Cells(3, 6, 7, 11).CellType = util_Farpoint.TxtCellWordwrap
        sh.Cells(3, 6).CellType = Me.ct세로글자

        ' The supplier heading is written only when the Declare setting is 0.
        If cfg숫자("DATA", "Declare", "") = 0 Then sh.Cells(3, 8).Text = sv공급자대체("공급자", "", "", False, 0)
        sh.Cells(4, 8).Text = sv공급자대체("등록번호", "", "", False, 0)
        sh.Cells(4, 11).Text = sv공급자대체("상호", "", "", False, 0)
        sh.Cells(5, 8).Text = sv공급자대체("사업장소재지", "", "", False, 0)
        sh.Cells(6, 8).Text = sv공급자대체("업태", "", "", False, 0)
        sh.Cells(6, 11).Text = sv공급자대체("업종", "", "", False, 0)
        sh.Cells(7, 8).Text = sv공급자대체("담당자1", "", "", False, 0)
        sh.Cells(7, 11).Text = sv공급자대체("연락처1", "", "", False, 0)

        ' The LineBorder flags are left, top, right and bottom. Row 8 gets a thick bottom line,
        ' and rows 9 to 29 get right and bottom lines.
        sh.Cells(8, 0, 8, 11).Border = New LineBorder(Color.Black, 2, False, False, False, True)
        sh.Cells(9, 0, 9, 11).Border = New LineBorder(Color.Black, 1, False, False, True, True)
        sh.Cells(10, 0, 29, 11).Border = New LineBorder(Color.Black, 1, False, False, True, True)
        ' Column 11 keeps only its bottom line, dropping the right edge on the last column.
        sh.Cells(9, 11, 29, 11).Border = New LineBorder(Color.Black, 1, False, False, False, True)
        If frm인쇄.spFIELD(0, 0) <> "전표" Then
            sh.Cells(10, 0, n마지막품목행, 0).Text = ""
        End If

        ' The label spans rows 30 and 31 of column 0, and the wrapped remarks sit top-left in row
        ' 31, column 1.
        sh.Cells(30, 0).RowSpan = 2
        sh.Cells(30, 0).Text = "비  고"
        sh.Cells(30, 0).CellType = ct세로글자
        sh.Cells(30, 0).Border = New LineBorder(Color.Black, 1, False, False, True, False)
        sh.Cells(31, 1).CellType = util_Farpoint.TxtCellWordwrap
        sh.Cells(31, 1).Text = vxn
        sh.Cells(31, 1).HorizontalAlignment = CellHorizontalAlignment.Left
        sh.Cells(31, 1).VerticalAlignment = CellVerticalAlignment.Top

    End Sub

    ''' <summary>
    ''' Each call adds one row and writes the two texts into columns 0 and 1 of the new last row.
    ''' </summary>
    Private Sub F행추가(ByVal sht As SheetView, ByVal input1 As String, ByVal input2 As String)
        sht.RowCount += 1
        sht.Cells(sht.RowCount - 1, 0).Text = input1
        sht.Cells(sht.RowCount - 1, 1).Text = input2
    End Sub

End Class
