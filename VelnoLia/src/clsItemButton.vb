Public Class clsItemButton
	''' <summary>
	''' SetInfo.ShortCut_Type1 chooses the source for both PartList and ItemList, so category and
	''' item lists come from matching tables as long as the setting does not change between the two
	''' calls.
	''' </summary>
	Public Function PartList() As DataTable
		If SetInfo.ShortCut_Type1 Then
			Return SetConsList()
		Else
			Return SetList()
		End If
	End Function

	Public Function ItemList(ByVal Part_Code As Integer) As DataTable
		If SetInfo.ShortCut_Type1 Then
			Return GetItemList(Part_Code)
		Else
			Return SetList(Part_Code)
		End If
	End Function

	''' <summary>
	''' The select's result only picks the branch; callers receive DB.DTselect whether or not the
	''' select succeeded.
	''' </summary>
	Private Function GetItemList(ByVal PartCode As Integer) As DataTable
		Dim DB As New clsDbDrItem
		If DB.SelectDataTable(PartCode, clsSetInfo.eHowSearchItem.FindPartCode, True) Then
			Return DB.DTselect
		Else
			Return DB.DTselect
		End If
	End Function

	Private Function SetConsList() As DataTable
		Dim DB As New clsDbDrPartCode
		If DB.SelectDataTable("", clsSetInfo.eHowSearchPartCode.FindPartName) Then
			Return DB.DTselect
		Else
			Return DB.DTselect
		End If
	End Function

	Private Function SetList() As DataTable
		Dim DB As New clsDbDrPart
		If DB.SelectDataTable("", clsDbDrPart.eHowSearchPart.Part) Then
			' The 계정내역 column is renamed to Part only on success, so callers that read a Part
			' column depend on the select succeeding.
			DB.DTselect.Columns("계정내역").ColumnName = "Part"
			Return DB.DTselect
		Else
			Return DB.DTselect
		End If
	End Function

	''' <summary>
	''' This overload runs when ShortCut_Type1 is off and executes the SQL text built by
	''' FindChildItem.
	''' </summary>
	Private Function SetList(ByVal PartCode As Integer) As DataTable
		Dim DB As New clsDbDrItem
		If DB.SelectDataTable(FindChildItem(PartCode)) Then
			Return DB.DTselect
		Else
			Return DB.DTselect
		End If
	End Function


	Private Function SetList0(ByVal PartCode As Integer) As String
		Dim DB As New clsDbDrPart
		Dim DRpart As DataRow
		SetList0 = ""
		If DB.Find(PartCode.ToString, clsDbDrPart.eHowSearchPart.Code) = False Then Exit Function
		Dim I As Integer = 0
		Dim QItemList As String = ""
		Dim QxItemList As String = ""
		Do
			DRpart = DB.Current
			I += 1
			If Not IsDBNull(DRpart("품목" & I.ToString)) Then
				If DRpart("Item" & I.ToString) > 0 Then
					If I = 1 Then
						QItemList = DRpart("품목" & I.ToString)
					Else
						QItemList += "+" & DRpart("품목" & I.ToString)
					End If
				End If
			End If
		Loop While I < 50
		If QItemList.Length > 1 Then
			QItemList = "( " & QItemList
			QItemList = QItemList & ")"
		End If
		QxItemList = ""
		For I = 51 To 80
			If Not IsDBNull(DRpart("품목" & I.ToString)) Then
				If DRpart("Item" & I.ToString) > 0 Then
					If I = 51 Then
						QxItemList = DRpart("품목" & I.ToString)
					Else
						QxItemList += "+" & DRpart("품목" & I.ToString)
					End If
				End If
			End If
		Next
		If QxItemList.Length > 1 Then
			QxItemList = "/" & QxItemList
			QxItemList += ")"
			If QItemList.Length > 1 Then
				QItemList += ""
			End If
		End If
		If QxItemList.Length > 1 Or QItemList.Length > 1 Then
			SetList0 = """" & QItemList & QxItemList & """"
		End If
	End Function

	''' <summary>
	''' Builds a query for items under ParentCode PartKind that have any of Item1 through Item200
	''' above zero; PartKind is an Integer, so only digits reach the SQL text.
	''' </summary>
	Private Function FindChildItem(ByVal PartKind As Integer) As String
		Dim QSQL As New System.Text.StringBuilder(1000)
		Dim I As Integer
		QSQL.Append("SELECT [ItemName], [Item1] FROM [qryDrItem] ")
		QSQL.Append("WHERE ((")
		For I = 1 To 50
			QSQL.Append("([Item" & I.ToString & "]>0) OR ")
		Next
		' The ranges are appended out of order, but together with the closing clause each of Item1
		' to Item200 appears exactly once.
		For I = 151 To 200
			QSQL.Append("([Item" & I.ToString & "]>0) OR ")
		Next
		For I = 51 To 149
			QSQL.Append("([Item" & I.ToString & "]>0) OR ")
		Next
		QSQL.Append("([Item" & I.ToString & "]>0)) ")
		QSQL.Append("AND ([ParentCode]=" & PartKind.ToString)
		' Closes both the ParentCode group and the outer parenthesis opened by WHERE ((.
		QSQL.Append(")) ORDER BY [ItemName]")
		Return QSQL.ToString

	End Function
End Class
