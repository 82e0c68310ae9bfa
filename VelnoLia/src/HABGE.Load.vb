Partial Public Class HABGE
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' nMENU arrives as text and goes through CInt, so it must be numeric text or the constructor
	''' throws; both values are stored after InitializeComponent and are read later by Form_Load.
	''' </summary>
	Sub New(ByVal nMENU As String, Optional ByVal is계정식 As Boolean = True)

		' 이 호출은 디자이너에 필요합니다.
		InitializeComponent()

		' InitializeComponent()를 호출한 다음 초기화 코드를 추가하십시오.
		Me.nMENU = CInt(nMENU)
		Me.is계정식 = is계정식
	End Sub


	Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.KeyPreview = True
		If config.cfgFCOLOR = 0 Then
			Me.BackColor = System.Drawing.SystemColors.Control
		Else
			Me.BackColor = config.cfg메뉴바탕색
			util.F버튼색상처리(BackColor, bt인쇄, bt취소)
		End If

		' The year bounds are set before any Value is assigned, because NumericUpDown rejects a
		' Value outside Minimum..Maximum; the years run from 1996 to the year of config.x가상시계.
		tbYear11.Minimum = 1996
		tbYear12.Minimum = 1996
		tbYear11.Maximum = config.x가상시계.Year
		tbYear12.Maximum = config.x가상시계.Year

		tbYear21.Minimum = 1996
		tbYear22.Minimum = 1996
		tbYear21.Maximum = config.x가상시계.Year
		tbYear22.Maximum = config.x가상시계.Year


		tbYear11.Value = config.x가상시계.Year
		tbMonth11.Value = config.x가상시계.Month

		' Every pair starts at the clock's year and month. Each assignment raises ValueChanged, so
		' the ordering handlers below already run during Load.
		tbYear12.Value = tbYear11.Value
		tbMonth12.Value = tbMonth11.Value

		tbYear21.Value = tbYear11.Value
		tbMonth21.Value = tbMonth11.Value

		tbYear22.Value = tbYear11.Value
		tbMonth22.Value = tbMonth11.Value

		' The box is checked only when util.cfg숫자 returns 0 for these arguments.
		ck재무상태표.Checked = util.BooIF(util.cfg숫자(1784144, 1784158, "") = 0, True, False)

		' Checking a report radio raises rd시산표_CheckedChanged, which sets the title and enabled
		' fields. The layout radio is set afterwards, and rd계정식_CheckedChanged runs only if the
		' layout actually changes.
		Select Case nMENU
			Case 1
				rd시산표.Checked = True
			Case 2
				rd대차대조표.Checked = True
			Case 3
				rd손익계산서.Checked = True
			Case 4
				rd제조원가명세서.Checked = True
		End Select
		If is계정식 Then
			rd계정식.Checked = True
		Else
			rd보고식.Checked = True
		End If

		myfp.Visible = False
		myfp2.Visible = False
		myfp3.Visible = False

	End Sub

	''' <summary>
	''' Both layout radios share this handler, so one toggle runs it twice with the same outcome. It
	''' looks only at the layout, so the second period's start is editable only in the 보고식 layout.
	''' </summary>
	Private Sub rd계정식_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd계정식.CheckedChanged, rd보고식.CheckedChanged
		If rd계정식.Checked Then
			tbYear21.Enabled = False
			tbMonth21.Enabled = False
		Else
			tbYear21.Enabled = True
			tbMonth21.Enabled = True
		End If
	End Sub

	''' <summary>
	''' One handler serves all four report radios; a switch fires it for the radio leaving and the
	''' radio arriving, and each run reads the current state. The title is copied from the chosen
	''' radio's text.
	''' </summary>
	Private Sub rd시산표_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd시산표.CheckedChanged, rd대차대조표.CheckedChanged, rd손익계산서.CheckedChanged, rd제조원가명세서.CheckedChanged
		If rd시산표.Checked Then
			Me.Text = rd시산표.Text
			gb시산표조건.Enabled = True
			gb대차대조표조건.Enabled = False
			tbYear12.Enabled = False
			tbMonth12.Enabled = False
			tbYear12.Enabled = False
			tbMonth12.Enabled = False
			tbYear21.Enabled = False
			tbMonth21.Enabled = False
			tbYear22.Enabled = False
			tbMonth22.Enabled = False
		ElseIf rd대차대조표.Checked Then
			Me.Text = rd대차대조표.Text
			gb시산표조건.Enabled = False
			gb대차대조표조건.Enabled = True
			tbYear12.Enabled = False
			tbMonth12.Enabled = False
			tbYear12.Enabled = False
			tbMonth12.Enabled = False
			' The second period's start follows the layout exactly as rd계정식_CheckedChanged does,
			' so the two handlers agree whichever fires last.
			If rd계정식.Checked Then
				tbYear21.Enabled = False
				tbMonth21.Enabled = False
			Else
				tbYear21.Enabled = True
				tbMonth21.Enabled = True
			End If

			tbYear22.Enabled = False
			tbMonth22.Enabled = False
		ElseIf rd손익계산서.Checked Then
			Me.Text = rd손익계산서.Text
			gb시산표조건.Enabled = False
			gb대차대조표조건.Enabled = False
			tbYear12.Enabled = True
			tbMonth12.Enabled = True
			tbYear12.Enabled = True
			tbMonth12.Enabled = True
			tbYear21.Enabled = True
			tbMonth21.Enabled = True
			tbYear22.Enabled = True
			tbMonth22.Enabled = True
		ElseIf rd제조원가명세서.Checked Then
			Me.Text = rd제조원가명세서.Text
			gb시산표조건.Enabled = False
			gb대차대조표조건.Enabled = False
			tbYear12.Enabled = True
			tbMonth12.Enabled = True
			tbYear12.Enabled = True
			tbMonth12.Enabled = True
			tbYear21.Enabled = True
			tbMonth21.Enabled = True
			tbYear22.Enabled = True
			tbMonth22.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Periods are compared as year-then-month strings, which orders them correctly only if
	''' util.drSTR returns fixed-width digits (e.g. "202303" &lt; "202311").
	''' </summary>
	Private Sub tbYear11_tbMonth11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbYear11.ValueChanged, tbMonth11.ValueChanged, tbYear12.ValueChanged, tbMonth12.ValueChanged
		Dim vsa, vsb, vsc As String
		vsa = util.drSTR(tbYear11.Value, 4) + util.drSTR(tbMonth11.Value, 2)
		vsb = util.drSTR(tbYear12.Value, 4) + util.drSTR(tbMonth12.Value, 2)
		vsc = util.drSTR(tbYear21.Value, 4) + util.drSTR(tbMonth21.Value, 2)
		' The first end snaps back to the first start when it precedes it, or when its year is
		' more than one above the start's year. For example, with a start of 2022/05, an end of
		' 2024/01 becomes 2022/05, while 2023/12 is kept.
		If vsa > vsb Or tbYear12.Value - tbYear11.Value > 1 Then
			tbYear12.Value = tbYear11.Value
			tbMonth12.Value = tbMonth11.Value
		End If
		' The second period may not begin before the first, so the whole second period moves to
		' the first start. These assignments re-enter the handlers with the year written before
		' the month.
		If vsa > vsc Then
			tbYear21.Value = tbYear11.Value
			tbMonth21.Value = tbMonth11.Value
			tbYear22.Value = tbYear11.Value
			tbMonth22.Value = tbMonth11.Value
		End If
	End Sub

	Private Sub tbYear21_tbMonth21_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbYear21.ValueChanged, tbMonth21.ValueChanged, tbYear22.ValueChanged, tbMonth22.ValueChanged
		Dim vsa, vsb, vsc As String
		vsa = util.drSTR(tbYear11.Value, 4) + util.drSTR(tbMonth11.Value, 2)
		vsb = util.drSTR(tbYear21.Value, 4) + util.drSTR(tbMonth21.Value, 2)
		vsc = util.drSTR(tbYear22.Value, 4) + util.drSTR(tbMonth22.Value, 2)
		' The same rule applies to the second period: an end that precedes its start, or whose
		' year is more than one above the start's year, is reset to that start.
		If vsb > vsc Or tbYear22.Value - tbYear21.Value > 1 Then
			tbYear22.Value = tbYear21.Value
			tbMonth22.Value = tbMonth21.Value
			vsc = util.drSTR(tbYear22.Value, 4) + util.drSTR(tbMonth22.Value, 2)
		End If
		' For example, with a first start of 2024/03, moving the second start to 2024/01 resets
		' both the second start and the second end to 2024/03.
		If vsa > vsb Then
			tbYear21.Value = tbYear11.Value
			tbMonth21.Value = tbMonth11.Value
			tbYear22.Value = tbYear11.Value
			tbMonth22.Value = tbMonth11.Value
		End If
	End Sub

	Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
		Me.Close()
	End Sub

	''' <summary>
	''' These fields are filled by bt인쇄_Click before any PR_ routine is called.
	''' </summary>
	Private vry As String
	Private vrz As String
	Private vsa As String
	Private vsb As String
	Private vsc As String
	Private s당기시작월 As String
	Private s당기종료월 As String
	Private s전기시작월 As String
	Private s전기종료월 As String
	Private vsh As Int32
	Private vsi As Int32
	Private vsj As Int32
	Private vsk As Int32
	Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
		Me.Cursor = Cursors.WaitCursor

		' Each start is the first day of its month; each end is util.ENDDAY applied to the first
		' day of the end month.
		vry = util.cYY(CInt(tbYear11.Value)) + "년" + util.STRZERO(tbMonth11.Value, 2) + "월01일"
		vrz = util.ENDDAY(util.cYY(CInt(tbYear12.Value)) + "년" + util.STRZERO(tbMonth12.Value, 2) + "월01일")
		vsa = util.cYY(CInt(tbYear21.Value)) + "년" + util.STRZERO(tbMonth21.Value, 2) + "월01일"
		vsb = util.ENDDAY(util.cYY(CInt(tbYear22.Value)) + "년" + util.STRZERO(tbMonth22.Value, 2) + "월01일")

		' If either range fails config.DemoCheck, the handler exits and no report routine runs.
		If config.DemoCheck(vry, vrz, vsh, vsi, True) = False Then Exit Sub
		If config.DemoCheck(vsa, vsb, vsj, vsk, True) = False Then Exit Sub

		s당기시작월 = util.drLEFT(vry, 5)
		s당기종료월 = util.drLEFT(vrz, 5)
		s전기시작월 = util.drLEFT(vsa, 5)
		s전기종료월 = util.drLEFT(vsb, 5)
		' vsc takes the same value as s당기시작월, the first five characters of the first start string.
		vsc = s당기시작월


		If rd시산표.Checked Then
			Call PR_시산표인쇄()

		ElseIf rd대차대조표.Checked Then
			' Only the 대차대조표 report branches on layout; the other three reports print the same way
			' whichever layout radio is checked.
			If rd계정식.Checked Then
				Call PR_대차대조표인쇄()
			Else
				Call PR_대차대조표보고식인쇄()
			End If

		ElseIf rd손익계산서.Checked Then
			Call PR_손익계산서인쇄_년월()

		ElseIf rd제조원가명세서.Checked Then
			Call PR_제조원가명세서인쇄_년월()

		End If
	End Sub
End Class
