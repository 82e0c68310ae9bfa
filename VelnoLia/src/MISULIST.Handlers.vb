Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class MISULIST
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Controls whose checked state is shown by colour in the shared option handler; each element
	''' is read and written through property names with CallByName, so every element must expose
	''' those properties.
	''' </summary>
	Dim 선택컨트롤() As Object
	''' <summary>
	''' Gate for the date and option handlers: while False they return at once, so code can set
	''' checkboxes without re-running their handlers.
	''' </summary>
	Dim 이벤트허용 As Boolean
	Dim 휴대폰문자전송 As Boolean
	''' <summary>
	''' Set together with 양식제목키 from the template combo's index; an index outside 0 to 5 leaves both
	''' values as they were.
	''' </summary>
	Dim 양식코드 As String
	Dim 양식제목키 As String
	''' <summary>
	''' Indexed by cb양식.SelectedIndex to pick the number handed to the template dialog, so it needs
	''' one entry per combo item.
	''' </summary>
	Dim 양식번호() As Integer
	''' <summary>
	''' This flag and 문자메시지출력 are set as an opposite pair just before the print handler runs, which
	''' picks the output target.
	''' </summary>
	Dim 디엠라벨출력 As Boolean
	Dim 문자메시지출력 As Boolean
	'총개수
	'총발생
	'총입금
	'총출금
	'총계
	Dim 총개수 As Decimal
	''' <summary>
	''' Grand totals; F변수초기화 zeroes these together with 총개수.
	''' </summary>
	Dim 총발생 As Decimal
	Dim 총입금 As Decimal
	Dim 총출금 As Decimal
	Dim 총계 As Decimal
	'소계개수
	'소계발생
	'소계입금
	'소계출금
	'소계
	Dim 소계개수 As Decimal
	''' <summary>
	''' Subtotals, zeroed with 소계개수 by F변수초기화.
	''' </summary>
	Dim 소계발생 As Decimal
	Dim 소계입금 As Decimal
	Dim 소계출금 As Decimal
	Dim 소계 As Decimal
	''' <summary>
	''' Running aggregates 집계1 to 집계68 and 집계문자1 to 5, all cleared to zero or empty by F변수초기화.
	''' </summary>
	Dim 집계1 As Decimal
	Dim 집계2 As Decimal
	Dim 집계3 As Decimal
	Dim 집계4 As Decimal
	Dim 집계5 As Decimal

	Dim 집계6 As Decimal
	Dim 집계7 As Decimal
	Dim 집계8 As Decimal
	Dim 집계9 As Decimal
	Dim 집계10 As Decimal
	Dim 집계11 As Decimal
	Dim 집계12 As Decimal
	Dim 집계13 As Decimal
	Dim 집계14 As Decimal
	Dim 집계15 As Decimal

	Dim 집계16 As Decimal
	Dim 집계17 As Decimal
	Dim 집계18 As Decimal
	Dim 집계19 As Decimal
	Dim 집계20 As Decimal
	Dim 집계21 As Decimal
	Dim 집계22 As Decimal
	Dim 집계23 As Decimal
	Dim 집계24 As Decimal

	Dim 집계25 As Decimal
	Dim 집계26 As Decimal
	Dim 집계27 As Decimal
	Dim 집계28 As Decimal
	Dim 집계문자1 As String
	Dim 집계문자2 As String
	Dim 집계문자3 As String
	Dim 집계문자4 As String
	Dim 집계문자5 As String

	Dim 집계29 As Decimal
	Dim 집계30 As Decimal
	Dim 집계31 As Decimal
	Dim 집계32 As Decimal
	Dim 집계33 As Decimal
	Dim 집계34 As Decimal
	Dim 집계35 As Decimal


	Dim 집계36 As Decimal
	Dim 집계37 As Decimal
	Dim 집계38 As Decimal
	Dim 집계39 As Decimal
	Dim 집계40 As Decimal
	Dim 집계41 As Decimal
	Dim 집계42 As Decimal
	Dim 집계43 As Decimal
	Dim 집계44 As Decimal
	Dim 집계45 As Decimal
	Dim 집계46 As Decimal
	Dim 집계47 As Decimal
	Dim 집계48 As Decimal
	Dim 집계49 As Decimal
	Dim 집계50 As Decimal
	Dim 집계51 As Decimal
	Dim 집계52 As Decimal
	Dim 집계53 As Decimal
	Dim 집계54 As Decimal
	Dim 집계55 As Decimal
	Dim 집계56 As Decimal
	Dim 집계57 As Decimal
	Dim 집계58 As Decimal
	Dim 집계59 As Decimal
	Dim 집계60 As Decimal
	Dim 집계61 As Decimal
	Dim 집계62 As Decimal
	Dim 집계63 As Decimal
	Dim 집계64 As Decimal
	Dim 집계65 As Decimal
	Dim 집계66 As Decimal
	Dim 집계67 As Decimal
	Dim 집계68 As Decimal


	Private Sub bt양식변경_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt양식변경.Click
		' The dialog is modal, so the selection handler below runs only after it closes and
		' re-reads the caption through util.cfgRead.
		Dim frm = New frm양식변경(양식번호(Me.cb양식.SelectedIndex))
		frm.ShowDialog()
		frm.Dispose()
		cb양식_SelectedIndexChanged(eventSender, eventArgs)
	End Sub

	Private Sub cb양식_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cb양식.SelectedIndexChanged
		' When this check returns False the handler leaves the template code, title key and
		' caption untouched.
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15072) = False Then
			Exit Sub
		End If
		' Each of the six combo positions maps to a fixed template code and the config key that
		' holds its title.
		Select Case cb양식.SelectedIndex
			Case 0
				양식코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2870936) : 양식제목키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2870956)
			Case 1
				양식코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2870978) : 양식제목키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2870998)
			Case 2
				양식코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871020) : 양식제목키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871040)
			Case 3
				양식코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871062) : 양식제목키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871082)
			Case 4
				양식코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871104) : 양식제목키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871124)
			Case 5
				양식코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871146) : 양식제목키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871166)
		End Select
		' The caption is a fixed prefix plus the title stored under 양식제목키, with an empty default
		' when the key is absent.
		Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871188) + util.cfgRead(양식제목키, "", "")
	End Sub

	Private Sub kind시작_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles kind시작.ValueChanged, kind시작.Leave, kind끝.ValueChanged, kind끝.Leave
		' Unlike most handlers here, this one exits when the check returns True.
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15076) = True Then
			Exit Sub
		End If
		' Both spinners are clamped into 1 to config.x계정최대인덱스, with an out-of-range value reset to
		' 1 rather than to the nearest limit, and the end is then raised to the start; for example
		' start 5 and end 3 become 5 and 5.
		If Me.kind시작.Value < 1 Or Me.kind시작.Value > config.x계정최대인덱스 Then
			kind시작.Value = 1
		End If
		If kind끝.Value < 1 Or kind끝.Value > config.x계정최대인덱스 Then
			kind끝.Value = 1
		End If
		If kind끝.Value < Me.kind시작.Value Then
			kind끝.Value = kind시작.Value
		End If
	End Sub
	Private Sub tb거래처시작범위_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
		' The all-customers label shows only while both customer range boxes are blank after
		' trimming.
		If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
			lb전체출력.Visible = True
		Else
			lb전체출력.Visible = False
		End If
	End Sub
	Private Sub MISULIST_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		' Escape closes the form.
		Dim Keycode As System.Windows.Forms.Keys = eventArgs.KeyCode
		'ESC Key
		If Keycode = System.Windows.Forms.Keys.Escape Then
			Me.Close()
		End If
	End Sub
	'*******************************************************************
	'* Name        : 변수초기화
	'*******************************************************************
	Public Sub F변수초기화()
		' When the check passes, every total, subtotal, 집계 value and 집계문자 string is reset, so sums
		' from an earlier run do not carry into the next one.
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15080) = False Then
			Exit Sub
		End If
		'총개수
		'총발생
		'총입금
		'총출금
		'총계
		총개수 = 0 : 총발생 = 0 : 총입금 = 0 : 총출금 = 0 : 총계 = 0
		'소계개수
		'소계발생
		'소계입금
		'소계출금
		'소계
		소계개수 = 0 : 소계발생 = 0 : 소계입금 = 0 : 소계출금 = 0 : 소계 = 0 : 집계1 = 0 : 집계2 = 0 : 집계3 = 0 : 집계4 = 0 : 집계5 = 0

		집계6 = 0 : 집계7 = 0 : 집계8 = 0 : 집계9 = 0 : 집계10 = 0 : 집계11 = 0

		집계16 = 0 : 집계17 = 0 : 집계18 = 0 : 집계19 = 0 : 집계20 = 0 : 집계21 = 0 : 집계22 = 0 : 집계23 = 0 : 집계24 = 0

		집계25 = 0 : 집계26 = 0 : 집계27 = 0 : 집계28 = 0 : 집계문자1 = "" : 집계문자2 = "" : 집계문자3 = "" : 집계문자4 = "" : 집계문자5 = ""

		집계63 = 0 : 집계64 = 0 : 집계65 = 0 : 집계66 = 0
		집계29 = 0 : 집계30 = 0 : 집계31 = 0 : 집계32 = 0 : 집계33 = 0 : 집계34 = 0 : 집계35 = 0
		집계36 = 0 : 집계37 = 0 : 집계38 = 0 : 집계39 = 0 : 집계40 = 0 : 집계41 = 0 : 집계42 = 0 : 집계43 = 0 : 집계44 = 0
		집계45 = 0 : 집계46 = 0 : 집계47 = 0 : 집계48 = 0 : 집계49 = 0 : 집계50 = 0 : 집계51 = 0 : 집계52 = 0 : 집계53 = 0 : 집계54 = 0 : 집계55 = 0 : 집계56 = 0

		집계12 = 0 : 집계13 = 0 : 집계14 = 0 : 집계15 = 0

		집계57 = 0 : 집계58 = 0 : 집계59 = 0 : 집계60 = 0 : 집계61 = 0 : 집계62 = 0
		집계67 = 0 : 집계68 = 0


	End Sub

	Private Sub ck오늘_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ck오늘.CheckedChanged
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15084) = False Then
			Exit Sub
		End If
		' Checkbox changes made while 이벤트허용 is False leave the pickers alone.
		If 이벤트허용 = False Then Exit Sub

		dt1.Format = Windows.Forms.DateTimePickerFormat.Custom
		dt1.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871218)
		dt2.Format = Windows.Forms.DateTimePickerFormat.Custom
		dt2.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871252)
		' MinDate is set before Value, so the start-year date is in place when the new dates are
		' assigned; a Value below MinDate would raise ArgumentOutOfRangeException.
		dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871286))
		dt2.MinDate = dt1.MinDate
		' Checked means a single-day range on the system date; unchecked means the whole month of
		' config.x가상시계, from the date built from the first six characters of its DTOC text up to
		' the day util.ENDDAY gives.
		If Me.ck오늘.Checked = True Then
			dt1.Value = Today
			dt2.Value = Today
		Else
			dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871302))
			dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
		End If
	End Sub

	Private Sub tb자유범위_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tb자유범위.TextChanged
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15088) = True Then
			Exit Sub
		End If
		' Each spinner is enabled only when both permission checks pass and the free-range box is
		' empty after trimming; the And makes the text test run every time, while AndAlso skips
		' the second ChkPass when the first fails.
		kind시작.Enabled = (config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871310), 44, "") = True AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871318), 45, "") = True) And Me.tb자유범위.Text.Trim.Length = 0
		kind끝.Enabled = (config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871326), 44, "") = True AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871334), 45, "") = True) And Me.tb자유범위.Text.Trim.Length = 0

	End Sub

	''' <summary>
	''' Sets the label output flag and reuses the print handler instead of printing separately.
	''' </summary>
	Private Sub bt디엠라벨로_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt디엠라벨로.Click
		디엠라벨출력 = True
		문자메시지출력 = False
		bt인쇄_Click(eventSender, eventArgs)
	End Sub

	''' <summary>
	''' Same path as the label button, with the message flags set instead.
	''' </summary>
	Private Sub bt휴대폰문자메시지_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt휴대폰문자메시지.Click
		'휴대폰 문자 메시지
		휴대폰문자전송 = True

		문자메시지출력 = True
		디엠라벨출력 = False
		bt인쇄_Click(eventSender, eventArgs)
	End Sub

	Private Sub bt전주_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전주.Click
		' DayOfWeek counts from Sunday as 0, so moving back that many days plus seven reaches the
		' Sunday of the previous week; a Wednesday dt1 goes back ten days, and dt2 becomes the
		' Saturday six days later.
		Dim weeks As Integer = dt1.Value.DayOfWeek
		Try
			' The date is passed through DTOC and CTOD, and any exception is caught without a
			' message, leaving whatever was already assigned.
			dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1 * weeks - 7), False, 0))
			dt2.Value = dt1.Value.AddDays(6)
		Catch EX As Exception
		End Try
	End Sub

	Private Sub bt전일_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전일.Click
		Try
			' Steps one day back from the current start and sets a single-day range.
			dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1), False, 0))
			dt2.Value = dt1.Value
		Catch EX As Exception
		End Try
	End Sub

	Private Sub bt오늘_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt오늘.Click
		' Uses the system date, while the month and week buttons use config.x가상시계.
		dt1.Value = Today
		dt2.Value = Today
	End Sub

	Private Sub bt금월_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt금월.Click
		Try

			' First to last day of the month that config.x가상시계 falls in.
			dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871342))
			dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))

		Catch EX As Exception
		End Try
	End Sub

	Private Sub bt전월_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전월.Click
		Try
			' Moves relative to dt1, not to the clock, so repeated clicks walk back one month at a
			' time.
			dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 6) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871350))
			' The end date is derived from the new dt1 value, so this line must come after the one
			' above.
			dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
		Catch EX As Exception
		End Try
	End Sub

	Private Sub bt금주_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt금주.Click
		' A Thursday clock date (4) gives a range from four days back to two days ahead, Sunday to
		' Saturday.
		Dim 요일 As Integer = config.x가상시계.DayOfWeek
		Try
			dt1.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(-1 * 요일), False, 0))
			dt2.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(6 - 요일), False, 0))
		Catch EX As Exception
		End Try
	End Sub

	Private Sub bt금년_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt금년.Click
		Try
			' Both ends are built from the first four characters of the clock date's DTOC text plus
			' fixed suffixes; AddYears(0) leaves the date unchanged.
			dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871358))
			dt2.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871374))
		Catch EX As Exception
		End Try

	End Sub

	Private Sub bt전년_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전년.Click
		Try
			' Works from dt1 shifted back a year, and the end date is then built from the new dt1.
			dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1), False, 0), 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871390))
			dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value, False, 0), 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871406))
		Catch EX As Exception
		End Try
	End Sub

	Private Sub bt도움말_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt도움말.Click
		Dim frmchildCS As New QNAhelp
		' Opens the help window without blocking this form.
		frmchildCS.url = UtilWebService.url_Help(45)
		frmchildCS.Show()
	End Sub
	Private Sub ck당월발생_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd미수미지급.CheckedChanged, rd미수.CheckedChanged, rd미지급.CheckedChanged, ck전체출력.CheckedChanged, ck당월매출.CheckedChanged, ck당월출금.CheckedChanged, ck당월매입.CheckedChanged, ck전월잔액.CheckedChanged, ck당월입금.CheckedChanged, ck당월발생.CheckedChanged, ck당월잔액.CheckedChanged, ck가거래처제외.CheckedChanged, ck공란거래처제외.CheckedChanged, ck제외거래처포함.CheckedChanged, ck간이자산평가검증용.CheckedChanged, ck휴대폰문자메시지.CheckedChanged, ck일평균미수인쇄.CheckedChanged, ck소계.CheckedChanged, ck한건소계표시.CheckedChanged, ck월별미수당월제외.CheckedChanged, ck소계만출력.CheckedChanged
		' Exits when the check returns True.
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15092) = True Then
			Exit Sub
		End If
		' The nested change made below with 이벤트허용 False stops here, so it does not recurse.
		If 이벤트허용 = False Then Exit Sub
		Dim ctl As Object
		' Every control in 선택컨트롤 is painted blue when a property read by name is true and black
		' otherwise.
		For Each ctl In 선택컨트롤
			If CBool(CallByName(ctl, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871422), CallType.Get)) Then
				CallByName(ctl, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871440), CallType.Let, Color.Blue)
			Else
				CallByName(ctl, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871462), CallType.Let, Color.Black)
			End If
		Next
		' The sender is matched on a property read by name: one value shows an information box,
		' and another applies the check-box preset below.
		Select Case CallByName(eventSender, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871484), CallType.Get)
			Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871496)
				MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871520), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871700))
			Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2871732)
				If Me.ck간이자산평가검증용.Checked = True Then
					' The preset sets the account range to 1 through 700 and ticks full output.
					kind시작.Value = 1 : kind끝.Value = 700
					이벤트허용 = False
					' With the gate closed, ticking full output does not re-enter this handler;
					' the enable block below still sees the new state.
					Me.ck전체출력.Checked = True
					이벤트허용 = True
				End If
		End Select

		' Full output disables the seven period-column boxes and both customer-exclusion boxes,
		' and clearing it enables all nine again.
		If ck전체출력.Checked = True Then
			ck당월매출.Enabled = False
			ck당월입금.Enabled = False
			ck당월매입.Enabled = False
			ck당월출금.Enabled = False
			ck전월잔액.Enabled = False
			ck당월잔액.Enabled = False
			ck당월발생.Enabled = False

			ck공란거래처제외.Enabled = False
			ck가거래처제외.Enabled = False
		Else
			ck당월매출.Enabled = True
			ck당월입금.Enabled = True
			ck당월매입.Enabled = True
			ck당월출금.Enabled = True
			ck전월잔액.Enabled = True
			ck당월잔액.Enabled = True
			ck당월발생.Enabled = True

			ck공란거래처제외.Enabled = True
			ck가거래처제외.Enabled = True
		End If
	End Sub
End Class
