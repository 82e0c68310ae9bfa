Public Class clsWaitHeaders_List
	''' <summary>
	''' Rebuilt from scratch by HeaderSetting on every HeaderDT call, so each call returns a new
	''' table rather than adding to the previous one.
	''' </summary>
	Private DTReturn As DataTable
	''' <summary>
	''' Rows are read in their existing order, and grouping only compares a row with the current
	''' group, so a category that reappears after another one starts a second header row.
	''' </summary>
	Private DTsource As New DataTable
    ''' <summary>
    ''' Only source rows whose 대분류코드 equals this value are grouped; every other row is skipped.
    ''' </summary>
    Private CurWaitTitle As Integer = 21
    Sub New(ByVal Dt As DataTable)
		DTsource = Dt
        ' The value is chosen once here, so changing the setting later does not affect an existing
        ' instance.
        If SetInfo.수주를견적으로대체 Then
            CurWaitTitle = 14
        End If
	End Sub
	''' <summary>
	''' An empty source, or one with no matching rows, gives a table that has the columns but no
	''' rows.
	''' </summary>
	Public Function HeaderDT() As DataTable
		HeaderGroup()
		Return DTReturn
	End Function

	Private Sub HeaderGroup()
		' Stays True until the first matching row, so the blank DR made before the loop is never
		' added, and nothing is added at the end when no row matched.
		Dim HaveDT As Boolean = True
        Dim PrevWaitTitle As String = ""
		Dim DR As DataRow
		Dim NewMeno As String
		Dim RowIndex As Integer
        Dim TelverexMeno As String = ""
        Dim TelverexMeno2 As String = ""

        Dim PrevWaitCode20 As String = ""
        Dim Price As Decimal = 0

		HeaderSetting()
		DR = DTReturn.NewRow

        For Each Dr0 As DataRow In DTsource.Rows
            If Dr0("대분류코드") = CurWaitTitle Then
                '분류가 바뀜
                NewMeno = Dr0("대분류명")
                ' A new 대분류명 closes the pending header row and starts another; the group's first
                ' row supplies the date, memo, staff and starting total.
                If NewMeno <> PrevWaitTitle Then                '대분류가 바뀜
                    Price = 0
                    If HaveDT Then
                        HaveDT = False
                    Else
                        DTReturn.Rows.Add(DR)
                    End If
                    PrevWaitTitle = NewMeno
                    RowIndex = 1
                    TelverexMeno2 = ""
                    DR = DTReturn.NewRow
                    DR(SetInfo.SujuName & "일") = Dr0("수주일")

                    '"수주명1"
                    DR(SetInfo.SujuName & "1") = Dr0("수주명").ToString.Replace(NewMeno, "") & "외" & Format(Dr0("합계수량"), "@")
                    '"수주명2"
                    DR(SetInfo.SujuName & "2") = Dr0("수주명").ToString.Replace(SetInfo.SujuName & SetInfo.PosName, "")

                    DR(SetInfo.SujuName & "금액") = Dr0("수주금액")
                    DR("입금금액") = Dr0("입금금액")
                    ' Later rows of the same category are folded in only when their 공장코드 matches
                    ' this one; rows with another 공장코드 leave no trace in the result.
                    PrevWaitCode20 = Dr0("공장코드")
                    TelverexMeno = IIf(Dr0("메모").ToString.Trim = "", "", Dr0("메모").ToString)
                    DR(SetInfo.SujuName & "1") = TelverexMeno
                    DR(SetInfo.SawonTitleName) = Dr0(SetInfo.SawonTitleName)

                    '"청구금액2"
                    DR(SetInfo.SujuName & "2") = CDec(Dr0("수주금액") + Dr0("배송비")).ToString(fmNumber) & fmM1
                    ' The running total starts as 수주금액 plus 배송비, e.g. 10000 + 2000 = 12000, and is
                    ' shown with fmM1 until a second row is folded in.
                    Price = Dr0("수주금액") + Dr0("배송비")
                Else                                            '대분류가 같음
                    ' RowIndex starts at 1 and the memo is rewritten on each folded row, so it
                    ' ends as memo(N), where N counts the extra rows.
                    If PrevWaitCode20 = Dr0("공장코드") Then
                        DR(SetInfo.SujuName & "1") = TelverexMeno & "(" & RowIndex.ToString & ")"
                        DR(SetInfo.SujuName & "2") += " " & TelverexMeno2.Trim
                        RowIndex += 1

                        Price += Dr0("수주금액") + Dr0("배송비")
                        ' The total keeps growing, e.g. 12000 + 5000 + 0 = 17000, and the trailing
                        ' + marks it as a sum of several orders.
                        DR(SetInfo.SujuName & "2") = Price.ToString(fmNumber) & "+"
                    End If
                End If
            End If
        Next
		' The last header row is added only here, because the other rows are added when the next
		' category begins.
		If HaveDT = False Then
			DTReturn.Rows.Add(DR)
		End If
	End Sub

    ''' <summary>
    ''' Column names are built from SetInfo.SujuName and SetInfo.SawonTitleName, the same
    ''' expressions HeaderGroup indexes by, so the two must change together; every column but the
    ''' date holds text, so totals are stored already formatted.
    ''' </summary>
    Private Sub HeaderSetting()
        DTReturn = New DataTable
        Dim DC As New DataColumn

        DC.DataType = Type.GetType("System.DateTime")
        DC.ColumnName = SetInfo.SujuName & "일"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = "규격"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = SetInfo.SujuName & "1"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = SetInfo.SujuName & "2"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = SetInfo.SujuName & "금액"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = "수량"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = SetInfo.SawonTitleName
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = "거래처검색코드"
        DTReturn.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = Type.GetType("System.String")
        DC.ColumnName = "입금금액"
        DTReturn.Columns.Add(DC)
    End Sub

End Class
