Partial Module ItemUT


  ''' <summary>
  ''' Looks up names and item figures by code by building a SQL string with the integer code
  ''' concatenated in, filling a DataTable through an OleDb adapter and reading the first matching
  ''' row. When nothing matches, the lookups return an empty string or zeros. The two name families
  ''' differ: F대분류명 queries decodetab for a single column, while F대대분류명 scans every row of 대대분류명테이블
  ''' across fifty numbered code columns. That table comes either from the caller or from a fresh
  ''' query.
  ''' </summary>
  Public Function F대분류명(ByVal ParamConn As OleDb.OleDbConnection, ByVal partcode As Int32, Optional ByVal itemcode As Integer = 0) As String
    Dim aDap As OleDb.OleDbDataAdapter
    Dim ResultValue As String = ""



    ' A positive itemcode overrides the passed partcode with the item's PARTCODE from
    ' ItemReadFast. A zero or negative itemcode keeps the caller's code.
    If itemcode > 0 Then
      partcode = CType(ItemReadFast(ParamConn, enDbItem.PARTCODE, itemcode, False, False), Integer)
    End If


    Dim CmdStr As String
    Dim DT As DataTable

    CmdStr = "select 소분류명 from decodetab where 대분류코드 = " & partcode
    aDap = New OleDb.OleDbDataAdapter(CmdStr, ParamConn)
    DT = New DataTable
    aDap.Fill(DT)
    ' Only the first returned row is read, so a code with no row yields "".
    If DT.Rows.Count > 0 Then ResultValue = NullToStr(DT.Rows(0).Item(0))
    Return ResultValue
  End Function
  Public Function F대분류명(ByVal partcode As Int32) As String
    Dim aDap As OleDb.OleDbDataAdapter
    Dim ResultValue As String = ""
    ' This connection is built from config.ConnStr and passed to the adapter still closed; Fill
    ' opens it for the query and closes it again.
    Dim 접속 As New OleDb.OleDbConnection(config.ConnStr)


    Dim CmdStr As String
    Dim DT As DataTable

    CmdStr = "select 소분류명 from decodetab where 대분류코드 = " & partcode
    aDap = New OleDb.OleDbDataAdapter(CmdStr, 접속)
    DT = New DataTable
    aDap.Fill(DT)
    If DT.Rows.Count > 0 Then ResultValue = NullToStr(DT.Rows(0).Item(0))
    Return ResultValue
  End Function
  Public Function F대대분류명(ByVal dt대대분류명 As DataTable, ByVal partcode As Integer) As String
    Dim i As Integer
    Dim j As Integer
    Dim R1 As DataRow
    Dim ResultValue As String
    ResultValue = ""

    ' There is no early exit, so when several rows match, the last matching row's name is
    ' returned.
    For i = 0 To dt대대분류명.Rows.Count - 1
      R1 = dt대대분류명.Rows(i)
      For j = 1 To 50
        If partcode = NullToNum(R1("대대분류코드" & PSTR(j))) Then
          ResultValue = NullToStr(R1("대대분류명"))
        End If
      Next
      R1 = Nothing
    Next

    Return ResultValue

  End Function
  Public Function F대대분류명(ByVal ParamConn As OleDb.OleDbConnection, ByVal partcode As Integer) As String
    Dim ResultValue As String = ""

    ' Every call reloads the whole table, unlike the overload that scans a table the caller
    ' already holds.
    Dim aDap As New OleDb.OleDbDataAdapter("select * from 대대분류명테이블", ParamConn)
    Dim DT As New DataTable
    Dim i As Integer
    Dim j As Integer
    Dim R1 As DataRow
    aDap.Fill(DT)

    For i = 0 To DT.Rows.Count - 1
      R1 = DT.Rows(i)
      For j = 1 To 50
        If partcode = NullToNum(R1("대대분류코드" & PSTR(j))) Then
          ResultValue = NullToStr(R1("대대분류명"))
        End If
      Next
      R1 = Nothing
    Next

    Return ResultValue

  End Function

  Public Function ITEMSUB(ByVal ParamConn As OleDb.OleDbConnection, ByVal itemcode As Integer) As Decimal()

    ' Index 0 holds 적립율 and index 1 holds 할인율; both stay 0 when itemcode has no row.
    Dim itemsubValue(1) As Decimal
    itemsubValue(0) = 0
    itemsubValue(1) = 0
    Dim cmdstr As String = "select * from itemtab where 코드번호 = " & itemcode
    Dim aDap As New OleDb.OleDbDataAdapter(cmdstr, ParamConn)
    Dim DT As New DataTable
    aDap.Fill(DT)
    If DT.Rows.Count > 0 Then
      itemsubValue(0) = NullToNum(DT.Rows(0)("적립율"))
      itemsubValue(1) = NullToNum(DT.Rows(0)("할인율"))
    End If

    Return itemsubValue
  End Function
  Public Function BON_JEGO(ByVal ParamConn As OleDb.OleDbConnection, ByVal itemcode As Integer) As Decimal()

    Dim RESULTVALUE(2) As Decimal

    RESULTVALUE(0) = 0
    RESULTVALUE(1) = 0
    RESULTVALUE(2) = 0

    ' The year of config.x가상시계, passed through cYY, picks the table, e.g. itemcode 1005 queries
    ' itemtab_ followed by that suffix.
    Dim lastyY As String = cYY(config.x가상시계.Year)

    Dim strlastYY As String = "_" & lastyY

      Dim cmdstr As String = "select * from itemtab" & strlastYY & " where 코드번호 = " & itemcode


    Dim aDap As New OleDb.OleDbDataAdapter(cmdstr, ParamConn)
    Dim DT As New DataTable
    aDap.Fill(DT)
    If DT.Rows.Count > 0 Then

      ' Indexes 0 to 2 hold current, previous-day and previous-month stock; adding to the zeroed
      ' slots leaves just the row's values.
      RESULTVALUE(0) += NullToNum(DT.Rows(0)("현재고"))
      RESULTVALUE(1) += NullToNum(DT.Rows(0)("전일재고"))
      RESULTVALUE(2) += NullToNum(DT.Rows(0)("전월재고"))

    End If

    Return RESULTVALUE
  End Function
End Module
