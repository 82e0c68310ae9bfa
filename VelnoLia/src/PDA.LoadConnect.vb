' Manages the handheld link and this form's saved options. On load it fills the combos and
' restores options from a fixed-width settings string read with util.cfgRead. Unless aisg is set,
' it also creates the RAPI object and wires its ActiveSync events to handlers that track state in
' tb상태 and toggle bt연결. On closing, the same string is rebuilt from the controls and written back
' only if it changed. aiss resolves the device install folder into airy, which the update button
' then uses as the destination for the program and two cab files.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms.DataFormats
Imports System.Net
Imports System.Web
Imports System.Environment
Imports OpenNETCF.Desktop.Communication

Partial Public Class PDA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Layout by character position: 1-2 price method, 3-4 price grade, 5 fixed employee, 6 fixed
    ''' branch, 7-9 branch index, 10-12 employee index, 13 branch "1" or head office "2", 14
    ''' management code, 15-16, 17-18 and 19-20 the three sort combos, 21 install folder, 22-27
    ''' maximum read, 28 and 29 the last two boxes. aisk reads these same positions.
    ''' </summary>
    Private Sub aisi(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '클라이언트 설정 업데이트
        Dim S As String
        S = ""
        S = S & util.STRZERO(CDec(cb단가처리법.SelectedIndex), 2)
        S = S & util.STRZERO(CDec(cb단가등급.SelectedIndex), 2)
        S = S & util.StrIF(ck사원고정.Checked, "1", "0")
        S = S & util.StrIF(ck지점고정.Checked, "1", "0")
        S = S & util.STRZERO(CDec(cb지점.SelectedIndex), 3)
        S = S & util.STRZERO(CDec(cb사원.SelectedIndex), 3)
        S = S & util.StrIF(rd지점.Checked, "1", "2")
        S = S & util.StrIF(ck관리코드필요.Checked, "1", "0")
        S = S & util.STRZERO(CDec(cb거래처정렬.SelectedIndex), 2)
        S = S & util.STRZERO(CDec(cb사원정렬.SelectedIndex), 2)
        S = S & util.STRZERO(CDec(cb품목정렬.SelectedIndex), 2)
        S = S & util.STRZERO(CDec(cbPDA설치폴더.SelectedIndex), 1)
        S = S & util.ASPACE(tb최대읽기.Text.Trim, 6)
        S = S & util.StrIF(ck최종매출반품생략.Checked, "1", "0")
        S = S & util.StrIF(ck입고가제외전송.Checked, "1", "0")
        ' airx is normalized the same way as at load, so an unchanged form writes nothing.
        airx = util.STRT(airx, "", "0")
        If airx <> S Then util.cfg(airv, S)

        ' Any worker thread still running is aborted as the form closes.
        If airz IsNot Nothing Then airz.Abort()

    End Sub

    ''' <summary>
    ''' If creating the RAPI object or hooking its events throws, the connect button is hidden and
    ''' no device feature can connect.
    ''' </summary>
    Private Sub aisj()

        Try

            airj = New RAPI

            AddHandler airj.ActiveSync.Active, AddressOf aism
            AddHandler airj.ActiveSync.Disconnect, AddressOf aisn
            AddHandler airj.ActiveSync.Listen, AddressOf aiso
            AddHandler airj.ActiveSync.Answer, AddressOf aisp

        Catch ex As Exception

            bt연결.Visible = False
            MsgBox("WM Device Center, Activesync 는 더이상 지원되지 않습니다.", MsgBoxStyle.OkOnly)

        End Try


    End Sub

    Private Sub aisk(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A colour setting of 0 keeps the system colour; otherwise the buttons are recoloured to
        ' match the chosen background.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, btPDA프린팅서비스, bt기초자료다운로드, bt복수공급자선택, bt셋업파일전송, bt업데이트, bt연결, bt임시키전송, btPDA전표작성, bt종료, bt최종매출특별단가변환)
        End If

        ' When aisg is set, RAPI setup is skipped and the download button is later forced visible.
        If aisg = False Then aisj()

        '초기값 설정
        '------------------------------------------------------------------------------
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) + "0101")
        dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) + "01")

        dt2.MinDate = dt1.MinDate
        dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy-MM-dd"

        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy-MM-dd"

        cb품목정렬.DataSource = MainUt.NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        cb품목정렬.SelectedIndex = 3

        cb거래처정렬.DataSource = MainUt.NTXSEL("거래처", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20

        cb사원정렬.DataSource = MainUt.NTXSEL("사원", -1, "", "")
        cb사원정렬.MaxDropDownItems = 20

        gb사원출력범위.Text = config.SaName("사원") & "출력 범위"

        cb단가처리법.DataSource = New String() {"0. 0", "1. 매입처별특별단가", "2. 매입처별특별단가(이전)", "3. 0(기본단가 특별단가 없음)"}
        cb단가등급.DataSource = New String() {"0. 매입처단가", "1. 소비자단가", "2. 0(이익율조정0)", "3. 1(이익율조정 1%)", "4. 2(이익율조정 %)", "5. 3(이익율조정 %)", "6. 4(이익율조정 %)", "7. 5(이익율조정 %)", "8. 6(이익율조정 %)"}

        cbPDA설치폴더.DataSource = New String() {"1. \My Documents", "2. \My Documents\My VelnoLia", "3. \My Documents\My VelnoLia\drNewPDA"}

        '지점, 사원 드로프박스 생성
        Dim F As New C지점고정
        F.F지점콤보만들기(cb지점, False)

        Try
            Dim cnn As New OleDbConnection(config.ConnStr)
            Dim sql As String = "Select * From DR_SA사원 Order By SA사원코드 "
            Dim adp As New OleDbDataAdapter(sql, cnn)
            airm = New DataTable
            Dim i As Integer
            adp.Fill(airm)
            For i = 0 To airm.Rows.Count - 1
                ' Each item is the employee name followed by the code in a 5-character field.
                cb사원.Items.Add(airm.Rows(i)("SA사원명") & util.drSTR(CDec(airm.Rows(i)("SA사원코드")), 5))
            Next

            ' Employee selection is disabled when cfgFJUNINP17 is 1 or less or when no employees
            ' exist.
            If config.cfgFJUNINP17 <= 1 _
                    OrElse cb사원.Items.Count = 0 Then
                cb사원.Enabled = False
                ck사원고정.Enabled = False
            End If

            If cb사원.Items.Count > 0 Then cb사원.Text = CStr(cb사원.Items(0))

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

        airx = util.cfgRead(airv, airw, "")
        ' An empty stored value falls back to the default airw.
        If airx = "" Then airx = airw
        airx = util.STRT(airx, "", "0")

        '단가처리법
        Dim I단가처리법 As Integer = CInt(util.drVAL(util.SUBS(airx, 1, 2), True))
        I단가처리법 = util.IntIF(I단가처리법 < 0, 0, I단가처리법)
        Try
            cb단가처리법.SelectedIndex = I단가처리법
        Catch ex As Exception
            cb단가처리법.SelectedIndex = 0
        End Try

        '단가등급
        Dim I단가등급 As Integer = CInt(util.drVAL(util.SUBS(airx, 3, 2), True))
        I단가등급 = util.IntIF(I단가등급 < 0, 0, I단가등급)
        Try
            cb단가등급.SelectedIndex = I단가등급
        Catch ex As Exception
            cb단가등급.SelectedIndex = 5
        End Try

        'CK
        ck사원고정.Checked = util.BooIF(util.SUBS(airx, 5, 1) = "1", True, False)
        ck지점고정.Checked = util.BooIF(util.SUBS(airx, 6, 1) = "1", True, False)

        '지점고정
        Dim I지점고정 As Integer = CInt(util.drVAL(util.SUBS(airx, 7, 3), True))
        I지점고정 = util.IntIF(I지점고정 < 0, 0, I지점고정)
        Try
            ' The branch and employee indexes are restored only when the combo is enabled and has
            ' items.
            If cb지점.Enabled And cb지점.Items.Count > 0 Then cb지점.SelectedIndex = I지점고정
        Catch ex As Exception
            cb지점.SelectedIndex = 0
        End Try

        '사원고정
        Dim I사원고정 As Integer = CInt(util.drVAL(util.SUBS(airx, 10, 3), True))
        I사원고정 = util.IntIF(I사원고정 < 0, 0, I사원고정)
        Try
            If cb사원.Enabled And cb사원.Items.Count > 0 Then cb사원.SelectedIndex = I사원고정
        Catch ex As Exception
            cb사원.SelectedIndex = 0
        End Try

        ' Placeholder entries make sure each combo always has a selection.
        If cb지점.Items.Count = 0 Then
            cb지점.Items.Add("0. 지점없음")
            cb지점.SelectedIndex = 0
            cb지점.Text = CStr(cb지점.Items(0))
        End If

        If cb사원.Items.Count = 0 Then
            cb사원.Items.Add("0. 사원없음")
            cb사원.SelectedIndex = 0
            cb사원.Text = CStr(cb사원.Items(0))
        End If

        rd지점.Checked = util.BooIF(util.SUBS(airx, 13, 1) = "1", True, False)
        ' Only "0" clears the management-code box; any other character checks it.
        ck관리코드필요.Checked = util.BooIF(util.SUBS(airx, 14, 1) = "0", False, True)

        Dim I거래처정렬 As Integer = CInt(util.drVAL(util.SUBS(airx, 15, 2), True))
        Dim I사원정렬 As Integer = CInt(util.drVAL(util.SUBS(airx, 17, 2), True))
        Dim I품목정렬 As Integer = CInt(util.drVAL(util.SUBS(airx, 19, 2), True))
        Dim I설치폴더 As Integer = CInt(util.drVAL(util.SUBS(airx, 21, 1), True))

        I거래처정렬 = util.IntIF(I거래처정렬 < 0, 0, I거래처정렬)
        I사원정렬 = util.IntIF(I사원정렬 < 0, 0, I사원정렬)
        I품목정렬 = util.IntIF(I품목정렬 < 0, 0, I품목정렬)
        I설치폴더 = util.IntIF(I설치폴더 < 0, 0, I설치폴더)

        ' The four indexes share one Try, so a single bad value resets all four to 0.
        Try
            cb거래처정렬.SelectedIndex = I거래처정렬
            cb사원정렬.SelectedIndex = I사원정렬
            cb품목정렬.SelectedIndex = I품목정렬
            cbPDA설치폴더.SelectedIndex = I설치폴더

        Catch ex As Exception
            cb거래처정렬.SelectedIndex = 0
            cb사원정렬.SelectedIndex = 0
            cb품목정렬.SelectedIndex = 0
            cbPDA설치폴더.SelectedIndex = 0
        End Try

        tb최대읽기.Text = util.SUBS(airx, 22, 6)
        ' A zero or unreadable maximum is shown as "0".
        If util.drVAL(tb최대읽기.Text, True) = 0 Then tb최대읽기.Text = "0"
        ck최종매출반품생략.Checked = util.BooIF(util.SUBS(airx, 28, 1) = "1", True, False)
        ck입고가제외전송.Checked = util.BooIF(util.SUBS(airx, 29, 1) = "1", True, False)

        ' PDA 컨넥션
        If aisg = False Then bt연결_EnabledChanged(sender, e)

        MainUt.F복수공급자컨트롤제어(bt복수공급자선택)

        ' The download, update and setup buttons stay visible only when cfgFWORK is 6, 44, 55, 56,
        ' 57 or 58.
        If util.ASCAN(New Integer() {6, 44, 55, 56, 57, 58}, config.cfgFWORK) = -1 Then
            '기초자료다운로드버튼및셋업파일전송버튼및업데이트버튼가리기
            bt기초자료다운로드.Visible = False
            bt업데이트.Visible = False
            bt셋업파일전송.Visible = False
        End If

        If aisg Then
            '자동으로가는경우
            bt기초자료다운로드.Visible = True
            bt기초자료다운로드.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Downloads the program and two cab files into config.XDIR, stopping on any download error.
    ''' The program must already exist in airy on the device, so this only updates an installed
    ''' copy. All three files are overwritten, the Programs shortcut is recreated only if one
    ''' existed (its errors are ignored), and the update is logged.
    ''' </summary>
    Private Sub aisl(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt업데이트.Click

        If aiss() = False OrElse airj.Connected = False Then
            MsgBox("연결할 PDA 가 없습니다.", MsgBoxStyle.Critical, "도알못넷 PDA")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim s_file As String = "drNewPDA.exe"

        Try
            Dim CIETool As New System.Net.WebClient

            'PDA 업데이트 파일 다운로드
            CIETool.DownloadFile("http://download.vendor.example/velnolia/User_Tool/pda/" & s_file, config.XDIR & s_file)
            s_file = "SysGen.CF_ENV.CAB"
            CIETool.DownloadFile("http://download.vendor.example/velnolia/User_Tool/pda/" & s_file, config.XDIR & s_file)
            s_file = "ADOCE31.CAB"
            CIETool.DownloadFile("http://download.vendor.example/velnolia/User_Tool/pda/" & s_file, config.XDIR & s_file)

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "도알못넷 PDA 통신 오류 !!")
            Exit Sub

        End Try

        Me.Cursor = Cursors.Arrow


        Dim s_path, s_fnam As String

        s_fnam = config.XDIR & "drNewPDA.exe"
        s_path = airy & "\drNewPDA.exe"

        If File.Exists(s_fnam) = False Then
            MsgBox("도알못넷 PDA  ""drNewPDA.exe"" 가 없습니다.")
            Exit Sub
        End If

        If airj.DeviceFileExists(s_path) = False Then
            MsgBox("\drNewPDA.exe   :     파일이 없습니다. 먼저 전송을 하세요.")
            Exit Sub
        End If

        Try
            airj.CopyFileToDevice(s_fnam, s_path, True)

            s_fnam = config.XDIR & "SysGen.CF_ENV.CAB"
            s_path = airy & "\SysGen.CF_ENV.CAB"
            airj.CopyFileToDevice(s_fnam, s_path, True)

            s_fnam = config.XDIR & "ADOCE31.CAB"
            s_path = airy & "\ADOCE31.CAB"
            airj.CopyFileToDevice(s_fnam, s_path, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "도알못넷 파일전송 오류 !!")
            Exit Sub
        End Try

        Try
            Dim DEVICE_DIR_ROOT As String = airj.GetDeviceSystemFolderPath(SystemFolders.Programs)
            If airj.DeviceFileExists(DEVICE_DIR_ROOT + "\도알못넷 PDA.lnk") Then
                airj.DeleteDeviceFile(DEVICE_DIR_ROOT + "\도알못넷 PDA.lnk")
                airj.CreateDeviceShortcut(DEVICE_DIR_ROOT + "\도알못넷 PDA.lnk",
                            airy + "\drNewPDA.exe")
            End If

        Catch ex As Exception
        End Try
        Dim cnn As New OleDbConnection(config.ConnStr)
        cnn.Open()

        MainUt.F작업로그기록(cnn, "기타", "PDA프로그램", False, "", 0, "PDA프로그램을 업데이트 했습니다.")
        cnn.Close()

        MsgBox("업데이트가 완료되었습니다.", MsgBoxStyle.Information, "도알못넷 PDA 업데이트")

    End Sub

    ''' <summary>
    ''' Runs on the ActiveSync Active event: marks the state and starts the RAPI connection, whose
    ''' outcome reaches aisr or aist.
    ''' </summary>
    Private Sub aism()

        tb상태.Text = "Active"
        bt연결.Enabled = False

        AddHandler airj.RAPIConnected, AddressOf aisr
        AddHandler airj.RAPIDisconnected, AddressOf aist

        airj.Connect(False, -1)

    End Sub

    ''' <summary>
    ''' Listen and Disconnect leave connect enabled; Answer disables it, as Active does.
    ''' </summary>
    Private Sub aisn()
        tb상태.Text = "Disconnect"
        bt연결.Enabled = True
    End Sub

    Private Sub aiso()
        tb상태.Text = "Listen"
        bt연결.Enabled = True
    End Sub

    Private Sub aisp()
        tb상태.Text = "Answer"
        bt연결.Enabled = False
    End Sub

    ''' <summary>
    ''' A manual connect makes the same RAPI connection as aism.
    ''' </summary>
    Private Sub aisq(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt연결.Click

        AddHandler airj.RAPIConnected, AddressOf aisr
        AddHandler airj.RAPIDisconnected, AddressOf aist
        airj.Connect(False, -1)
    End Sub

    Private Sub aisr()
        tb상태.Text = "연결완료"
        bt연결.Enabled = False
        btPDA정보.Enabled = True
    End Sub

    ''' <summary>
    ''' Serves as the buttons' connection check and returns True once airy is set. Index 0 means \My
    ''' Documents; other entries drop their 3-character prefix, so "2. \My Documents\My VelnoLia"
    ''' becomes "\My Documents\My VelnoLia". A folder that is missing on the device falls back to
    ''' \My Documents.
    ''' </summary>
    Private Function aiss() As Boolean

        Dim r_str As String

        Try

            Dim ss As Integer = cbPDA설치폴더.SelectedIndex
            If ss = 0 Then
                r_str = "\My Documents"
            Else
                r_str = cbPDA설치폴더.Text.Substring(3)
            End If

            Dim isExist As Boolean = airj.DeviceFileExists(r_str)

            If isExist Then
                airy = r_str
            Else
                airy = "\My Documents"
            End If

            Return True

        Catch ex As Exception
        End Try

        ' Any exception from the device call resets the buttons and rebuilds the RAPI object
        ' through aisj before returning False.
        bt연결.Enabled = True
        btPDA정보.Enabled = False
        aisj()

        Return False

    End Function

    ''' <summary>
    ''' Re-enabling connect also disables the action buttons through bt연결_EnabledChanged.
    ''' </summary>
    Private Sub aist()
        tb상태.Text = "연결이 해제되었습니다."
        bt연결.Enabled = True
        btPDA정보.Enabled = False
    End Sub

End Class
