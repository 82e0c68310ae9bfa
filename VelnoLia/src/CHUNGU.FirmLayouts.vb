Partial Public Class CHUNGU
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Connection that the count query and the warehouse adapter both run on; it must be open before
  ''' mode 2 of F태성바인텍 runs.
  ''' </summary>
  Private DB연결 As System.Data.OleDb.OleDbConnection
  Private 거래어댑터 As System.Data.OleDb.OleDbDataAdapter
  Private 출고조회명령 As System.Data.OleDb.OleDbCommand
  ''' <summary>
  ''' Warehouse table filled in mode 2. byp views its current rows sorted by name, and the fill step
  ''' resolves warehouse keys through that view.
  ''' </summary>
  Private 창고표 As DataTable
  Private byp As DataView
  ''' <summary>
  ''' Subtracted in the 총합계 and 총금액 formula, and printed as 당월매출.
  ''' </summary>
  Private 당월매출액 As Decimal
  Private 매출단가합계 As Decimal
  Private bzo As String
  Private bzp As String
  Private 전월말일자 As String
  ''' <summary>
  ''' Printed as 전월미수 and added first in the total. For example, 전월미수액 100, 매출금액합계 50, 매출부가세합계 5 and 당월매출액 30
  ''' give 100 + 50 + 5 − 30 = 125.
  ''' </summary>
  Private 전월미수액 As Decimal
  ''' <summary>
  ''' Detail entries indexed (0) to (3). Entry (0) holds a code: util.SUBS(…, 4, 5) gives the
  ''' printed label, and the part from position 9 onward gives the warehouse key. Entries (1) to (3)
  ''' are amounts.
  ''' </summary>
  Private 상세목록 As ArrayList
  ''' <summary>
  ''' Note entries: (0) is the text, (1) is a kind where 5 means a payment, and (2) is an amount.
  ''' </summary>
  Private 비고목록 As ArrayList
  ''' <summary>
  ''' Number of 출고 rows whose 출고번호 matches the customer's col51 value. A value above zero switches
  ''' on the unpaid-balance texts.
  ''' </summary>
  Private 출고일치수 As Integer

  Private Sub ccd()
    MsgBox("출고 정보 수정.")
  End Sub
  ''' <summary>
  ''' Runs in three modes. Mode 1 loads settings and puts the template into the preview. Mode 2
  ''' loads counts and warehouses. Any other value fills the preview sheet. The fill step reads
  ''' 인쇄창.fp.Sheets(0), byp and 출고일치수, so modes 1 and 2 must run before it.
  ''' </summary>
  Public Sub F태성바인텍(n초기화 As Integer)
    Dim a, b As Integer
    Dim img As Image
    If n초기화 = 1 Then
      ' The settings are read only while bzo is still empty, so they load once per form. If the
      ' stored setting is itself empty, they are read again on every call.
      If bzo = "" Then
        bzo = util.cfgRead("ck계산서사용", "", "")
        bzp = util.cfgRead("ck상세내역포함", "", "")
      End If
      If System.IO.File.Exists((System.Windows.Forms.Application.StartupPath & "\태성상단.bmp")) Then
        img = Image.FromFile(System.Windows.Forms.Application.StartupPath & "\태성상단.bmp")
        Me.Fp태성S.Cells(3, 3).Value = img
      End If
      ' Every later step edits 인쇄창.fp.Sheets(0). That is this added sheet only if the preview held
      ' no sheet before.
      인쇄창.fp.Sheets.Add(fpUTIL.fpClone(Me.Fp태성S))
      인쇄창.Text = "출력미리보기&P"
      인쇄창.Title = "출력 미리보기 R/V"
      인쇄창.is공급자인쇄 = False
      인쇄창.is헤더 = False
    ElseIf n초기화 = 2 Then
      Dim pid As String = DBUtil.GuraeRead("col51", mCust, False, False)
      출고조회명령 = DB연결.CreateCommand
      출고조회명령.CommandText = "select count(*) from 출고 where 출고번호=?"
      ' A missing customer value is bound as an empty string instead of Nothing.
      출고조회명령.Parameters.AddWithValue("?", If(pid, ""))
      ' NullToNum turns a null scalar into a number before the conversion, so 출고일치수 is set even when
      ' the query returns nothing.
      출고일치수 = Convert.ToInt32(util.NullToNum(출고조회명령.ExecuteScalar))
      거래어댑터 = New OleDb.OleDbDataAdapter("select * from 창고 ", Me.DB연결)

      창고표 = New DataTable
      거래어댑터.Fill(창고표)
      byp = New DataView(창고표)
      byp.RowStateFilter = DataViewRowState.CurrentRows
      byp.Sort = "name"
      Return
    Else
      Dim rowcount, limitrow As Integer
      rowcount = 16
      limitrow = 20
      Dim sh As FarPoint.Win.Spread.SheetView = 인쇄창.fp.Sheets(0)
      ' Cell (2,3) keeps its template content only for company number 12. For every other company
      ' it is blanked.
      If config.svCOMPNO <> "12" Then
        sh.Cells(2, 3).Text = ""
      End If
      sh.DefaultStyle.CellType = util_Farpoint.TxtCell
      sh.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      sh.Cells(0, 0).Text = "거 래 명 세 서"
      sh.Cells(3, 0).Text = "상 호 : " & lb거래처.Text & "                  "
      sh.Cells(7, 1).Text = util.TRG(매출금액합계 + 매출부가세합계, config.xxPICGUM, "") & ""

      If 출고일치수 > 0 Then
        ' The same mCust value is passed as the key to every SaRead call in this branch.
        sh.Cells(8, 3).Text = "○ 당월미수 : " + DBUtil.SaRead("var51", mCust, False) + (vbCrLf & "○ ") + DBUtil.SaRead("col51", mCust, False)


        sh.Cells(12, 0).Text = DBUtil.SaRead("col51", mCust, False).ToString + DBUtil.SaRead("col52", mCust, False)

      Else
        sh.Cells(8, 3).Text = ""
        sh.Cells(12, 0).Text = ""
      End If
      sh.Cells(10, 2).Text = util.TRA(매출금액합계, config.xxPICGUM, "", -1, -1)
      sh.Cells(10, 3).Text = util.TRA(매출부가세합계, config.xxPICGUM, "", -1, -1)
      sh.Cells(10, 4).Text = util.TRA(매출금액합계 + 매출부가세합계, config.xxPICGUM, "", -1, -1)
      sh.Cells(10, 2, 10, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

      ' With the checkbox on, the summary line uses the same formula as the 총합계 row in F대용라벨.
      If ck선택사항.Checked Then
        sh.Cells(11, 0).Text = "합계 : " & util.TRG(전월미수액, config.xxPICGUM, "") & "        전회계금액 : " & util.TRG(매출금액합계 + 매출부가세합계, config.xxPICGUM, "") & "        " & _
                                          "총금액 : " & util.TRG(전월미수액 + 매출금액합계 + 매출부가세합계 - 당월매출액, config.xxPICGUM, "")

      Else
        sh.Cells(11, 0).Text = ""
      End If
      sh.Cells(13, 0).Text = bzo
      sh.Cells(14, 0).Text = bzp
      sh.Cells(18, 0).Text = "안녕하십니까. " & lb거래처.Text
      sh.Cells(18, 2).Text = "상기와 같이 발주를 드립니다."
      ' Detail rows are inserted at row 10, which pushes the template's lower rows down by
      ' 상세목록.Count. rowcount follows that shift: with 3 entries it goes from 16 to 19.
      If 상세목록.Count > 0 Then
        sh.AddRows(10, 상세목록.Count)
        rowcount += 상세목록.Count
      End If
      For a = 0 To 상세목록.Count - 1
        sh.Cells(10 + a, 0).Text = util.SUBS(상세목록(a)(0), 4, 5)
        Dim pid As Int32 = CInt(util.drVAL(util.SUBS(상세목록(a)(0), 9, 10000000), True))
        ' byp is sorted by name, so Find compares the key against that column. When there is no
        ' match, the row shows "??" instead of a name.
        b = byp.Find(pid)
        If b > -1 Then
          sh.Cells(10 + a, 1).Text = byp.Item(b).Item("name")
        Else
          sh.Cells(10 + a, 1).Text = "??"
        End If
        sh.Cells(10 + a, 2).Text = util.TRA(상세목록(a)(1), config.xxPICGUM, "", -1, -1)
        sh.Cells(10 + a, 3).Text = util.TRA(상세목록(a)(2), config.xxPICGUM, "", -1, -1)
        sh.Cells(10 + a, 4).Text = util.TRA(상세목록(a)(3), config.xxPICGUM, "", -1, -1)
        sh.Cells(10 + a, 0, 10 + a, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sh.Cells(10 + a, 2, 10 + a, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
      Next

      ' Borders run from row 9 to one row past the detail block. Every column from 1 onward gets
      ' right and bottom edges, and column 0 also gets a left edge, which closes the block on the
      ' left.
      sh.Cells(9, 1, 10 + 상세목록.Count + 1, sh.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
      sh.Cells(9, 0, 10 + 상세목록.Count + 1, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, True, True)

      '=================================================================================
      '다음페이지 강제개행
      If sh.RowCount > util.drVAL(Me.tb스킵위치.Text, True) Then
        sh.AddRows(rowcount, limitrow)
      End If

      sh = Nothing

    End If
  End Sub
  ''' <summary>
  ''' With the flag set, the method only appends three summary rows at the columns that 인쇄창.pos
  ''' finds by header name, then returns. Otherwise it sorts the body, appends summary and balance
  ''' rows at fixed columns, and lists notes beside the balances.
  ''' </summary>
  Public Sub F대용라벨(is공급가청구액표시 As Boolean)
    Dim a, b, c, d As Integer
    Dim sh As FarPoint.Win.Spread.SheetView = 인쇄창.fp.Sheets(0)
    If is공급가청구액표시 Then
      sh.RowCount += 1
      c = sh.RowCount - 1
      sh.Cells(c, 인쇄창.pos("품명", True)).Text = "공급가액"
      sh.Cells(c, 인쇄창.pos("단가", True)).Text = util.TRG(매출단가합계, config.xxPICEA, "")
      sh.Cells(c, 인쇄창.pos("수량", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
      sh.Cells(c, 인쇄창.pos("금액", True)).Text = util.TRG(매출금액합계, config.xxPICGUM, "")
      sh.Cells(c, 인쇄창.pos("적요", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
      sh.RowCount += 1
      c = sh.RowCount - 1
      sh.Cells(c, 인쇄창.pos("품명", True)).Text = "부대세"
      sh.Cells(c, 인쇄창.pos("금액", True)).Text = util.TRG(매출부가세합계, config.xxPICGUM, "")
      sh.Cells(c, 인쇄창.pos("적요", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
      sh.RowCount += 1
      c = sh.RowCount - 1
      sh.Cells(c, 인쇄창.pos("품명", True)).Text = "청구액"
      sh.Cells(c, 인쇄창.pos("금액", True)).Text = util.TRG(매출금액합계 + 매출부가세합계, config.xxPICGUM, "")
      sh.Cells(c, 인쇄창.pos("적요", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
      Return
    End If

    sh.Cells(7, 0).Text = "상기금액 " & util.TRG(매출금액합계 + 매출부가세합계, config.xxPICGUM, "") & "정 (VAT포함)"

    ' Rows from 9 onward are copied into a detached sheet. That way only the body is sorted and
    ' the header rows above it stay in place.
    Dim sh2 As New FarPoint.Win.Spread.SheetView
    sh2.RowCount = sh.RowCount - 9
    '=========================================================================================
    '구매처 이름 정렬 수정
    sh2.ColumnCount = sh.ColumnCount
    sh2.DefaultStyle.CellType = util_Farpoint.TxtCell
    For a = 9 To sh.RowCount - 1
      For b = 0 To sh.ColumnCount - 1
        If b <= sh2.ColumnCount - 1 Then
          sh2.Cells(a - 9, b).Value = sh.Cells(a, b).Value
        End If
      Next
    Next
    '==========================================================================================

    Dim ts(4) As FarPoint.Win.Spread.SortInfo
    ' Sort keys are columns 0, 3, 4, 5 and 6, all ascending. Later keys only decide between rows
    ' that tie on the earlier ones.
    ts(0) = New FarPoint.Win.Spread.SortInfo(0, True, System.Collections.Comparer.Default)
    ts(1) = New FarPoint.Win.Spread.SortInfo(3, True, System.Collections.Comparer.Default)
    ts(2) = New FarPoint.Win.Spread.SortInfo(4, True, System.Collections.Comparer.Default)
    ts(3) = New FarPoint.Win.Spread.SortInfo(5, True, System.Collections.Comparer.Default)
    ts(4) = New FarPoint.Win.Spread.SortInfo(6, True, System.Collections.Comparer.Default)

    sh2.SortRows(0, sh2.RowCount, ts)
    인쇄창.SortRows사용했다 = True
    ' The sorted values are written back over the same rows, starting at row 9. The row count does
    ' not change.
    For a = 0 To sh2.RowCount - 1
      For b = 0 To 인쇄창.fp.Sheets(0).ColumnCount - 1
        If b <= sh2.ColumnCount - 1 Then
          sh.Cells(a + 9, b).Value = sh2.Cells(a, b).Value
        End If
      Next
    Next
    sh.RowCount += 1
    c = sh.RowCount - 1
    ' The three summary rows use fixed columns here: the label in column 5, 매출단가합계 in column 7 and
    ' the amount in the last column.
    sh.Cells(c, 5).Text = "공급가액"
    sh.Cells(c, 7).Text = util.TRG(매출단가합계, config.xxPICEA, "")
    sh.Cells(c, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.Cells(c, sh.ColumnCount - 1).Text = util.TRG(매출금액합계, config.xxPICGUM, "")
    sh.Cells(c, sh.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.RowCount += 1
    c = sh.RowCount - 1
    sh.Cells(c, 5).Text = "부대세"
    sh.Cells(c, sh.ColumnCount - 1).Text = util.TRG(매출부가세합계, config.xxPICGUM, "")
    sh.Cells(c, sh.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.RowCount += 1
    c = sh.RowCount - 1
    sh.Cells(c, 5).Text = "청구액"
    sh.Cells(c, sh.ColumnCount - 1).Text = util.TRG(매출금액합계 + 매출부가세합계, config.xxPICGUM, "")
    sh.Cells(c, sh.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.RowCount += 1
    c = sh.RowCount - 1
    ' d keeps the first balance row, so the notes written below start on that same row, beside the
    ' balances.
    d = c
    sh.Cells(c, 1).ColumnSpan = 2
    sh.Cells(c, 0).Text = "전월미수"
    sh.Cells(c, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    sh.Cells(c, 1).Text = 전월말일자
    sh.Cells(c, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    sh.Cells(c, 3).Text = util.TRA(전월미수액, config.xxPICGUM, "", -1, -1)
    sh.Cells(c, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.RowCount += 1
    c = sh.RowCount - 1
    sh.Cells(c, 1).ColumnSpan = 2
    sh.Cells(c, 0).Text = "전월매입"
    sh.Cells(c, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    sh.Cells(c, 1).Text = byq & "/" & byr
    sh.Cells(c, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    sh.Cells(c, 3).Text = util.TRA(매출금액합계 + 매출부가세합계, config.xxPICGUM, "", -1, -1)
    sh.Cells(c, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.RowCount += 1
    c = sh.RowCount - 1
    sh.Cells(c, 1).ColumnSpan = 2
    sh.Cells(c, 0).Text = "당월매출"
    sh.Cells(c, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    sh.Cells(c, 1).Text = byq & "/" & byr
    sh.Cells(c, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    sh.Cells(c, 3).Text = util.TRA(당월매출액, config.xxPICGUM, "", -1, -1)
    sh.Cells(c, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    sh.RowCount += 1
    c = sh.RowCount - 1
    sh.Cells(c, 1).ColumnSpan = 2
    sh.Cells(c, 0).Text = "총합계"
    sh.Cells(c, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    sh.Cells(c, 1).Text = byr
    sh.Cells(c, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    ' 총합계 = 전월미수액 + 매출금액합계 + 매출부가세합계 − 당월매출액, the same value as 총금액 in F태성바인텍.
    sh.Cells(c, 3).Text = util.TRA(전월미수액 + 매출금액합계 + 매출부가세합계 - 당월매출액, config.xxPICGUM, "", -1, -1)
    sh.Cells(c, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    c = d
    '적요 내역
    sh.Cells(c, 4).Text = "적요 내역"


    ' Notes fill columns 5 to 9 downward from row d. The four balance rows already exist, so with
    ' 6 notes only two new rows are appended.
    For a = 0 To 비고목록.Count - 1
      If c > sh.RowCount - 1 Then
        sh.RowCount += 1
      End If
      sh.Cells(c, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
      If 비고목록(a)(1) = 5 Then
        sh.Cells(c, 5).Text = "결제 : "
      Else
        sh.Cells(c, 5).Text = "메모 : "
      End If
      sh.Cells(c, 6).Text = 비고목록(a)(0)
      sh.Cells(c, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
      sh.Cells(c, 9).Text = util.TRA(비고목록(a)(2), config.xxPICGUM, "", -1, -1)
      sh.Cells(c, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
      c += 1

    Next


    ' Borders are drawn last so that they cover every appended row, from row 8 down to the final
    ' row.
    sh.Cells(8, 1, sh.RowCount - 1, sh.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
    sh.Cells(8, 0, sh.RowCount - 1, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, True, True)
    sh = Nothing
  End Sub
End Class
