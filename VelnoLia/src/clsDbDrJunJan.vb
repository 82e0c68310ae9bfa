Public Class clsDbDrJunJan
    Inherits clsDb
    ''' <summary>
    ''' strYears holds the year-table name built by IWolGum and strJunJanYears the one built by
    ''' CalcJunJan; each is overwritten on every call, so neither keeps a value between calls.
    ''' </summary>
    Dim strYears As String
    Dim strJunJanYears As String

    Dim strSelectSQL As String
    Dim strInsertSQL As String

    ''' <summary>
    ''' Gets the partner's carried-over amount by summing itemorigin over DrGureae rows joined to
    ''' that year's rows with Mangi=18. isnull turns an empty sum into 0.
    ''' </summary>
    Public Function IWolGum(ByVal GuraeCode As Integer, ByVal dDate As Date) As Decimal

        IWolGum = 0


        ' The table name is "T_" plus the four-digit year, so a date in 2015 reads from T_2015.
        strYears = "T_" + dDate.ToString("yyyy")
        Dim strSQL As String = "" +
                        "select isnull(sum(itemorigin),0) as mon " +
                        "from [DrGureae] left join (select * from " & strYears & " where (Mangi=18 )) a " +
                        "on DrGureae.SerialNo = a.SerialNo where GuraeCode = " & GuraeCode.ToString()

        ' If the query fails, the carried-over amount is 0.
        If SelectDataTable(strSQL) Then
            IWolGum = CDec(Me.DTselect().Rows(0)("mon"))
        Else
            IWolGum = 0
        End If
    End Function

    Public Function CalcJunJan(ByVal GuraeCode As Integer, ByVal dDate As Date) As Decimal
        ' A serial of -1 means no serial filter.
        Return CalcJunJan(GuraeCode, -1, dDate)
    End Function
    Public Function CalcJunJan(ByVal GuraeCode As Integer, ByVal dNO As Integer, ByVal dDate As Date, Optional ByVal Now As Boolean = False) As Decimal
        strJunJanYears = "T_" + dDate.ToString("yyyy")

        CalcJunJan = IWolGum(GuraeCode, dDate)

        ' The window runs from the day before dDate up to, but not including, dDate. Both ends are
        ' passed through util.dDateStr.
        Dim dSaveFirstDate As String = util.dDateStr(CType(util.dDateStr(dDate.AddDays(-1)), Date))
        Dim dSaveLastDate As String = util.dDateStr(CType(util.dDateStr(dDate), Date))

        Dim strFrom As String = "   from " & strJunJanYears

        Dim strSQL As String
        Dim strWhere As String
        ' With -1, only the date column is compared. With Now, the date and time columns are added
        ' together before the comparison. Otherwise the date column is compared and SerialNo is
        ' also filtered.
        If dNO = -1 Then
            strWhere = "   where YNBS11T >= '" & dSaveFirstDate & "' and YNBS11T< '" & dSaveLastDate & "' "
        ElseIf Now = True Then
            strWhere = "  where cast(YNBS11T As DateTime)+cast(YNBS11TIME As DateTime) >= '" + dSaveFirstDate + "' " + _
                     "    and cast(YNBS11T As DateTime)+cast(YNBS11TIME As DateTime)< '" + dSaveLastDate + "' " + _
                 " and SerialNo= " + dNO.ToString + " "
        Else

            strWhere = "  where YNBS11T >= '" + dSaveFirstDate + "' " + _
                     "    and YNBS11T< '" + dSaveLastDate + "' " + _
                 " and SerialNo= " + dNO.ToString + " "
        End If

        ' The incoming side matches the partner on YNBS29.
        strSQL = "  select YNBS0" & 3 & ",YNBS0" & 6 & ",YNBS0" & 9 & ",YNBS" & 12 & _
                    ",YNBS" & 28 & " as ITMS,YNBS" & 19 & " as TUYAKI,YNBS" & 29 & " as STUYAKI ," & _
                  GuraeCode & " as GCD, YNBS" & 11 & " as ItemCode,YNBS" & 31 & _
                  ",YNBS" & 22 & " "

        ' The incoming result is added to the carried-over amount.
        CalcJunJan += CDec(FindScalar(strSQL + strFrom + strWhere + "    and YNBS29 = " & GuraeCode & " "))

        ' The outgoing side matches the partner on YNBS30, and its result is subtracted.
        strSQL = "  select YNBS0" & 4 & ",YNBS0" & 5 & ",YNBS" & 11 & ",YNBS" & 31 & _
            ",YNBS" & 30 & " as TUYAKI, " & GuraeCode & " as GCD,YNBS" & 12 & _
            ",YNBS" & 28 & ",YNBS" & 23 & " as STUYAKI "

        CalcJunJan -= CDec(FindScalar(strSQL + strFrom + strWhere + " and YNBS30 = " & GuraeCode & " "))

    End Function
End Class
