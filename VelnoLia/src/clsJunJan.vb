Public Class clsJunJan
    Inherits clsDb
    Private mChojaeTable As String
    Private mJubsuTable As String
    Private mRefundTypes As String
    Private mEtcTypes As String
    Public Sub New()
        MyBase.New()

    End Sub
    ''' <summary>
    ''' 전날 전잔 조회
    ''' </summary>
    ''' <param name="GuraeCode"></param>
    ''' <param name="dNO"></param>
    ''' <param name="dDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CalcJunJan(ByVal GuraeCode As Integer,
                               ByVal dNO As Integer,
                               ByVal dDate As Date, _
                               Optional ByVal Now As Boolean = False) As Decimal
        Dim dDate1, dDate2 As String
        Dim mRemain As Decimal
        Dim tQuery1, tQuery2, tQuery, tQuery3 As String
        ' Tables are split per year: the four-digit year of dDate is appended to each base name on
        ' every call.
        mChojaeTable = "chojae" & dDate.ToString("yyyy")
        mJubsuTable = "JubsuBon" & dDate.ToString("yyyy")
        mRemain = 0
        tQuery1 = "SELECT remain FROM " & mChojaeTable & " WHERE GuraeCode=" & GuraeCode.ToString()
        ' This is the customer's opening balance; only the first returned row is read, and a False
        ' lookup makes the balance start from zero.
        If Me.SelectDataTable(tQuery1) = True Then
            mRemain = CDec(Me.DTselect.Rows(0).Item("remain"))
        Else
            mRemain = 0
        End If
        ' The window runs from the day before dDate through dDate itself, and both ends are
        ' inclusive in the filter below.
        dDate1 = util.dDateStr(CDate(util.dDateStr(dDate.AddDays(-1))))
        dDate2 = util.dDateStr(CDate(util.dDateStr(dDate)))
        ' ISNULL turns an empty match into 0, so FindScalar adds nothing when no rows qualify.
        tQuery2 = "SELECT ISNULL(SUM(sGongGa)-SUM(rGongGa),0) as amount FROM " & mJubsuTable
        '전날 마감금액
        If Now = True Then
            ' Rows are limited to slip numbers up to dNO and leave out any row where _4, _5 and _6
            ' are all non-zero.
            tQuery = " AND yymmdd>='" & dDate1 & "' AND yymmdd<='" & dDate2 & "' AND dnos<=" & dNO.ToString() & " AND (NOT (_4!=0 and _5!=0 and _6!=0) )"
        Else
            tQuery = " AND yymmdd>='" & dDate1 & "' AND yymmdd<='" & dDate2 & "' AND dnos<=" & dNO.ToString() & " AND (NOT (_4!=0 and _5!=0 and _6!=0) )"
        End If

        '매입(3), 매출(6), 수납(9), 마이너스 수납(12), 과잉급여(28)
        '매출(19),단건반품(29)
        '매입환불(11),매출환불(31),보양식(22)
        tQuery3 = " WHERE ((dType IN ('" & 3 & "','" & 6 & "','" & 9 & "','" & 12 & "','" & 28 & _
                  "') AND GuraeCode='" & GuraeCode & "') OR (dType IN ('" & 19 & "','" & 29 & "') AND GuraeCode='" & GuraeCode & _
                  "') OR (dType IN ('" & 11 & "','" & 31 & "','" & 22 & "') AND GuraeCode='" & GuraeCode & "'))"
        ' tQuery3 opens with WHERE and tQuery with AND, so they must be joined in this order.
        ' Example: opening 1000, this sum 300 and refunds 50 give 1250.
        mRemain += Me.FindScalar(tQuery2 & tQuery3 & tQuery)  '계산후 잔액

        '환불금
        tQuery3 = " WHERE ((dType IN ('" & 4 & "','" & 5 & "','" & 11 & "','" & 31 & "','" & 30 & _
                  "') AND GuraeCode='" & GuraeCode & _
                  "') OR (dType IN ('" & 12 & "','" & 28 & "','" & 23 & "') AND GuraeCode='" & GuraeCode & "'))"
        ' Types 11, 31, 12 and 28 fall in both groups for this customer, so their net is added
        ' above and removed again here.
        mRemain -= Me.FindScalar(tQuery2 & tQuery3 & tQuery)
        Return mRemain
    End Function
End Class
