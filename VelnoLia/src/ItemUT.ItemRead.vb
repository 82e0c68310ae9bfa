Option Strict Off
Option Explicit On
Imports System.Data.OleDb
''' <summary>
''' Reads one product row from the item table by its code, keeps the field names and values in
''' shared module arrays, and returns the value of the requested field. ItemRead caches the last
''' code in xItem최근읽은코드 and queries again only when that code changes or a re-read is forced.
''' ITEMKIND and VATKIND map numeric codes to text through lookup arrays.
''' </summary>
Module ItemUT
	Public Function ItemRead(ByVal cField As String, ByVal nItemCode As Integer, Optional ByVal is다시읽기 As Boolean = False, Optional ByVal is에러표시 As Boolean = False) As Object
		' 목적 : item 테이블을 읽어 어레이에 대입
		' ex) 편집중 필드에 저장을 해야 하는 경우에, 다시 select한다 (다시읽기, 에러표시는 디폴트 false)
		
		Dim i As Integer
		Dim bFound As Boolean
		Dim result As Object
		
		result = ""
		bFound = False
		
		If nItemCode = 0 Or cField = "" Then
			If is에러표시 = True Then
				MsgBox("ItemRead Error " & cField + CStr(nItemCode))
				End
			Else
				Return "ItemRead Error " & cField + "," + CStr(nItemCode)
			End If
		End If
		
		' Only queries when is다시읽기 is set or the code differs from xItem최근읽은코드; two calls in a row
		' for code 5 run one query, and the second reads the cached arrays.
		If (nItemCode > 0 And (is다시읽기 Or nItemCode <> xItem최근읽은코드)) Then
			
			Using conn As New OleDbConnection(ConnStr)
			conn.Open()
			Dim cmd As OleDbCommand
			cmd = conn.CreateCommand()
			cmd.CommandText = "Select * From item Where ICODE= " & CStr(nItemCode)
			
			Using reader As OleDbDataReader = cmd.ExecuteReader
			If reader.Read Then
				' Names and values are kept in parallel arrays of the same length, so index i in
				' one matches index i in the other.
				ReDim aItemFieldInfo(reader.FieldCount - 1)
				ReDim aItemNowInfo(reader.FieldCount - 1)
				
				For i = 0 To reader.FieldCount - 1
					aItemFieldInfo(i) = reader.GetName(i)
					Select Case reader.GetName(i)
						' Nulls in these text columns become strings through NullToStr, and IQDDS
						' goes through NullToNum.
						Case "ICHULHA", "IITNM", "IRSIK", "ISPEC", "IUNIT", "IREMARK", "INO", "IDAMDANGA"
							aItemNowInfo(i) = NullToStr(reader(i))
						Case "IQDDS"
							aItemNowInfo(i) = NullToNum(reader(i))
						Case Else
							aItemNowInfo(i) = reader(i)
					End Select
				Next i
			Else
				' An empty array marks a missing product, and the cached code is still updated, so
				' repeat calls for that code give the not-found result without querying.
				ReDim aItemNowInfo(-1)
			End If
			End Using
			End Using
			xItem최근읽은코드 = nItemCode
		End If
		
		If aItemNowInfo.Length = 0 Then
			Select Case cField
				' For these fields a missing product is reported as a text message, and any other
				' field returns 0.
				Case "GIRO", "OLDITEM", "GOSUPJANGO", "IONLYONE", "IJAEGOCODE", "IUSER", "IDAMDANGA", "GOSUPWON"
					Return "" + CStr(nItemCode) + ", 해당하는 품번이 존재하지 않습니다. DB 관리자에게 문의 바랍니다."
				Case Else
					Return 0
			End Select
		End If
		
		For i = 0 To aItemNowInfo.Length - 1
			' The name match ignores case, so "icode" finds ICODE.
			If aItemFieldInfo(i).ToUpper = cField.ToUpper Then
				result = aItemNowInfo(i)
				bFound = True
				Exit For
			End If
		Next 
		If bFound = False Then
			If is에러표시 = True Then
				MsgBox("ItemRead Error 2" & cField)
				End
			Else
				Return "해당하는 필드 없 ItemRead Error 2"
			End If
		End If
		
		Return result
	End Function
	
	Public Function ITEMKIND(ByVal nSUBYES As Integer) As String
		' Codes outside the array bounds, including negative ones, return fixed text instead of
		' raising an error.
		If nSUBYES >= 0 And nSUBYES <= a품목구분.Length - 1 Then
			Return a품목구분(nSUBYES)
		Else
			Return "불가능"
		End If
	End Function
	
	Public Function VATKIND(ByVal nVAT As Integer) As String
		If nVAT >= 0 And nVAT <= a세무처리.Length - 1 Then
			Return a세무처리(nVAT)
		Else
			Return "불가능aaaa"
		End If
	End Function
End Module
