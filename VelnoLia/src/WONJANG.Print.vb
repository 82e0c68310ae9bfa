' Runs the print action of the WONJANG form and loads the master lists it filters on. F인쇄 checks
' the date range and the paid-feature gate, builds the branch array, marks the form busy and
' registers a new frmPRINT. It then runs aset on a new thread or inline. F마스터조건범위코드읽기 fills the
' customer, employee and item tables through the shared cn조회 connection. It stops with a message
' when a required list comes back empty. Form-level fields carry the dates, selected codes, range
' flags and tables between these routines.
Imports System.Windows.Forms.Form
Imports VelnoLia.MainUt
Imports VelnoLia.ERP
Imports system.io
Imports System.Data.OleDb
Imports system.IO.File

Partial Public Class WONJANG
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' When config.MAINWORK equals "라이트", this disables the advanced option controls. It does
	''' nothing while MEMBER.LOADSW is set.
	''' </summary>
	Public Sub F라이트제한()

		If MEMBER.LOADSW Then Exit Sub
		If config.MAINWORK = "라이트" Then
			bt양식변경.Enabled = False
			gb다중조건.Enabled = False
			gb출력범위.Enabled = False
			gb관리비.Enabled = False
			gb사원출력범위.Enabled = False
			gb품목출력범위.Enabled = False
			gb품목구분.Enabled = False

			ck지점거래포함.Enabled = False

			ck이력제.Enabled = False
			cb이력제.Enabled = False

			ck품목별집계.Enabled = False

		End If

	End Sub
	Private Sub 인쇄(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
		F인쇄()
	End Sub

	''---------------------------------------------------------------------------------------
	' 거래처목록,사원목록,품목목록조회시 조회속도를 최대한 빠르게 하기위해 
	' 각목록조회 SQL을 비동시적으로 날려서 조회시간을 단축
	''---------------------------------------------------------------------------------------
	Private th조회 As System.Threading.Thread
	Dim arws As Integer
	Dim arwt() As Integer

	Dim asaj As Boolean
	Dim asak As String
	Dim asal As String
	Dim asam As Integer
	Dim asan As Integer

	Dim i선택거래처코드 As Integer
	Dim i선택사원코드 As Integer
	Dim i선택품목코드 As Integer

	Dim ascg As C지점고정
	Dim frm출력 As frmPRINT

	Public Sub F인쇄()

		If MEMBER.LOADSW Then Exit Sub

		asak = util.DTOC(dt1.Value, False, 0)
		asal = util.DTOC(dt2.Value, False, 0)

		' If DemoCheck rejects the date strings, printing stops before the cursor or busy state
		' change.
		If Not config.DemoCheck(asak, asal, asam, asan, True) Then
			Return
		End If

		' asaj is True only when the first five characters of both date strings are equal.
		asaj = util.BooIF(util.drLEFT(asak, 5) = util.drLEFT(asal, 5), True, False)

		' The lot option needs VIP유료 to return True; otherwise printing stops here.
		If Not MainUt.VIP유료(False) And ck로트.Checked Then
			MsgBox("", MsgBoxStyle.OkOnly)
			Return
		End If

		Me.Cursor = Cursors.WaitCursor

		''지점목록 작성
		arwt = ascg.JIGARR만들기(lst지점, arws, rd본사.Checked, rd지점.Checked, False)

		' The busy state set here is undone, together with the arrow cursor, on each failure exit
		' of F마스터조건범위코드읽기.
		F작업중설정(True)


		frm출력 = New frmPRINT
		config.al독립폼.Add(New Object() {frm출력, ""})
		' An empty p외부제목 runs aset on a background thread, so F인쇄 returns at once. Otherwise aset
		' finishes before focus returns to dt1.
		If p외부제목 = "" Then
			th조회 = New System.Threading.Thread(AddressOf aset)
			th조회.Start()
		Else
			aset()
		End If

		dt1.Focus()

	End Sub

	Dim is거래처전체 As Boolean
	Dim is사원전체 As Boolean
	Dim is품목전체 As Boolean

	Dim s거래처범위 As String        '---거래처 정렬명 문자열
	Dim s사원범위 As String    '---사원 정렬명 문자열
	Dim s품목범위 As String    '---품목 정렬명 문자열

	Dim dt거래처 As System.Data.DataTable
	Dim dt품목 As System.Data.DataTable
	Dim dt사원 As System.Data.DataTable

	Dim cn조회 As OleDbConnection
	Dim asdf As OleDbDataAdapter

	''' <summary>
	''' While MEMBER.LOADSW is set, the customer and employee queries are skipped, but dt사원 is still
	''' sorted and checked, so it must already be filled.
	''' </summary>
	Public Function F마스터조건범위코드읽기() As Boolean
		Dim a품목코드, a거래처문자, a사원문자, a품목문자 As String
		Dim a거래처정렬코드, a사원정렬코드, a품목정렬코드 As String
		Dim a거래처범위조건문, a사원범위조건문, a품목범위조건문 As String
		Dim a거래처쿼리문, a사원쿼리문, a품목쿼리문 As String

		Dim a마스터정보() As String

		If Not MEMBER.LOADSW Then

			'거래처목록조회SQL

			a마스터정보 = NTXSEL("거래처", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
			a거래처정렬코드 = a마스터정보(0)
			a거래처문자 = a마스터정보(1)
			' The "all" code is replaced only for the customer label.
			If a거래처문자 = "all" Then a거래처문자 = "거래처"
			a거래처범위조건문 = a마스터정보(2)

			s거래처범위 = P정렬범위(a거래처범위조건문, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)

			' The query is chosen in this order: the whole range, then the single picked code when
			' its box is checked and the code is above zero, then the sort-range code.
			If is거래처전체 Then
				a거래처쿼리문 = ""
			ElseIf ck개별거래처.Checked And i선택거래처코드 > 0 Then
				a거래처쿼리문 = "" + CStr(i선택거래처코드)
			Else
				a거래처쿼리문 = "" + a거래처정렬코드
			End If

			asdf = New OleDbDataAdapter(a거래처쿼리문, cn조회)
			asdf.Fill(dt거래처)

			dt거래처.DefaultView.Sort = "tcode"

			' An empty customer list aborts only when the whole range is not selected.
			If is거래처전체 = False And dt거래처.Rows.Count = 0 Then
				cn조회.Close()

				F작업중설정(False)
				Me.Cursor = Cursors.Arrow
				util.SIGN("거래처 목록을 구할수 없기때문에 해당범위 거래를 조사할수가 없습니다.", 2, "", True, False, True)
				Return False
			End If

			'사원목록조회SQL

			a마스터정보 = NTXSEL("사원", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)
			a사원정렬코드 = a마스터정보(0)
			a사원문자 = a마스터정보(1)
			a사원범위조건문 = a마스터정보(2)

			s사원범위 = P정렬범위(a사원범위조건문, tb사원시작범위.Text, tb사원끝범위.Text, False, False)

			If is사원전체 Then
				a사원쿼리문 = ""
			ElseIf ck개별사원.Checked And i선택사원코드 > 0 Then
				a사원쿼리문 = "" + CStr(i선택사원코드)
			Else
				a사원쿼리문 = "" + a사원정렬코드
			End If

			asdf = New OleDbDataAdapter(a사원쿼리문, cn조회)
			asdf.Fill(dt사원)
		End If

		dt사원.DefaultView.Sort = "tcode"

		If is사원전체 = False And dt사원.Rows.Count = 0 Then
			cn조회.Close()

			F작업중설정(False)
			Me.Cursor = Cursors.Arrow
			util.SIGN("사원 목록을 구할수 없기때문에 해당범위 거래를 조사할수가 없습니다.", 2, "", True, False, True)
			Return False
		End If

		'품목목록조회SQL

		a마스터정보 = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
		a품목코드 = a마스터정보(0)
		a품목정렬코드 = a마스터정보(1)
		a품목문자 = a마스터정보(2)
		a품목범위조건문 = a마스터정보(3)

		s품목범위 = P정렬범위(a품목범위조건문, tb품목시작범위.Text, tb품목끝범위.Text, False, True)


		' Sort index 13 puts a품목코드 in front of every item query variant.
		If cb품목정렬.SelectedIndex + 1 = 13 Then  '이력제정렬일경우
			If is품목전체 Then
				a품목쿼리문 = "" + a품목코드
			ElseIf ck개별품목.Checked And i선택품목코드 > 0 Then
				a품목쿼리문 = "" + a품목코드 + "" + CStr(i선택품목코드)
			Else
				a품목쿼리문 = "" + a품목코드 + "" + a품목정렬코드
			End If
		Else
			If is품목전체 Then
				a품목쿼리문 = ""
			ElseIf ck개별품목.Checked And i선택품목코드 > 0 Then
				a품목쿼리문 = "" + CStr(i선택품목코드)
			Else
				a품목쿼리문 = "" + a품목정렬코드
			End If
		End If

		asdf = New OleDbDataAdapter(a품목쿼리문, cn조회)
		asdf.Fill(dt품목)

		dt품목.DefaultView.Sort = "tcode"

		' Unlike customers and employees, an empty item list aborts even when the whole item range
		' is chosen.
		If dt품목.Rows.Count = 0 Then
			cn조회.Close()

			F작업중설정(False)
			Me.Cursor = Cursors.Arrow
			util.SIGN("품목 목록을 구할수 없기때문에 해당범위 거래를 조사할수가 없습니다.", 2, "", True, False, True)
			Return False
		End If

		Return True
	End Function

End Class
