Option Explicit On

Imports System.Text

''' <summary>
''' Builds SQL queries against MagamZ_New for one employee's records on one date, runs them, and
''' exposes the results as read-only properties for the day-closing summary. GetMagamDatas stores
''' the date in mMagamDate, runs two sum queries whose single-row tables go into mPanmeTable and mSugumTable, then runs six
''' count queries whose single counts go into integer fields. Every query builder reads mMagamDate and
''' SetInfo.SawonCode at the moment it is called, so the date must be stored before any builder
''' runs. The amount and quantity properties read row 0 of mPanmeTable or mSugumTable, so they need a successful
''' GetMagamDatas call first or they throw.
''' </summary>
Public Class clsDbDrMagam
    Inherits clsDb

    Public oDr As Dr_Web
    Public mSa As Integer
    Public mDate As String = ""
    Public 전표테이블 As String = ""
    Public cErrMsg As String = ""

    Public Sub New()
        oDr = New Dr_Web
    End Sub

    ''' <summary>
    ''' Single-row result of SQL_Total_Pan; the sales, return and quantity properties read their
    ''' columns from row 0.
    ''' </summary>
    Private mPanmeTable As DataTable
    ''' <summary>
    ''' Single-row result of SQL_Total_Suguem; the Gum properties read their sums from row 0.
    ''' </summary>
    Private mSugumTable As DataTable
    ''' <summary>
    ''' Date of the current run, set by GetMagamDatas and read by every query builder for the 자료구분
    ''' and 전표일자 filters.
    ''' </summary>
    Private mMagamDate As Date
    ''' <summary>
    ''' Count fields: mNoOfSheet backs NoOfSheet, mNoOfGurae NoOfGurae, mNoOfItem NoOfItem, kma NoOfCardSheet, mNoOfBankCount
    ''' NoOfBankCount and mNoOfCashCount NoOfCashCount; each is written only when its query succeeds.
    ''' </summary>
    Private mNoOfSheet As Integer
    Private mNoOfGurae As Integer
    Private mNoOfItem As Integer
    Private kma As Integer
    Private mNoOfBankCount As Integer
    Private mNoOfCashCount As Integer

    Public ReadOnly Property 총판매금액() As Decimal
        Get
            ' A SUM over no matching rows comes back as DBNull, so it is read as 0 instead of
            ' failing the CDec conversion.
            Return CDec(IIf(IsDBNull(mPanmeTable.Rows(0).Item("총판매금액")) = True, 0, mPanmeTable.Rows(0).Item("총판매금액")))
        End Get
    End Property

    Public ReadOnly Property 매출할인금액() As Decimal
        Get
            ' The sign is flipped, so a discount of 2000 in the table becomes -2000 here and is
            ' subtracted when 순판매액 adds it.
            Return CDec(IIf(IsDBNull(mPanmeTable.Rows(0).Item("판매할인금액")) = True, 0, mPanmeTable.Rows(0).Item("판매할인금액")) * -1)
        End Get
    End Property

    Public ReadOnly Property 반품금액() As Decimal
        Get
            ' Negated like the discount: a return total of 5000 becomes -5000.
            Return CDec(IIf(IsDBNull(mPanmeTable.Rows(0).Item("반품금액")) = True, 0, mPanmeTable.Rows(0).Item("반품금액")) * -1)
        End Get
    End Property

    Public ReadOnly Property 순판매액() As Decimal
        Get
            ' Both deductions are already negative, so adding them subtracts: 100000 gross, 5000
            ' returned and 2000 discounted give 100000 - 5000 - 2000 = 93000.
            Return 총판매금액 + 반품금액 + 매출할인금액
        End Get
    End Property

    Public ReadOnly Property TotPanmeEA() As Decimal
        Get
            ' Same DBNull-to-0 rule as the amounts; this is the sold quantity before returns are
            ' taken off.
            Return CDec(IIf(IsDBNull(mPanmeTable.Rows(0).Item("판매수량")) = True, 0, mPanmeTable.Rows(0).Item("판매수량")))
        End Get
    End Property

    Public ReadOnly Property BanpumEA() As Decimal
        Get
            ' Negated return quantity, so PanmeEA can net it out by addition.
            Return CDec(IIf(IsDBNull(mPanmeTable.Rows(0).Item("반품수량")) = True, 0, mPanmeTable.Rows(0).Item("반품수량")) * -1)
        End Get
    End Property

    Public ReadOnly Property PanmeEA() As Decimal
        Get
            ' For example, 50 sold and 3 returned give 50 + (-3) = 47.
            Return TotPanmeEA + BanpumEA
        End Get
    End Property

    Public ReadOnly Property NoOfGurae() As Integer
        Get
            Return mNoOfGurae
        End Get
    End Property

    Public ReadOnly Property NoOfItem() As Integer
        Get
            Return mNoOfItem
        End Get
    End Property

    Public ReadOnly Property NoOfSheet() As Integer
        Get
            Return mNoOfSheet
        End Get
    End Property


    Public ReadOnly Property GumTotSugum() As Decimal
        Get
            ' Sum of totalG minus sugumG over the rows selected by SQL_Total_Suguem, with DBNull
            ' read as 0.
            Return CDec(IIf(IsDBNull(mSugumTable.Rows(0).Item("GumTot기록건수")) = True, 0, mSugumTable.Rows(0).Item("GumTot기록건수")))
        End Get
    End Property

    Public ReadOnly Property GumBankGum() As Decimal
        Get
            Return CDec(IIf(IsDBNull(mSugumTable.Rows(0).Item("GumBank기록건수")) = True, 0, mSugumTable.Rows(0).Item("GumBank기록건수")))
        End Get
    End Property

    Public ReadOnly Property GumCardGum() As Decimal
        Get
            Return CDec(IIf(IsDBNull(mSugumTable.Rows(0).Item("GumCard기록건수")) = True, 0, mSugumTable.Rows(0).Item("GumCard기록건수")))
        End Get
    End Property

    Public ReadOnly Property GumCashGum() As Decimal
        Get
            Return CDec(IIf(IsDBNull(mSugumTable.Rows(0).Item("GumCash기록건수")) = True, 0, mSugumTable.Rows(0).Item("GumCash기록건수")))
        End Get
    End Property

    Public ReadOnly Property NoOfCardSheet() As Integer
        Get
            Return kma
        End Get
    End Property

    Public ReadOnly Property NoOfBankCount() As Integer
        Get
            Return mNoOfBankCount
        End Get
    End Property

    Public ReadOnly Property NoOfCashCount() As Integer
        Get
            Return mNoOfCashCount
        End Get
    End Property

    Public ReadOnly Property NetGum() As Decimal
        Get
            ' Gross sales less the total from GumTotSugum; 100000 sold and 60000 summed give
            ' 40000.
            Return 총판매금액 - GumTotSugum
        End Get
    End Property

    ''' <summary>
    ''' Returns False only when one of the two sum queries fails; a failed count query is passed
    ''' over and the method still returns True.
    ''' </summary>
    Public Function GetMagamDatas(ByVal dDate As Date) As Boolean
        ' Must come first: each query builder below is evaluated as the argument to
        ' SelectDataTable and reads mMagamDate while building its SQL text.
        mMagamDate = dDate
        Dim bSuccess As Boolean
        bSuccess = True
        ' A failure here returns before mSugumTable is touched, so mSugumTable keeps whatever table an earlier
        ' call left in it.
        If SelectDataTable(SQL_Total_Pan) Then
            mPanmeTable = DTselect()
        Else
            Return False
        End If

        ' If this fails, mPanmeTable already holds the new date's sales while mSugumTable still holds its earlier
        ' contents.
        If SelectDataTable(SQL_Total_Suguem) Then
            mSugumTable = DTselect()
        Else
            Return False
        End If

        ' For the count queries a failure does not stop the run, and the field is not reset, so it
        ' keeps the value from an earlier call.
        If SelectDataTable(QRY_NoOfSheet) Then
            mNoOfSheet = CInt(DTselect().Rows(0).Item(0))
        End If

        If SelectDataTable(QRY_NoGuraeNo) Then
            mNoOfGurae = CInt(DTselect().Rows(0).Item(0))
        End If

        If SelectDataTable(QRY_NoOfItem) Then
            mNoOfItem = CInt(DTselect().Rows(0).Item(0))
        End If

        If SelectDataTable(QRY_NoOfCardSheet) Then
            kma = CInt(DTselect().Rows(0).Item(0))
        End If

        If SelectDataTable(QRY_NoOfBankItemCount) Then
            mNoOfBankCount = CInt(DTselect().Rows(0).Item(0))
        End If

        If SelectDataTable(QRY_NoOfCashItemCount) Then
            mNoOfCashCount = CInt(DTselect().Rows(0).Item(0))
        End If
        Return True
    End Function

    ''' <summary>
    ''' Every query builder shares three filters: 자료구분 from SetInfo(mMagamDate), CD equal to the employee's
    ''' SawonCode, and 전표일자 from dDateStrShort(mMagamDate); all values are concatenated straight into the
    ''' SQL text.
    ''' </summary>
    Private Function QRY_NoOfCashItemCount() As String
        Dim SQL As New StringBuilder(200)
        SQL.Append("Select Count(기록번호) ")
        SQL.Append("as 기록건수 From MagamZ_New	")
        SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
        SQL.Append(" AND CD = " & SetInfo.SawonCode.ToString)
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        ' The CByte values are turned back into text, so the condition reads gubun = 5 or gubun =
        ' 28.
        SQL.Append(" and (gubun = " & CStr(CByte(5)) & " or gubun = " & CStr(CByte(28)) & ")")
        Return SQL.ToString
    End Function

    Private Function QRY_NoOfBankItemCount() As String
        Dim SQL As New StringBuilder(200)
        SQL.Append("Select Count(기록번호) ")
        SQL.Append("as 기록건수 From MagamZ_New	")
        SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
        SQL.Append(" AND CD = " & SetInfo.SawonCode.ToString)
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        ' Rows whose gubun equals ConditionQryKind_Etc are left out of this count.
        SQL.Append(" and CardYesNo = 3 and gubun <> " & ConditionQryKind_Etc.ToString)
        Return SQL.ToString
    End Function

    Private Function QRY_NoOfSheet() As String
        Dim SQL As New StringBuilder(200)
        SQL.Append("Select Count(bunho) ")
        SQL.Append("as 내역건수 From MagamZ_New	")
        SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
        SQL.Append(" AND CD = " & SetInfo.SawonCode.ToString)
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        SQL.Append(" and gubun = 28")
        Return SQL.ToString
    End Function

    Private Function QRY_NoGuraeNo() As String
        Dim SQL As New StringBuilder(200)
        ' Distinct bunho counts each number once, even when it appears on several rows.
        SQL.Append("Select Count(Distinct bunho) ")
        SQL.Append("as 내역건수 From MagamZ_New	")
        SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
        SQL.Append(" AND CD = " & SetInfo.SawonCode.ToString)
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        ' Only rows with keyI = 1 take part, while QRY_NoOfItem takes every row whose keyI is not
        ' 0.
        SQL.Append(" and gubun = 11 and keyI = 1")
        Return SQL.ToString
    End Function

    Private Function QRY_NoOfCardSheet() As String
        Dim SQL As New StringBuilder(200)
        SQL.Append("Select Count(Distinct bunho) ")
        SQL.Append("as 내역건수 From MagamZ_New	")
        SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
        SQL.Append(" AND CD = " & SetInfo.SawonCode.ToString)
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        SQL.Append(" and gubun = 33")
        Return SQL.ToString
    End Function

    Private Function QRY_NoOfItem() As String
        Dim SQL As New StringBuilder(200)
        SQL.Append("Select Count(기록번호) ")
        SQL.Append("as 내역건수 From MagamZ_New	")
        SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
        SQL.Append(" AND CD = " & SetInfo.SawonCode.ToString)
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        SQL.Append(" and gubun = 11 and keyI <> 0")
        Return SQL.ToString
    End Function
    ''' <summary>
    ''' Sums quantities and amounts by gubun in one pass: rows matching ConditionQryKind_MaeChul
    ''' feed the sales columns, rows matching ConditionQryKind_BanPum feed the return columns, and
    ''' any other row adds 0 to each.
    ''' </summary>
    Private Function SQL_Total_Pan() As String

        Dim SQL As New StringBuilder(300)
        If SetInfo.Xdb = "JUNA" Then
            SQL.Append("Select ")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then suryang else 0 end) as 판매수량,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_BanPum & " then suryang else 0 end) as 반품수량,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then totalG else 0 end) as 총판매금액,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then NetG else 0 end) as 순매출금액,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then sugumG else 0 end) as 판매할인금액,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_BanPum & " then NetG else 0 end) as 반품금액")
            SQL.Append(" From MagamZ_New ")
            SQL.Append(" Where 자료구분 = " & SetInfo(mMagamDate))
            SQL.Append(" AND (gubun = " & ConditionQryKind_MaeChul & " or gubun = " & ConditionQryKind_BanPum & ")")
            SQL.Append(" and CD = " & SetInfo.SawonCode.ToString)
        Else
            SQL.Append("Select ")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then suryang else 0 end) as 판매수량,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_BanPum & " then suryang else 0 end) as 반품수량,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then totalG else 0 end) as 총판매금액,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then NetG else 0 end) as 순매출금액,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_MaeChul & " then sugumG else 0 end) as 판매할인금액,")
            SQL.Append("Sum(case gubun When " & ConditionQryKind_BanPum & " then NetG else 0 end) as 반품금액")
            SQL.Append(" From MagamZ_New ")
            SQL.Append(" Where 자료구분 = " & SetInfo(mMagamDate))
            SQL.Append(" AND (gubun = " & ConditionQryKind_MaeChul & " or gubun = " & ConditionQryKind_BanPum & ")")
            SQL.Append(" and CD = " & SetInfo.SawonCode.ToString)
        End If
        ' Appended after either branch, so both branches share the same date filter.
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        Return SQL.ToString
    End Function


    ''' <summary>
    ''' Builds one row of four sums over the employee's rows for the date; the columns ending in
    ''' 기록건수 hold sums of amount columns, which the Gum properties read as Decimal.
    ''' </summary>
    Private Function SQL_Total_Suguem() As String

        Dim SQL As New StringBuilder(200)
        If SetInfo.Xdb = "JUNA" Then
            SQL.Append("Select ")
            ' GumBank takes chukG and hapbuG off the same Totalg minus sugumG base, while GumCard
            ' and GumCash both compute Totalg minus chukG.
            SQL.Append("Sum(totalG-sugumG) as GumTot기록건수,")
            SQL.Append("Sum(Totalg-sugumg-chukG-hapbuG) as GumBank기록건수,")
            SQL.Append("Sum(Totalg-chukG) as GumCard기록건수,")
            SQL.Append("Sum(Totalg-chukG) as GumCash기록건수 ")
            SQL.Append("From MagamZ_New	")
            SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
            SQL.Append(" AND gubun in (" & SetInfo.ConditionQryKind_IpGum & ")")
            SQL.Append(" and CD = " & SetInfo.SawonCode.ToString)
        Else
            SQL.Append("Select ")
            SQL.Append("Sum(totalG-sugumG) as GumTot기록건수,")
            SQL.Append("Sum(Totalg-sugumg-chukG-hapbuG) as GumBank기록건수,")
            SQL.Append("Sum(Totalg-chukG) as GumCard기록건수,")
            SQL.Append("Sum(Totalg-chukG) as GumCash기록건수 ")
            SQL.Append("From MagamZ_New	")
            SQL.Append("Where 자료구분 = " & SetInfo(mMagamDate))
            SQL.Append(" AND gubun in (" & SetInfo.ConditionQryKind_IpGum & ")")
            SQL.Append(" and CD = " & SetInfo.SawonCode.ToString)
        End If
        ' Appended after either branch, so the date filter applies whichever Xdb branch ran.
        SQL.Append(" and 전표일자 = " & dDateStrShort(mMagamDate))
        Return SQL.ToString
    End Function

End Class
