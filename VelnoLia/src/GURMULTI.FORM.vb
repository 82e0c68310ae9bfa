Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class GURMULTI
	Inherits System.Windows.Forms.Form
	
	'아래과정이 반드시 필요하다
	Public Function F품목란(ByVal s As Integer, ByVal ri As Integer) As String
		' Only the item code comes from the FpS sheet row s. Every other value is read from a
		' parallel array at index ri, so s and ri must point at the same item.
		Dim 품목코드 As String = FpS.Cells(s, fp검색창유틸.pos("품목코드", True, True)).Text
		' 한글품명 is an Integer key. It is looked up in dv품목 below and is also printed directly in the
		' 결제일 column.
		Dim 한글품명 As Integer = ar품목코드(ri)
		Dim 결제수량 As Decimal = ar수량(ri)
		Dim 입력수량 As Decimal = arXCODE(ri)
		Dim 한글규격 As Decimal = ar단가(ri)
		Dim 단가 As Decimal = ar금액(ri)
		Dim 공급가 As Decimal = arECODE(ri)
		Dim 영문품명 As String = ar사유(ri)
		Dim 영문규격 As String = ar접수일(ri)
		Dim 은행사 As Integer = arDELDATE(ri)
		Dim 비고 As String = arETC1(ri)
		' When config value A8070 is 1, 영문품명 is blanked, so every column built from it prints
		' empty. That includes 영문품명, the 적요분리 columns, Summary and 적요1.
		If util.cfg숫자("A8070", "숫자", "") = 1 Then
			영문품명 = ""
		End If
		' If the key is not in dv품목, an empty line is returned before b품목란헤더수집 is cleared, so header
		' collection waits for a later call that succeeds.
		Dim 행번호 As Integer = dv품목.Find(한글품명)
		If 행번호 = -1 Then
			Return ""
		End If
		Dim sz As String = ""
		'16999 반복키가 품명영이고 결제일자범위 사용하면 특정결제일만 출력
		If util.DTOC(dt1.Value, False, 0) <> util.DTOC(dt2.Value, False, 0) AndAlso cb출력조건.SelectedIndex <> 1 AndAlso util.cfg숫자("0335", "", "") = 0 Then
			sz = util.SUBS(arJUSA(ri), 4, 10000000) '결제일자
		End If
		
		' A true b품목란헤더수집 replaces the header list with a fresh ArrayList, which is filled in the same
		' loop that builds this row.
		If b품목란헤더수집 = True Then
			config.x품목란확장_헤더 = New ArrayList
		End If
		Dim i As Integer
		' Each row of ar품목란정의 describes one output column. Index 0 is the key, 1 the width, 3 an
		' optional caption, and 2 chooses prtASPACE when empty or prtRSPACE otherwise for the
		' header.
		For i = 0 To ar품목란정의.GetUpperBound(0)
			Dim sz0 As Integer = CInt(ar품목란정의(i, 1))
			Dim zz1 As String = ar품목란정의(i, 0).ToString
			Dim zz2 As String = ar품목란정의(i, 3).ToString
			Dim sz3 As String = ar품목란정의(i, 2).ToString
			' Each header entry is {padded caption, width, index-2 value, key}. The caption is 목특기
			' when drAT returns above zero, otherwise the index-3 caption if set, otherwise the
			' key.
			If b품목란헤더수집 = True Then
				If sz3 = "" Then
					If util.drAT("목특기", zz1, False) > 0 Then
						config.x품목란확장_헤더.Add(New Object() {util.prtASPACE("목특기", sz0, " "), sz0, sz3, zz1})
					ElseIf zz2 <> "" Then
						config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(zz2, sz0, " "), sz0, sz3, zz1})
					Else
						config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(zz1, sz0, " "), sz0, sz3, zz1})
					End If
				ElseIf util.drAT("목특기", zz1, False) > 0 Then
					config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE("목특기", sz0), sz0, sz3, zz1})
				ElseIf zz2 <> "" Then
					config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(zz2, sz0), sz0, sz3, zz1})
				Else
					config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(zz1, sz0), sz0, sz3, zz1})
				End If
			End If
			Dim 행데이터 As DataRowView = dv품목.Item(행번호)
			' Most columns append one or two spaces and then a value padded to sz0. 공란 columns add
			' sz0 spaces with no separator. Unmatched keys and unmet conditions add nothing, so
			' the line length depends on the column list.
			Select Case zz1
				Case "결제일"
					sz = sz & "  " & util.drSTR(한글품명, sz0)
				Case "품목코드"
					sz = sz & "  " & util.drSTR(행데이터.Item("품목코드"), sz0)
				Case "품명규격"
					sz = sz & "  " & util.prtASPACE(행데이터.Item("C-A1"), sz0, " ")
				Case "품명"
					sz = sz & "  " & util.prtASPACE(util.NullToStr(행데이터.Item("C-A0")), sz0, " ")
				Case "고정품명"
					sz = sz & "  " & util.prtASPACE(행데이터.Item("XC-AD"), sz0, " ")
				Case "규격"
					sz += "  " + 행데이터.Item("XC-AE").Trim
				Case "공란1"
					sz &= util.REPL(" ", sz0)
				Case "공란2"
					sz &= util.REPL(" ", sz0)
				Case "공란3"
					sz &= util.REPL(" ", sz0)
				Case "공란4"
					sz &= util.REPL(" ", sz0)
				Case "고정코드"
					sz = sz & "  " & util.prtASPACE(행데이터.Item("XC-AC"), sz0, " ")
				Case "고정규격"
					sz = sz & "  " & util.prtASPACE(행데이터.Item("XC-AF"), sz0, " ")
				Case "고정수량"
					' This column always uses width 4, whatever sz0 says.
					sz = sz & " " & util.drSTR(행데이터.Item("XN-BC"), 4)
				Case "고정단가"
					sz = sz & " " & util.prtASPACE(행데이터.Item("XC-AG"), sz0, " ")
				Case "고정공급가"
					sz = sz & " " & util.prtASPACE(행데이터.Item("XC-AH"), sz0, " ")
				Case "영문품명"
					sz = sz & "  " & util.prtASPACE(영문품명, sz0, " ")
				Case "영문규격"
					sz = sz & "  " & util.drRIGHT(영문규격, sz0)
				Case "금액"
					sz = sz & "  " & util.prtRSPACE(util.TRA(행데이터.Item("N-CA"), config.xxPICPR, " ", -1, -1), sz0)
				Case "단가x수량"
					' The price is multiplied by 결제수량 before formatting. For example, N-CA 1500
					' and quantity 3 give 4500.
					sz = sz & "  " & util.prtRSPACE(util.TRA(행데이터.Item("N-CA") * 결제수량, config.xxPICPR, " ", -1, -1), sz0)
				Case "수량"
					' s총출고액합산항목 is only set while still empty, so whichever of 수량, 수량- or 단가 runs first
					' decides between 개 and EA for later rows too.
					If s총출고액합산항목 = "" Then s총출고액합산항목 = "개"
					Dim value As Decimal = 행데이터.Item("N-BC")
					sz = sz & " " & util.prtASPACE(MainUt.Ea2Box(value, 결제수량, False, 0, 0, False), sz0, " ")
				Case "수량-"
					If s총출고액합산항목 = "" Then s총출고액합산항목 = "EA"
					Dim value As Decimal = 행데이터.Item("N-BC")
					sz = sz & " " & util.prtASPACE(MainUt.Ea2Box(value, 결제수량, True, 0, 0, False), sz0, " ")
				Case "수량x1000", "수량_수량단위"
					Dim value As String = util.NullToStr(행데이터.Item("XC-CA")) '단위
					Dim value2 As String = 영문품명
					If ar품목란정의(i, 0) = "수량x1000" Then
						sz = sz & " " & util.prtASPACE(MainUt.F자유규격(value, value2)(0), sz0, " ")
					Else
						sz = sz & " " & util.prtASPACE(MainUt.F자유규격(value, value2)(1), sz0, " ")
					End If
				' This case label is built at run time from config.SaName plus 등록번호, and matches
				' only that exact key.
				Case config.SaName("사업자번호") & "등록번호"
					If 은행사 > 0 AndAlso MainUt.F특수업종(24) Then
						sz = sz & " " & util.prtASPACE(DBUtil.SaRead("사업자번호", 은행사, False), sz0, " ")
					Else
						sz = sz & ""
					End If
				Case "변환금액"
					' Codes listed in x특수목적_비품목코드 get a blank padded cell instead of a number. The
					' 단가 case checks the list without requiring a positive key.
					If 한글품명 > 0 AndAlso util.ASCAN(config.x특수목적_비품목코드, 한글품명) > -1 Then
						sz = sz & " " & util.prtRSPACE("", sz0)
					Else
						sz = sz & " " & util.prtRSPACE(util.TRA(결제수량, config.xxPICEA, " ", -1, -1), sz0)
					End If
				Case "단가"
					If s총출고액합산항목 = "" Then s총출고액합산항목 = "EA"
					If util.ASCAN(config.x특수목적_비품목코드, 한글품명) > -1 Then
						sz = sz & " " & util.prtRSPACE("", sz0)
					Else
						If config.cfgFJUNINP5 = 5 Then
							sz = sz & " " & util.prtRSPACE(util.TRA(입력수량, config.xxPICEA, " ", -1, -1), sz0)
						Else
							sz = sz & " " & util.prtRSPACE(util.TRA(입력수량, config.xxPICEA, " ", -1, -1), sz0)
						End If
					End If
				Case "금액합"
					If 한글품명 > 0 AndAlso util.ASCAN(config.x특수목적_비품목코드, 한글품명) > -1 Then
						sz = sz & " " & util.prtRSPACE("", sz0)
					Else
						sz = sz & " " & util.prtRSPACE(util.TRA(한글규격, config.xxPICPR, " ", -1, -1), sz0)
					End If
				Case "부가세"
					sz = sz & " " & util.prtRSPACE(util.TRA(단가, config.xxPICGUM, " ", -1, -1), sz0)
				Case "부가세금액"
					sz = sz & " " & util.prtRSPACE(util.TRA(공급가, config.xxPICGUM, " ", -1, -1), sz0)
				Case "적요분리1", "적요분리2", "적요분리3"
					' ReDim Preserve forces exactly three elements. Text without @ leaves w(1) and
					' w(2) as Nothing instead of failing, and parts past the third are dropped.
					' For example, "a@b" becomes {"a","b",Nothing}.
					Dim w() As String = Split(영문품명, "@")
					ReDim Preserve w(2)
					Select Case zz1
						Case "적요분리1"
							sz = sz & " " & util.prtASPACE(w(0), sz0, " ")
						Case "적요분리2"
							sz = sz & " " & util.prtASPACE(w(1), sz0, " ")
						Case "적요분리3"
							sz = sz & " " & util.prtASPACE(w(2), sz0, " ")
					End Select
				Case "순번"
					' The sequence number is 1-based.
					sz = sz & " " & util.drSTR(ri + 1, sz0)
				Case "기준단가"
					sz = sz & " " & util.prtRSPACE(util.TRA(행데이터.Item("N-CA"), config.xxPICPR, " ", -1, -1), sz0)
				Case "기준금액"
					sz = sz & " " & util.prtRSPACE(util.TRA(행데이터.Item("N-CA") * 결제수량, config.xxPICGUM, " ", -1, -1), sz0)
				Case "기준차액"
					' The result is 단가 minus N-CA times 결제수량. For example, 5000 - 1500*3 = 500.
					sz = sz & " " & util.prtRSPACE(util.TRA(단가 - 행데이터.Item("N-CA") * 결제수량, config.xxPICGUM, " ", -1, -1), sz0)
				Case "공급단가2"
					sz = sz & " " & util.prtRSPACE(util.TRA(단가 + 공급가, config.xxPICGUM, " ", -1, -1), sz0)
				Case "단가(계산)"
					' A zero quantity prints a formatted 0 rather than dividing. Otherwise
					' (9000+900)/3 prints 3300.
					If 결제수량 = 0 Then
						sz = sz & " " & util.prtRSPACE(util.TRA(0, config.xxPICPR, " ", -1, -1), sz0)
					Else
						sz = sz & " " & util.prtRSPACE(util.TRA((단가 + 공급가) / 결제수량, config.xxPICPR, " ", -1, -1), sz0)
					End If
				Case "일자"
					sz = sz & " " & util.prtASPACE(행데이터.Item("C-AW"), sz0, " ")
				Case "년월일"
					' 년월일 prints SUBS(C-AW, 1, 6) and 생년월일 prints SUBS(C-AW, 11, 10). Null becomes
					' an empty string first.
					sz = sz & " " & util.prtASPACE(util.SUBS(util.NullToStr(행데이터.Item("C-AW")), 1, 6), sz0, " ")
				Case "생년월일"
					sz = sz & " " & util.prtASPACE(util.SUBS(util.NullToStr(행데이터.Item("C-AW")), 11, 10), sz0, " ")
				Case "배송지"
					If MainUt.VIP유료(False) = True Then
						sz = sz & " " & util.prtASPACE(util.SUBS(영문규격, 10, 8), sz0, " ")
					Else
						sz = sz & ""
					End If
				Case "공급가(세전)"
					' With a positive key and C-A4 equal to 0, 한글규격 is divided by 1.1, so 11000
					' prints as 10000.
					If 한글품명 > 0 AndAlso 행데이터.Item("C-A4") = 0 Then
						sz = sz & " " & util.prtRSPACE(util.TRA(한글규격 / 1.1, config.xxPICPR, " ", -1, -1), sz0)
					Else
						sz = sz & " " & util.prtRSPACE(util.TRA(한글규격, config.xxPICPR, " ", -1, -1), sz0)
					End If
				Case "Summary"
					sz = sz & " " & util.prtASPACE(util.drSPLIT(영문품명, "@", 2, 1000)(0), sz0, " ")
				Case "적요1"
					sz = sz & " " & util.prtASPACE(ILUTIL.F적요공백_뒤(영문품명), sz0, " ")
				Case "승인번호"
					sz = sz & " " & util.prtASPACE(ItemUT.VATKIND(CInt(행데이터.Item("XC-S5"))), sz0, " ")
				Case "비고"
					sz = sz & " " & util.prtASPACE(비고, sz0, " ")
				Case "적요통합변환", "적요통합변환10182", "적요통합변환13973", "적요통합변환2"
					' Both groups pass the key zz1 to F철강통합_변환, which selects the variant. The 변환
					' keys pad with prtRSPACE and the others with prtASPACE.
					sz = sz & " " & util.prtRSPACE(ILUTIL.F철강통합_변환(Nothing, 한글품명, zz1, 결제수량, 한글규격, 단가, 비고), sz0)
				Case "적요통합", "적요통합10182", "적요통합13973"
					sz = sz & " " & util.prtASPACE(ILUTIL.F철강통합_변환(Nothing, 한글품명, zz1, 결제수량, 한글규격, 단가, 비고), sz0, " ")
				Case "세금비율"
					' 세금비율 and 세금비율id differ only in the fourth argument, True or False.
					Dim result As String = ILUTIL.F할인할증률(한글규격, 행데이터.Item("N-BC"), -1, True, Nothing)
					sz = sz & " " & util.prtASPACE(result, sz0, " ")
				Case "세금비율id"
					Dim result As String = ILUTIL.F할인할증률(한글규격, 행데이터.Item("N-BC"), -1, False, Nothing)
					sz = sz & " " & util.prtASPACE(result, sz0, " ")
				Case Else
					sz = sz & ""
			End Select
		Next
		' Cleared only after a full row is built, so headers are collected once per b품목란헤더수집 reset.
		b품목란헤더수집 = False
		Return sz
	End Function
End Class
