Option Strict On
Option Explicit On
Imports System.Text

Public Class clsPayment_Multi
	Public p현금승인번호 As String
	Public p카드승인번호 As String

	''' <summary>
	''' Running totals. Calc derives mon입금합계 and mon현잔액 from the other six, so the two derived
	''' values are only current after a money setter has run.
	''' </summary>
	Private mon전잔액, mon금일매출, mon입금합계, mon현잔액 As Decimal
	Private mon현금, mon카드, mon은행, mon포인트 As Decimal
	Private str차대구분, str적요, str금액, str수금, str예비1 As String
	Private str예비2, str예비3, str구분, str메모, str카드명 As String
	Private str예비4, str예비5, str예비6, str은행명 As String

	Private intWebCard, int입금구분, intEnd, intBankCode As Integer
	Private enmJunpo As clsSetInfo.eKindOfJunpo

	Dim dr업무형태 As System.Data.DataRow
	Dim b업무형태 As Boolean
	Dim mPrintMode As ePrintMode
	Dim dtPayment As System.Data.DataTable
	Dim int예비 As Integer
	Dim intCardIdx As Integer
	Dim intBankIdx As Integer
	Dim dtBank, dtCard As System.Data.DataTable

	Enum ePrintMode As Byte
		영수증출력 = 0
		영수증없음 = 1
		거래명세서 = 2
		거래명세서세금계산서 = 3
		현금영수증 = 4
		OK캐쉬백 = 5
		OK캐쉬백현금영수증 = 6
		신용카드 = 7
	End Enum

	''' <summary>
	''' Each setter parses the text with CDec, which throws on empty or non-numeric input, and then
	''' recalculates the totals, so the totals track every change.
	''' </summary>
	Property MoneyCash() As String
		Get
			Return NumStr(mon현금)
		End Get
		Set(Value As String)
			mon현금 = CDec(Value)
			Calc()
		End Set
	End Property
	Property MoneyBank() As String
		Get
			Return NumStr(mon은행)
		End Get
		Set(Value As String)
			mon은행 = CDec(Value)
			Calc()
		End Set
	End Property
	Property MoneyCard() As String
		Get
			Return NumStr(mon카드)
		End Get
		Set(Value As String)
			mon카드 = CDec(Value)
			Calc()
		End Set
	End Property
	Property Money포인트() As String
		Get
			Return NumStr(mon포인트)
		End Get
		Set(Value As String)
			mon포인트 = CDec(Value)
			Calc()
		End Set
	End Property

	''' <summary>
	''' Formats with thousands separators and at least one digit, so 1234567 shows as "1,234,567"
	''' and zero shows as "0".
	''' </summary>
	ReadOnly Property TotIpgum() As String
		Get
			Return Format(mon입금합계, "###,###,##0")
		End Get
	End Property

	ReadOnly Property NowJan() As String
		Get
			Return Format(mon현잔액, "###,###,##0")
		End Get
	End Property

	''' <summary>
	''' Example: mon전잔액 10,000, mon금일매출 50,000, cash 20,000 and card 30,000 give 입금합계 50,000 and 현잔액
	''' 10,000. An overpayment makes 현잔액 negative.
	''' </summary>
	Private Sub Calc()
		mon입금합계 = mon현금 + mon카드 + mon은행 + mon포인트
		mon현잔액 = mon금일매출 + mon전잔액 - mon입금합계
	End Sub

	Friend Function doPayment() As Boolean
		' When drAT reports a positive count for "|" plus the first ten characters of today's
		' short date in POS mode, the method returns True before any part is written.
		If drAT(Left("|" & Now.ToShortDateString(), 11), config.xPosMode, False) > 0 Then
			Return True 'POS 매출은 Pos거래 처리하도록 한다.
		End If

		doPayment = False

		' Each nonzero part then adds its own row to dtPayment, in the order cash, card, bank,
		' points. With all parts zero, no rows are added and the result is still True.
		doPayment = True
		If mon현금 <> 0 Then
			Pay판매_현금영수증발행()
			doPayment = True
		End If
		If mon카드 <> 0 Then
			Pay입금_신용카드()
			doPayment = True
		End If
		If mon은행 <> 0 Then
			Pay입금_대체색인()
			doPayment = True
		End If
		If mon포인트 <> 0 Then
			Pay판매_포인트사용()
			doPayment = True
		End If
	End Function

	''' <summary>
	''' Like the card and bank methods, this loads the shared str, int and enm fields first, because
	''' AddRow reads them instead of taking them as arguments.
	''' </summary>
	Private Sub Pay판매_현금영수증발행()
		'현금영수증 즉시발행
		str차대구분 = "5"
		str적요 = ""
		str금액 = CStr(mon현금)
		str수금 = ""
		str예비1 = ""
		str예비2 = ""
		str예비3 = ""
		str구분 = ""
		str메모 = ""
		If p현금승인번호 <> "" Then
			str메모 = "승인번호:" & p현금승인번호
		End If

		' A 직영형 sale records a 현금입금 with the 직영매출 code. Otherwise it records a 지점수금 against the
		' branch's own JijomCode, and sjEnd takes the 지점외상 code.
		If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
			int입금구분 = 10
			intWebCard = 16
			intEnd = 0
			intBankCode = CInt(config.xPos판매처("직영매출"))
			enmJunpo = clsSetInfo.eKindOfJunpo.현금입금
			AddRow(mon현금)
		Else
			enmJunpo = clsSetInfo.eKindOfJunpo.지점수금
			int입금구분 = 0
			intWebCard = 0
			intBankCode = SetInfo.JijomCode
			intEnd = CInt(config.xPos판매처("지점외상"))
			AddRow(mon현금)
		End If
	End Sub

	Private Sub Pay입금_대체색인()
		str차대구분 = "2"
		str적요 = str은행명
		str금액 = CStr(mon은행)
		str수금 = ""
		str예비1 = ""
		str예비2 = ""
		str예비3 = ""
		str구분 = ""
		str메모 = ""
		int입금구분 = 12
		intWebCard = 16
		enmJunpo = clsSetInfo.eKindOfJunpo.대체입금
		intBankCode = CInt(config.xPos판매처("일반처리"))
		' intBankIdx is used as a row index into dtBank, so BankList must have been read and
		' BankName set before doPayment runs with a bank amount.
		intEnd = CInt(dtBank.Rows(intBankIdx)("coBank"))
		AddRow(mon은행)
	End Sub

	Private Sub Pay입금_신용카드()
		str차대구분 = "1"
		str적요 = str카드명
		str금액 = CStr(mon카드)
		str수금 = ""
		str예비1 = ""
		str예비2 = ""
		str예비3 = ""
		str구분 = ""
		str메모 = ""
		If p카드승인번호 <> "" Then
			str메모 = "승인번호:" & p카드승인번호
		End If
		enmJunpo = clsSetInfo.eKindOfJunpo.대체입금
		int입금구분 = 33
		intWebCard = 16
		intBankCode = CInt(config.xPos판매처("신용카드"))
		' CardName's index picks the row in dtCard here, so CardList must already have been loaded
		' or this line fails.
		intEnd = CInt(dtCard.Rows(intCardIdx)("coCard"))
		AddRow(mon카드)
	End Sub

	Private Sub Pay판매_포인트사용()
		Dim mon공급가 As Decimal
		Dim mon부가세 As Decimal

		' Splits the point amount into supply and VAT. For example, 11,000 points gives 11,000 /
		' 1.1 = 10,000 supply and 1,000 VAT.
		mon공급가 = ROUND(CDec(mon포인트 / 1.1), 0)
		mon부가세 = mon포인트 - mon공급가

		Dim dr포인트 As System.Data.DataRow
		dr포인트 = dtPayment.NewRow
		dr포인트("itVat") = clsSetInfo.eItemVat.과세
		dr포인트("itBarcode") = ""
		dr포인트("itCode") = "99999"
		dr포인트("itQty") = ""
		dr포인트("itCost") = ""
		dr포인트("itNum") = 1
		' The negative amounts let the point row offset the day's sale lines in the same table,
		' and the full point amount is kept negated in sj원가.
		dr포인트("sjAmt") = -1 * mon공급가
		dr포인트("sjCost") = -1 * mon공급가
		dr포인트("sjNum") = CInt(dtPayment.Rows.Count + 1) '포인트 차감 : 오늘판매와 -로 만들자. ㅎㅎ
		dr포인트("sjChul") = config.xPos판매처("포인트")
		dr포인트("sjRipgo") = config.xPos판매처("포인트")
		dr포인트("sjMemo") = ""
		If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
			dr포인트("jtKindCode") = clsSetInfo.eKindOfJunpo.외상매출
		Else
			dr포인트("jtKindCode") = clsSetInfo.eKindOfJunpo.지점외출
		End If

		dr포인트("sjBankCode") = 91 '카드코드로 사용토록 하자.
		dr포인트("sjBuyerCode") = ""
		dr포인트("sjGiroAmt") = -1 * mon공급가
		dr포인트("sjWebCard") = -1 * mon부가세
		dr포인트("sjOrdID") = SetInfo.SawonCode
		dr포인트("sjEnd") = 0
		dr포인트("sjConvey") = 0D
		dr포인트("sj포인트") = TimeStamp()
		dr포인트("sj이력") = 0 '재판매 이력번호.
		dr포인트("sj원가") = mon포인트 * -1 '포인트 사용한 입금액
		dtPayment.Rows.Add(dr포인트)
	End Sub

	''' <summary>
	''' As the default property, obj(index) = name sets both the card name used as 적요 and the row
	''' index into dtCard.
	''' </summary>
	Default Public WriteOnly Property CardName(ByVal CardCode As Integer) As String
		Set(ByVal Value As String)
			str카드명 = Value
			intCardIdx = CardCode
		End Set
	End Property

	WriteOnly Property BankName(BankCode As Integer) As String
		Set(ByVal Value As String)
			intBankIdx = BankCode
			str은행명 = Value
		End Set
	End Property

	Private Sub AddRow(ByVal MoneyPart As Decimal)
		Dim mon입력 As System.Data.DataRow

		mon입력 = dtPayment.NewRow
		mon입력("jt차변대변") = str차대구분 '입금0
		mon입력("sjJukyo") = str적요
		mon입력("sjAmt") = CStr(str금액)
		mon입력("sjKum") = CStr(str수금)
		' sjNum continues the existing row count, so rows are numbered 1, 2, 3 in the order they
		' are added.
		mon입력("sjNum") = CInt(dtPayment.Rows.Count + 1)
		' Both branches write intBankCode. Only the extra column differs: jtKindCode from dr업무형태,
		' or sjChul from str구분.
		If b업무형태 Then
			'업무형태번호로 처리.
			mon입력("jtKindCode") = dr업무형태("업무형태번호")
			mon입력("sjBankCode") = intBankCode
		Else
			'구분은 입금구분명칭으로 사용
			mon입력("sjChul") = str구분
			mon입력("sjBankCode") = intBankCode
		End If


		mon입력("sjRipgo") = str적요
		mon입력("jtKindCode") = enmJunpo
		mon입력("sjScheck") = 0
		mon입력("sjMemo") = str메모
		mon입력("sjWebCard") = intWebCard
		mon입력("sjVat") = int입금구분  '입금구분번호로 사용
		mon입력("sjCost") = MoneyPart

		mon입력("sjConvey") = 0D

		mon입력("sjOrdID") = SetInfo.SawonCode
		mon입력("sjEnd") = intEnd

		mon입력("sjChulCode") = 0D
		mon입력("sjTime") = TimeStamp()
		mon입력("sj이력") = 0 '재판매 이력번호
		mon입력("sj원가") = 0 '포인트 사용한 입금액

		dtPayment.Rows.Add(mon입력)
	End Sub


	'========================================================================
	'은행 및 카드리스트 만들기
	'========================================================================

	Private Sub Make은행List()
		Dim dba As New clsDbDrGurae
		Dim sql As New System.Text.StringBuilder(200)

		sql.Append("select * from xt_code ")
		sql.Append("where cdGroup='" & cGurae은행 & "' and cdInuse=1 ")


		Dim jong As String = ""
		' Both filters can apply at once, each adding its own cdSet condition joined by And. The
		' employee filter applies only when 사원고정지정코드 in xBankCardList reads as 0.
		If config.x지점고정 <> 0 Then
			jong &= " And cdSet = " & config.x지점고정 & " " '지점 고정 --> 자신의 지점에 해당하는 선택항목만 보이도록 한다.
		End If
		If config.x사원고정 <> 0 And cfg숫자("사원고정지정코드", config.xBankCardList, "") = 0 Then
			'사원지정코드
			jong &= " And cdSet = " & config.x사원고정 & " "
		End If
		'사원고정지정코드는 거래처관리소스 01전표적용 에서 설정하는 것이다.

		sql.Append(jong) '지점 / 사원 의  1개이상의 선택 조건이 될 수 있음..
		sql.Append(" order by cdSet,cdIdx ")

		' dtBank is replaced only when the query succeeds. The added cash column numbers the rows
		' 0, 1, 2 and so on, matching the row index that BankName stores.
		If dba.SelectDataTable(sql.ToString) Then
			dtBank = dba.DTselect
			dtBank.Columns.Add("cash")
			'Column 넘버링.
			For ii As Integer = 0 To dtBank.Rows.Count - 1
				dtBank.Rows(ii)("cash") = ii
			Next
		End If
	End Sub

	''' <summary>
	''' Follows the same filters and numbering as Make은행List, but uses the card code group and fills
	''' dtCard.
	''' </summary>
	Private Sub Make카드List()
		Dim dba As New clsDbDrGurae
		Dim sql As New System.Text.StringBuilder(200)

		sql.Append("select * from xt_code ")
		sql.Append("where cdGroup='" & cGurae카드 & "' and cdInuse=1 ")

		Dim jong As String = ""
		If config.x지점고정 <> 0 Then
			jong &= " And cdSet = " & config.x지점고정 & " " '지점 고정 --> 자신의 지점에 해당하는 선택항목만 보이도록 한다.
		End If
		If config.x사원고정 <> 0 And cfg숫자("사원고정지정코드", config.xBankCardList, "") = 0 Then
			'사원지정코드
			jong &= " And cdSet = " & config.x사원고정 & " "
		End If
		'사원고정지정코드는 거래처관리소스 01전표적용 에서 설정하는 것이다.

		sql.Append(jong) '지점 / 사원 의  1개이상의 선택 조건이 될 수 있음..
		sql.Append("  order by cdSet,cdIdx ")
		If dba.SelectDataTable(sql.ToString) Then
			dtCard = dba.DTselect
			dtCard.Columns.Add("cash")
			'Column 넘버링.
			For ii As Integer = 0 To dtCard.Rows.Count - 1
				dtCard.Rows(ii)("cash") = ii
			Next
		End If
	End Sub

	''' <summary>
	''' Every read runs the query again and replaces dtBank, so an index taken from an earlier list
	''' should be set again after rereading.
	''' </summary>
	ReadOnly Property BankList() As System.Data.DataTable
		Get
			Make은행List()
			Return dtBank
		End Get
	End Property

	''' <summary>
	''' Like BankList, reading this rebuilds dtCard each time, which can shift the rows that a
	''' stored card index points to.
	''' </summary>
	ReadOnly Property CardList() As System.Data.DataTable
		Get
			Make카드List()
			Return dtCard
		End Get
	End Property

End Class
