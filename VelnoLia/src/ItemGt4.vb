''' <summary>
''' Shows one product's stock for the year picked in up이월연도. Load sets the colour scheme, reads the
''' item name, bounds the year picker, labels the month rows and the total row, and then calls 년월계.
''' 년월계 reads that year's stock table for c코드, groups its rows by month, and fills FpS with
''' quantities, amounts, a running stock balance and a total in row 12. Once mble폼로드완료 is set, a
''' change of year rebuilds the table. bt인쇄 sends a copy of FpS to frmPRINT, and Escape closes the
''' form.
''' </summary>
Public Class ItemGt4

    ''' <summary>
    ''' Product code used by Load, 년월계 and printing, so callers must set it before the form is
    ''' shown.
    ''' </summary>
    Public c코드 As Integer = 1

    ''' <summary>
    ''' Setting the picker's Minimum, Maximum and Value in Load can raise ValueChanged; this flag
    ''' keeps 년월계 from running there before the grid is labelled.
    ''' </summary>
    Dim mble폼로드완료 As Boolean = False
    Dim mstr품목명 As String

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '초기화 코드를 InitializeComponent() 호출 뒤에 추가하십시오.

    End Sub

#Region " 자료조회 이벤트 함수"
    Private Sub ItemGt4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyUp handler see Escape even while the grid has focus.
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then  'black
            '20101115
            Me.FpS.ActiveSkin = util_Farpoint.BlackSkin

            Me.BackColor = SystemColors.Control
        Else
            Me.FpS.ActiveSkin = util_Farpoint.YellowSkin

            Me.BackColor = config.cfg메뉴바탕색
            Call util.F버튼색상처리(Me.BackColor, Me.bt인쇄, Me.bt저장, Me.bt취소)
        End If
        Dim i년월 As Integer

        ' Kept in a field because both the title and the print subtitle reuse it.
        Me.mstr품목명 = ItemUT.ItemRead(xxSuFile_품목, c코드, False, False) & "" & ItemUT.ItemRead("", c코드, False, False)
        Me.Text = "품목월계 - " & Me.c코드 & " " & Me.mstr품목명
        '
        Me.up이월연도.Minimum = config.svSTARTYEAR
        Me.up이월연도.Maximum = config.x가상시계.Year
        Me.up이월연도.Value = config.x가상시계.Year
        '20060526
        Dim XX As New FarPoint.Win.Spread.CellType.TextCellType
        ' Text cells show the strings already formatted by util.TRA and util.TRG, right-aligned.
        Me.FpS.DefaultStyle.CellType = XX
        Me.FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

        Me.FpS.RowHeaderVisible = False

        Me.FpS.Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        ' Row 12 is the yearly total row.
        Me.FpS.Cells(12, 1, 12, 5).ForeColor = Color.Red

        For i년월 = 1 To 12
            Me.FpS.Cells(i년월 - 1, 0).Text = util.PSTR(i년월) & "월"
        Next

        Me.FpS.Cells(12, 0).Text = "합계"

        Me.FpS.SetActiveCell(0, 0)
        Me.FpS.AddSelection(0, 0, 1, 1)

        '(일정기간)재고화면조회
        Call Me.년월계()

        Me.mble폼로드완료 = True
    End Sub

    ''' <summary>
    ''' Example of the running balance: a carried quantity of 100 with monthly changes of +20 and -5
    ''' shows 120 and then 115 in column 5, and tb잔액 ends on the December figure.
    ''' </summary>
    Private Sub 년월계()
        '(일정기간)재고화면조회
        Dim fstSQL As String = "SELECT  * FROM " & xxSuFile_본사재고 & util.cYY(CInt(up이월연도.Value)) & "" & CStr(c코드)
        Dim adpt As OleDb.OleDbDataAdapter
        Dim cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        Dim tbl As DataTable
        Dim dr As DataRow
        Dim mdec잔액 As Decimal
        Dim i년월 As Integer

        adpt = New OleDb.OleDbDataAdapter(fstSQL, cnn)
        tbl = New DataTable
        adpt.Fill(tbl)
        ' The first row supplies the carried amount for tb전기이월 and the quantity that seeds the
        ' balance. With no rows the balance stays at zero.
        If tbl.Rows.Count > 0 Then
            dr = CType(tbl.Rows(0), DataRow)
            Me.tb전기이월.Text = util.TRA(dr.Item("전기이월금액"), config.xxPICEA, "", -1, -1) '전기재고금액  '전기재고수량
            mdec잔액 = dr.Item("전기이월수량")

            dr = Nothing
        Else
            Me.tb전기이월.Text = util.TRA(0, config.xxPICEA, "", -1, -1)  '전기재고금액  '전기재고수량
            Me.tb잔액.Text = util.TRA(0, config.xxPICEA, "", -1, -1)  '전기재고금액
            For i년월 = 1 To 12
                Me.FpS.Cells(i년월 - 1, 5).Text = util.TRA(0, config.xxPICEA, "", -1, -1)
            Next

        End If

        Dim tbl2 As New DataTable
        Dim dr2 As DataRow
        Dim val년월 As Integer
        Dim val입고수량 As Decimal
        Dim val입고금액 As Decimal

        Dim val유형 As Integer
        Dim val출고수량 As Decimal

        Dim val재고수량 As Decimal
        Dim val재고금액 As Decimal
        Dim val이월수량 As Decimal

        ' The first index is the month from 1 to 12, with 13 holding the year total, and index 0
        ' is unused. The second index is 1 for quantity and 2 for amount.
        Dim d제조입고(13, 2) As Decimal
        Dim d매입입고(13, 2) As Decimal
        Dim d재고(12) As Decimal

        fstSQL = "SELECT  * FROM " & xxSuFile_본사재고 & util.cYY(CInt(up이월연도.Value)) & "" & CStr(c코드)

        adpt = New OleDb.OleDbDataAdapter(fstSQL, cnn)
        adpt.Fill(tbl2)

        For i년월 = 0 To tbl2.Rows.Count - 1
            dr2 = tbl2.Rows(i년월)
            ' The month comes from util.SUBS of 년월일 at 4,2. A value of 13 or more overruns d재고.
            val년월 = CInt(util.drVAL(util.SUBS(CStr(dr2.Item("년월일")), 4, 2), True))
            val유형 = dr2.Item("유형")
            val입고수량 = dr2.Item("입고수량")
            val입고금액 = dr2.Item("입고금액")
            val출고수량 = dr2.Item("출고수량")
            dr2 = Nothing
            val재고수량 = 0
            val재고금액 = 0
            val이월수량 = 0

            ' The three outputs are zeroed before each call, so val재고수량 carries only this row's
            ' change to the month's stock.
            Call C본사재고.F재고가감(val유형, val입고수량, val재고수량, val재고금액, val이월수량)
            d재고(val년월) += val재고수량

            ' Types 1 and 3 go to d제조입고, and types 2 and 4 to d매입입고. Other types change only the
            ' stock.
            Select Case val유형
                Case 1, 3 '제조입고,반품입고
                    d제조입고(val년월, 1) += val입고수량
                    d제조입고(val년월, 2) += val입고금액

                Case 2, 4 '매입입고,출고
                    d매입입고(val년월, 1) += val입고수량
                    d매입입고(val년월, 2) += val입고금액
            End Select
        Next

        For i년월 = 1 To 12
            mdec잔액 = mdec잔액 + d재고(i년월)
            Me.FpS.Cells(i년월 - 1, 5).Text = util.TRA(mdec잔액, config.xxPICEA, "", -1, -1)

            d제조입고(13, 1) += d제조입고(i년월, 1)
            d제조입고(13, 2) += d제조입고(i년월, 2)
            d매입입고(13, 1) += d매입입고(i년월, 1)
            d매입입고(13, 2) += d매입입고(i년월, 2)
        Next

        ' Running to 13 also writes the total row. d제조입고 fills columns 1 and 2, d매입입고 fills
        ' columns 3 and 4, and each amount uses TRG with xxPICGUM.
        For i년월 = 1 To 13
            Me.FpS.Cells(i년월 - 1, 1).Text = util.TRA(d제조입고(i년월, 1), config.xxPICEA, "", -1, -1)
            Me.FpS.Cells(i년월 - 1, 2).Text = util.TRG(d제조입고(i년월, 2), config.xxPICGUM, "")
            Me.FpS.Cells(i년월 - 1, 3).Text = util.TRA(d매입입고(i년월, 1), config.xxPICEA, "", -1, -1)
            Me.FpS.Cells(i년월 - 1, 4).Text = util.TRG(d매입입고(i년월, 2), config.xxPICGUM, "")
        Next

        Me.tb잔액.Text = util.TRA(mdec잔액, config.xxPICEA, "", -1, -1)  '전기재고금액
    End Sub

    Private Sub up이월연도_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles up이월연도.ValueChanged
        If Me.mble폼로드완료 = False Then Exit Sub
        Call Me.년월계()
    End Sub

#End Region

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim f As New frmPRINT
        config.al독립폼.Add(New Object() {f, ""})

        f.Text = "품목월계"
        f.Title = Me.up이월연도.Value & "년 품목월계"
        f.SubTitle = New String() {c코드 & " " & Me.mstr품목명}

        '20080412 추가
        f.c환경폭디폴트 = "일반 거래처"

        f.c환경폰트디폴트 = "new C본사재고(true).mst_Saupjang&NewItemGt4(true).new MakeCode(100001).Code & new Euc(true).stdTextBox"

        ' The preview's own sheet is replaced by fpUTIL.fpClone of FpS, so it prints the table as
        ' it is now filled.
        f.fp.Sheets.Remove(f.fpS)
        f.fp.Sheets.Add(fpUTIL.fpClone(Me.FpS))

        f.ShowDialog()

    End Sub

    Private Sub tb전기이월_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb전기이월.LostFocus
        Call Me.년월계()
    End Sub

    Private Sub ItemGt4_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marks Escape as consumed before the form closes.
                e.Handled = True
                Me.Close()
        End Select

    End Sub

End Class
