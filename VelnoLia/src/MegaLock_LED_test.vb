Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class MegaLock_LED_test
	Inherits System.Windows.Forms.Form

#Region "Vav to Vb Converting"
	Public Declare Function usb_io_init Lib "uio32.dll" (ByVal pID As Integer) As Integer
    Public Declare Function usb_io_output Lib "uio32.dll" (ByVal pID As Integer, ByVal cmd As Byte, ByVal io1 As Integer, ByVal io2 As Integer, ByVal io3 As Integer, ByVal io4 As Integer) As Boolean
    Public Declare Function usb_io_reset Lib "uio32.dll" (ByVal pID As Integer) As Boolean
#End Region


    ''' <summary>
    ''' Device number taken from util.DRV_USBIO in 초기화 and passed as the first argument of every
    ''' driver call in the class.
    ''' </summary>
    Private iDevice As Short
    Private usbStatus As Boolean
    ''' <summary>
    ''' Packed blink command byte with the on time in the high four bits and the off time in the low
    ''' four, so each part must stay within 0 to 15 to fit a Byte.
    ''' </summary>
    Private IsOnTime As Byte
    ''' <summary>
    ''' OnTime is late bound so it can hold either a number from WORK or raw text box text from
    ''' 지속제어; in both paths it is multiplied by 16 before being sent.
    ''' </summary>
    Private OnTime As Object, OffTime As Byte
    ''' <summary>
    ''' Becomes True only when usb_io_init returns 609; while it is False, F적색제어, F황색제어 and F녹색제어
    ''' return at once without changing any state.
    ''' </summary>
    Public is장치OK As Boolean

    ''' <summary>
    ''' When the caller sets it, this window is passed to FlashForm whenever an alarm starts or a
    ''' lamp in alarm is refreshed.
    ''' </summary>
    Public MyFlashForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Raised by the auto blink paths for codes 2 and 3; within this class it is cleared only when
    ''' the red auto blink is switched off.
    ''' </summary>
    Public is문자발생요청 As Boolean

    ''' <summary>
    ''' On time and off time inputs per row, indexed by iRow.
    ''' </summary>
    Private txtShow(3) As System.Windows.Forms.TextBox
    Private txt지속(3) As System.Windows.Forms.TextBox
    Private btnA_OFF() As System.Windows.Forms.Button
    Private btnB_OFF() As System.Windows.Forms.Button
    Private btnC_OFF() As System.Windows.Forms.Button

    ''' <summary>
    ''' The button whose ForeColor is red, together with the matching label string, records a lamp's
    ''' chosen mode, and the tm1sec tick reads both to decide what to send.
    ''' </summary>
    Private btnA_ON() As System.Windows.Forms.Button
    Private btnB_ON() As System.Windows.Forms.Button
    Private btnC_ON() As System.Windows.Forms.Button
    ''' <summary>
    ''' Only element 0 of each array is used; it holds "ON", "OFF", "Blink" or the transient "x" for
    ''' red, yellow and green respectively.
    ''' </summary>
    Private Lable_CMD1() As String
    Private lable_CMD2() As String
    Private Lable_CMD3() As String
    ''' <summary>
    ''' iRow is the row last chosen by WORK and also picks which text boxes 지속제어 reads; i1_Sec is
    ''' the counter that makes tm1sec alternate between lamps.
    ''' </summary>
    Private i, iSecInterval, iRow, i1_Sec As Integer
    Private isBuzzStart As Boolean

    ''' <summary>
    ''' Gate for the repeating buzzer; tm부저지연작동_Tick beeps only while it is True.
    ''' </summary>
    Private bIsBuzzOn As Boolean

    ''' <summary>
    ''' False until the red auto blink timer first fires; until then tm1sec holds the red lamp
    ''' steadily on, afterwards it blinks it and flashes MyFlashForm.
    ''' </summary>
    Private bIs1MnToraceInit_RED As Boolean
    ''' <summary>
    ''' Tick action copied from isBeep: 1 beeps, 2 requests a text message, 3 does both, and any
    ''' other value only sets the init flag.
    ''' </summary>
    Private iOnOffBlinkSound_RED As Integer
    Private bIs1MnToraceInit_YELLOW As Boolean
    Private iOnOffBlinkSound_YELLOW As Integer

    ''' <summary>
    ''' Re-entry guards, so a second start for the same colour is ignored until that alarm is
    ''' switched off.
    ''' </summary>
    Private bIsAutoBlink_RED As Boolean
    Private bIsAutoBlink_YELLOW As Boolean

    ''' <summary>
    ''' Set by whichever auto blink start ran last; when False, the start skips the window flash and
    ''' the first beep or text request.
    ''' </summary>
    Private b해당소속 As Boolean

    ''' <summary>
    ''' Resetting on close leaves the lamps off and stops the repeating buzzer.
    ''' </summary>
    Private Sub MegaLock_LED_test_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        F모두끄기()
    End Sub

    ''' <summary>
    ''' Runs one command right after setup, so the window can open already showing a given lamp
    ''' state; the arguments mean the same as in WORK.
    ''' </summary>
    Public Sub New(ByVal c음적황녹 As String, ByVal OnOffBlink As String, ByVal OnTime As Integer, ByVal OffTime As Integer, ByVal isReset As Boolean)
        MyBase.New()

        InitializeComponent()
        초기화()

        WORK(c음적황녹, OnOffBlink, OnTime, OffTime, isReset)

    End Sub

    ''' <summary>
    ''' Direct command path that leaves the buttons and labels untouched. A reset ignores every
    ''' other argument. The colour word sets iRow and the port iRow + 1, so "음" drives port 1 and
    ''' "녹" port 4; an unknown word keeps the previous iRow.
    ''' </summary>
    Public Sub WORK(ByVal c음적황녹 As String, ByVal OnOffBlink As String, ByVal OnTime As Integer, ByVal OffTime As Integer, ByVal isReset As Boolean)
        If isReset = True Then
            usbStatus = usb_io_reset(iDevice)
            Exit Sub
        End If

        Select Case c음적황녹
            Case "적"
                iRow = 1
            Case "황"
                iRow = 2
            Case "녹"
                iRow = 3
            Case "음"
                iRow = 0
        End Select

        Select Case OnOffBlink
            Case "ON"
                ' Command byte 0 is a plain switch; the same port negated switches it off.
                usbStatus = usb_io_output(iDevice, 0, (iRow + 1), 0, 0, 0)

            Case "OFF"
                usbStatus = usb_io_output(iDevice, 0, -(iRow + 1), 0, 0, 0)

            Case "Blink"
                Me.OnTime = OnTime
                Me.OffTime = OffTime
                ' Example: OnTime 3 and OffTime 5 give 3 * 16 + 5 = 53. Nothing checks the range
                ' here, so callers must keep both within 0 to 15; a total above 255 overflows the
                ' Byte.
                IsOnTime = (Me.OnTime * 16) + Me.OffTime
                '(시간조절 가능 최대 8초 (15 * 0.5))
                '절대시정 BLINK
                usbStatus = usb_io_output(iDevice, IsOnTime, (iRow + 1), 0, 0, 0)
        End Select
    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt모두끄기.Click

        F모두끄기()
    End Sub
    ''' <summary>
    ''' Clears every button highlight, sets all three labels to "OFF", stops the auto blink alarms (which marks the red and yellow OFF buttons),
    ''' resets the device and stops the repeating buzzer; the following tm1sec steps see "OFF" and
    ''' keep the lamps switched off.
    ''' </summary>
    Public Sub F모두끄기()
        For i = 0 To btnA_ON.Length - 1
            btnA_ON(i).ForeColor = System.Drawing.SystemColors.ControlText
            btnB_ON(i).ForeColor = System.Drawing.SystemColors.ControlText
            btnC_ON(i).ForeColor = System.Drawing.SystemColors.ControlText
            Lable_CMD1(0) = "OFF"
            lable_CMD2(0) = "OFF"
            Lable_CMD3(0) = "OFF"
        Next

        F자동Blink적(False, 0, 0, 0)
        F자동Blink황(False, 0, 0, 0)
        usbStatus = usb_io_reset(iDevice)
        F부저지연작동(False, True, 5000)
    End Sub

    ''' <summary>
    ''' Wires the designer controls into the indexed arrays, opens the device and starts the tm1sec
    ''' refresh; is장치OK stays False unless the init result matches.
    ''' </summary>
    Public Sub 초기화()
        F유틸다운로드("pcan.dll", 135168, False, "", False)

        iDevice = util.DRV_USBIO
        txtShow(0) = _Text1_0
        txtShow(1) = _Text1_1
        txtShow(2) = _Text1_2
        txtShow(3) = _Text1_3

        txt지속(0) = _Text2_0
        txt지속(1) = _Text2_1
        txt지속(2) = _Text2_2
        txt지속(3) = _Text2_3

        btnA_OFF = {_Command1_1, _Command1_2, _Command1_3}
        btnB_OFF = {_Command2_1, _Command2_2, _Command2_3}
        btnC_OFF = {_Command3_1, _Command3_2, _Command3_3}

        ' _Command1_n, _Command2_n and _Command3_n are the ON, OFF and Blink buttons of lamp n,
        ' where n is 1 for red, 2 for yellow and 3 for green.
        btnA_ON = {_Command1_1, _Command2_1, _Command3_1}
        btnB_ON = {_Command1_2, _Command2_2, _Command3_2}
        btnC_ON = {_Command1_3, _Command2_3, _Command3_3}

        Lable_CMD1 = {"OFF", "OFF", "OFF"}
        lable_CMD2 = {"OFF", "OFF", "OFF"}
        Lable_CMD3 = {"OFF", "OFF", "OFF"}

        Dim icurrentStatus As Integer
        icurrentStatus = usb_io_init(iDevice)
        ' Only this one return value marks the device usable.
        If icurrentStatus = 609 Then
            is장치OK = True
        End If

        ' Starts the 2000 ms refresh that writes the red and yellow lamp states to the device.
        tm1sec.Enabled = True
    End Sub

    Private Sub MegaLock_LED_test_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        초기화()
    End Sub

    ''' <summary>
    ''' The last character of the button name picks the lamp: 1 red, 2 yellow, 3 green. This ON
    ''' family passes mode 0.
    ''' </summary>
    Private Sub 적색_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command1_0.Click, _Command1_1.Click, _Command1_2.Click, _Command1_3.Click
        Dim btn As System.Windows.Forms.Button = CType(eventSender, System.Windows.Forms.Button)
        Dim index_CMD As Short = CShort(drRIGHT(btn.Name, 1))

        For i = 0 To btnA_ON.Length - 1
            Select Case index_CMD
                Case 1
                    F적색제어(0)
                Case 2
                    F황색제어(0)
                Case 3
                    F녹색제어(0)
            End Select
        Next

        btn.ForeColor = System.Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Same dispatch as the ON handler with mode 1, which marks the lamp off for its next tick;
    ''' green is switched at once.
    ''' </summary>
    Private Sub 적색_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command2_0.Click, _Command2_1.Click, _Command2_2.Click, _Command2_3.Click
        Dim btn As System.Windows.Forms.Button = CType(eventSender, System.Windows.Forms.Button)
        Dim index_CMD As Short = CShort(drRIGHT(btn.Name, 1))

        For i = 0 To btnA_ON.Length - 1
            Select Case index_CMD
                Case 1
                    F적색제어(1)
                Case 2
                    F황색제어(1)
                Case 3
                    F녹색제어(1)
            End Select
        Next

        btn.ForeColor = System.Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Same dispatch with mode 2; the blink timing comes from the row's text boxes when tm1sec or
    ''' F녹색제어 calls 지속제어.
    ''' </summary>
    Private Sub 적색_BLink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Command3_0.Click, _Command3_1.Click, _Command3_2.Click, _Command3_3.Click
        Dim btn As System.Windows.Forms.Button = CType(eventSender, System.Windows.Forms.Button)
        Dim index_CMD As Short = CShort(drRIGHT(btn.Name, 1))

        For i = 0 To btnA_ON.Length - 1
            Select Case index_CMD
                Case 1
                    F적색제어(2)
                Case 2
                    F황색제어(2)
                Case 3
                    F녹색제어(2)
            End Select
        Next

        btn.ForeColor = System.Drawing.Color.Red
    End Sub
    ''' <summary>
    ''' Reads on and off times from the text boxes of row iRow, whatever port is passed, packs them
    ''' as on * 16 + off and sends them to nPort. Example: "2" and "4" give 36. A value above 15
    ''' shows the range message and sends nothing; text that isn't a number fails the conversion and
    ''' throws.
    ''' </summary>
    Private Sub 지속제어(ByVal nPort As Integer)
        OnTime = txtShow(iRow).Text
        OffTime = txt지속(iRow).Text
        If (CObj(OnTime) > 15) Or OffTime > 15 Then
            MsgBox("0~15 범위로 설정바랍니다.")
        Else
            IsOnTime = (CObj(OnTime) * 16) + OffTime
            usbStatus = usb_io_output(iDevice, IsOnTime, nPort, 0, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Each 2000 ms tick advances i1_Sec, and the counter returns to 0 after 2, so ticks alternate
    ''' between the red step and the yellow step and each lamp is rewritten every 4 seconds. The
    ''' state is re-sent on every turn, not only when it changes.
    ''' </summary>
    Private Sub tm1Sec_Timer(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm1sec.Tick
        i1_Sec = i1_Sec + 1
        Select Case i1_Sec
            Case 1
                ' ON after the initial period blinks with the text box timings and flashes
                ' MyFlashForm; ON before that is steady on; OFF switches off; anything else, such
                ' as "Blink" or "x", blinks with the text box timings.
                If (btnA_ON(0).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (Lable_CMD1(0) = "ON") Then
                    ' bIs1MnToraceInit_RED turns a steady ON into a blinking one; this is how an
                    ' auto blink alarm escalates after its first timer interval.
                    If bIs1MnToraceInit_RED Then
                        지속제어(2)
                        If MyFlashForm IsNot Nothing Then
                            FlashForm(MyFlashForm.Handle)
                        End If
                    Else
                        usbStatus = usb_io_output(iDevice, 0, 2, 0, 0, 0)
                    End If
                ElseIf (btnA_ON(1).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (Lable_CMD1(0) = "OFF") Then
                    usbStatus = usb_io_output(iDevice, 0, -2, 0, 0, 0)
                Else
                    지속제어(2)
                End If

            Case 2
                ' Same decision as the red step, on port 3 with the yellow init flag.
                If (btnB_ON(0).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (lable_CMD2(0) = "ON") Then
                    If bIs1MnToraceInit_YELLOW Then
                        지속제어(3)
                        If MyFlashForm IsNot Nothing Then
                            FlashForm(MyFlashForm.Handle)
                        End If
                    Else
                        usbStatus = usb_io_output(iDevice, 0, 3, 0, 0, 0)
                    End If
                ElseIf (btnB_ON(1).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (lable_CMD2(0) = "OFF") Then
                    usbStatus = usb_io_output(iDevice, 0, -3, 0, 0, 0)
                Else
                    지속제어(3)
                End If
            Case 3
                If (btnC_ON(0).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (Lable_CMD3(0) = "ON") Then
                    usbStatus = usb_io_output(iDevice, 0, 4, 0, 0, 0)
                ElseIf (btnC_ON(1).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (Lable_CMD3(0) = "OFF") Then
                    usbStatus = usb_io_output(iDevice, 0, -4, 0, 0, 0)
                Else
                    지속제어(4)
                End If
        End Select

        If i1_Sec >= 2 Then
            i1_Sec = 0
        End If
    End Sub

    ''' <summary>
    ''' Records the red mode without writing to the device; the next red step of tm1sec applies it.
    ''' Mode 0 is ON, 1 OFF, 2 Blink. Any other value leaves every button uncoloured and the label
    ''' "x", which falls through to the blink branch of the tick.
    ''' </summary>
    Public Sub F적색제어(ByVal index상태 As Integer)
        If Not is장치OK Then Exit Sub

        ' Turns the refresh back on in case F녹색제어 stopped it.
        tm1sec.Enabled = True

        For i = 0 To btnA_ON.Length - 1
            btnA_ON(i).ForeColor = System.Drawing.SystemColors.ControlText
            Lable_CMD1(0) = "x"
        Next
        Select Case index상태
            Case 0
                btnA_ON(0).ForeColor = System.Drawing.Color.Red
                Lable_CMD1(0) = "ON"
            Case 1
                btnA_ON(1).ForeColor = System.Drawing.Color.Red
                Lable_CMD1(0) = "OFF"
            Case 2
                btnA_ON(2).ForeColor = System.Drawing.Color.Red
                Lable_CMD1(0) = "Blink"
        End Select
    End Sub

    ''' <summary>
    ''' Same as F적색제어 for the yellow lamp, which the yellow step of tm1sec applies on port 3.
    ''' </summary>
    Public Sub F황색제어(ByVal index상태 As Integer)
        If Not is장치OK Then Exit Sub
        tm1sec.Enabled = True

        For i = 0 To btnB_ON.Length - 1
            btnB_ON(i).ForeColor = System.Drawing.SystemColors.ControlText
            lable_CMD2(0) = "x"
        Next

        Select Case index상태
            Case 0
                btnB_ON(0).ForeColor = System.Drawing.Color.Red
                lable_CMD2(0) = "ON"
            Case 1
                btnB_ON(1).ForeColor = System.Drawing.Color.Red
                lable_CMD2(0) = "OFF"
            Case 2
                btnB_ON(2).ForeColor = System.Drawing.Color.Red
                lable_CMD2(0) = "Blink"
        End Select
    End Sub

    ''' <summary>
    ''' Unlike red and yellow, green is written to port 4 at once, and tm1sec is disabled, so the
    ''' red and yellow refresh pauses until F적색제어 or F황색제어 runs again.
    ''' </summary>
    Public Sub F녹색제어(ByVal index상태 As Integer)
        If Not is장치OK Then Exit Sub
        tm1sec.Enabled = False

        For i = 0 To btnC_ON.Length - 1
            btnC_ON(i).ForeColor = System.Drawing.SystemColors.ControlText
            Lable_CMD3(0) = "x"
        Next

        Select Case index상태
            Case 0
                btnC_ON(0).ForeColor = System.Drawing.Color.Red
                Lable_CMD3(0) = "ON"
            Case 1
                btnC_ON(1).ForeColor = System.Drawing.Color.Red
                Lable_CMD3(0) = "OFF"
            Case 2
                btnC_ON(2).ForeColor = System.Drawing.Color.Red
                Lable_CMD3(0) = "Blink"
        End Select

        ' Same three-way choice the tick uses: ON, OFF, or blink with the timings in the row iRow
        ' text boxes.
        If (btnC_ON(0).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (Lable_CMD3(0) = "ON") Then
            usbStatus = usb_io_output(iDevice, 0, 4, 0, 0, 0)
        ElseIf (btnC_ON(1).ForeColor.ToString = System.Drawing.Color.Red.ToString) Or (Lable_CMD3(0) = "OFF") Then
            usbStatus = usb_io_output(iDevice, 0, -4, 0, 0, 0)
        Else
            지속제어(4)
        End If
    End Sub
    '한번만 목적
    Private Sub 부저클릭_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt부저클릭.Click

        F부저클릭()
    End Sub


    ''' <summary>
    ''' Short beep: switches port 1 on and restarts the 10 ms tm부저, whose first tick switches it off
    ''' again; a second call during a beep only restarts the wait.
    ''' </summary>
    Public Sub F부저클릭()
        usbStatus = usb_io_output(iDevice, 0, 1, 0, 0, 0)
        tm부저.Stop()
        tm부저.Start()
    End Sub

    Private Sub tm부저_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm부저.Tick

        tm부저.Stop()
        usbStatus = usb_io_output(iDevice, 0, -1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Repeats the beep every n간격 ms while isOn is True; isFirstBeep beeps at once instead of
    ''' waiting a full interval. Switching off clears the gate and disables the timer.
    ''' </summary>
    Public Sub F부저지연작동(ByVal isOn As Boolean, ByVal isFirstBeep As Boolean, ByVal n간격 As Integer)
        bIsBuzzOn = isOn
        If bIsBuzzOn Then
            If isFirstBeep Then F부저클릭()
            tm부저지연작동.Interval = n간격
            tm부저지연작동.Stop()
            tm부저지연작동.Start()
        Else
            tm부저지연작동.Enabled = False
        End If
    End Sub

    Private Sub ck부저지연작동_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ck부저지연작동.CheckedChanged
        ' Checkbox test: 5 second repeat with a first beep right away.
        F부저지연작동(ck부저지연작동.Checked, True, 5000)
    End Sub


    Private Sub tm부저지연작동_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm부저지연작동.Tick
        If bIsBuzzOn Then F부저클릭()
    End Sub

    Private Sub ck자동Blink적_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ck자동Blink적.CheckedChanged

        ' Checkbox test: no first action, a 14 second interval and tick code -1, so the tick only
        ' sets the init flag; is해당소속 defaults to False, so the window does not flash either.
        F자동Blink적(ck자동Blink적.Checked, -1, -1, 14000)
    End Sub
    Private Sub ck자동Blink황_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ck자동Blink황.CheckedChanged

        ' Yellow test with tick code 0 and a 7 second interval; as with red, only the lamp and the
        ' init flag change.
        F자동Blink황(ck자동Blink황.Checked, 0, -1, 7000)

    End Sub
    ''' <summary>
    ''' Start is ignored while the alarm is already running. Otherwise it marks red ON and restarts
    ''' tm자동Blink적, so the first tick, n간격 ms later, switches red from steady to blinking and then
    ''' runs the isBeep action on every interval. Stop clears the text request and the init flag,
    ''' marks red OFF and stops the timer.
    ''' </summary>
    Public Sub F자동Blink적(ByVal isOn As Boolean, ByVal isBeep As Integer, ByVal isFirstBeep As Integer, ByVal n간격 As Integer, Optional ByVal is해당소속 As Boolean = False)
        '1 = BeepOnly
        '2 = 문자발송(FirstBeep 없이)
        '3 = 문자발송 + FirstBeep
        If isOn Then
            If bIsAutoBlink_RED = True Then Exit Sub

            bIsAutoBlink_RED = True

            b해당소속 = is해당소속

            '******************************************************
            '2022.1.29 해당과목 아닐 때..는 반응 없어야..
            If b해당소속 Then
                If MyFlashForm IsNot Nothing Then
                    FlashForm(MyFlashForm.Handle)
                End If

                Select Case isFirstBeep
                    Case 1
                        F부저클릭()
                    Case 2
                        is문자발생요청 = True
                    Case 3
                        F부저클릭()
                        is문자발생요청 = True
                    Case Else
                        'Do nothing
                End Select
            End If
            '******************************************************
            F적색제어(0)
            iOnOffBlinkSound_RED = isBeep
            tm자동Blink적.Interval = n간격
            tm자동Blink적.Stop()
            ' Stop before Start makes the interval count from now even if the timer was already
            ' running.
            tm자동Blink적.Start()
        Else
            is문자발생요청 = False
            bIs1MnToraceInit_RED = False
            bIsAutoBlink_RED = False
            F적색제어(1)
            iOnOffBlinkSound_RED = 0
            tm자동Blink적.Stop()
            tm자동Blink적.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Yellow counterpart of F자동Blink적; its stop path leaves is문자발생요청 as it is.
    ''' </summary>
    Public Sub F자동Blink황(ByVal isOn As Boolean, ByVal isBeep As Integer, ByVal isFirstBeep As Integer, ByVal n간격 As Integer, Optional ByVal is해당소속 As Boolean = False)
        If isOn Then
            If bIsAutoBlink_YELLOW = True Then Exit Sub
            bIsAutoBlink_YELLOW = True
            b해당소속 = is해당소속

            'beep setting..
            If b해당소속 Then
                If MyFlashForm IsNot Nothing Then
                    FlashForm(MyFlashForm.Handle)
                End If
                Select Case isFirstBeep
                    Case 1
                        F부저클릭()
                    Case 2
                        is문자발생요청 = True
                    Case 3
                        F부저클릭()
                        is문자발생요청 = True
                    Case Else
                        'Do nothing
                End Select
            End If


            F황색제어(0)
            iOnOffBlinkSound_YELLOW = isBeep
            tm자동Blink황.Interval = n간격
            tm자동Blink황.Stop()
            tm자동Blink황.Start()
        Else
            bIs1MnToraceInit_YELLOW = False
            bIsAutoBlink_YELLOW = False
            F황색제어(1)
            iOnOffBlinkSound_YELLOW = 0
            tm자동Blink황.Stop()
            tm자동Blink황.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Runs every n간격 ms. Setting the flag makes the next red step of tm1sec blink instead of
    ''' holding steady; codes outside 1 to 3 do nothing more.
    ''' </summary>
    Private Sub tm자동Blink적_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm자동Blink적.Tick

        bIs1MnToraceInit_RED = True

        Select Case iOnOffBlinkSound_RED
            Case 1
                F부저클릭()
            Case 2
                is문자발생요청 = True
            Case 3
                F부저클릭()
                is문자발생요청 = True
        End Select

    End Sub

    ''' <summary>
    ''' Yellow counterpart of the red tick; it escalates the yellow lamp on its tm1sec step.
    ''' </summary>
    Private Sub tm자동Blink황_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm자동Blink황.Tick


        bIs1MnToraceInit_YELLOW = True

        Select Case iOnOffBlinkSound_YELLOW
            Case 1
                F부저클릭()
            Case 2
                is문자발생요청 = True
            Case 3
                F부저클릭()
                is문자발생요청 = True
        End Select

    End Sub


End Class
