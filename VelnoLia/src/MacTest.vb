Imports System.Windows.Forms
''' <summary>
''' Builds a read-only text report of the machine's network adapters followed by a ComputerSysInFo
''' summary, and keeps two labels and the title bar showing the server clock. The report is built
''' when the form is shown and rebuilt whenever either hidden test checkbox changes, because those
''' checkboxes feed ComputerSysInFo's settings. Timer1 runs once to move the caret to the top. The
''' other timer refreshes the clock display every second from the shared x서버시계 and x서버시계START
''' values.
''' </summary>
Public Class MacTest
#Region "* Connection Info"
    Sub New()
        ' 이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub
#End Region
#Region "* Local Variables"
#End Region
#Region "* Fields"
#End Region
#Region "* Properties"
#End Region
#Region "* Methods"

    Private Sub MacTest_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The report is built first; the click handler is then reused so the button caption shows
        ' the server time at startup.
        WebServiceGETSERVERTIME()
        bt서버시계읽기_Click(sender, e)
    End Sub

    Private Sub MacTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub WebServiceGETSERVERTIME()
        Me.Cursor = Cursors.WaitCursor
        Dim tmpstring As String = ""
        TextBox1.Text = ""
        ' An adapter is listed only if its address text is exactly 12 characters, is neither
        ' twelve "0" nor twelve spaces, and every drAT search of its description returns 0. For
        ' example, a 12-character address whose description contains "Bluetooth" is skipped.
        For Each nif As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            tmpstring = nif.GetPhysicalAddress().ToString
            If tmpstring.Length = 12 _
                AndAlso drLEFT(tmpstring, 12) <> REPL("0", 12) _
                AndAlso drLEFT(tmpstring, 12) <> SPACE(12) _
                AndAlso drAT("Network Adapter", nif.Description, False) = 0 _
                AndAlso drAT("Wireless LAN Card", nif.Description, False) = 0 _
                AndAlso drAT("VMware", nif.Description, False) = 0 _
                AndAlso drAT("Virtual", nif.Description, False) = 0 _
                AndAlso drAT("Packet Scheduler", nif.Description, False) = 0 _
                AndAlso drAT("Bluetooth", nif.Description, False) = 0 _
                AndAlso drAT("1394 Net", nif.Description, False) = 0 _
                AndAlso drAT("Wireless Broadband", nif.Description, False) = 0 _
                AndAlso drAT("802.11 Network Adapter", nif.Description, False) = 0 _
                AndAlso drAT("SoftEther", nif.Description, False) = 0 Then
                TextBox1.Text &= String.Format("{0} : {1}, type: {2}, status: {3}", _
                                                nif.GetPhysicalAddress, _
                                                nif.Description, _
                                                nif.NetworkInterfaceType, _
                                                nif.OperationalStatus) & vbCrLf
            End If
        Next

        Dim info As New ComputerSysInFo
        ' The checkbox is inverted: unchecked, its default, sets is윈도XP_only to True, while
        ' isDriveListEx follows cktest2 directly.
        info.is윈도XP_only = Not cktest1.Checked
        info.isDriveListEx = cktest2.Checked
        ' A blank line separates the summary from the adapter lines, so with no matching adapter
        ' the report starts with that blank line.
        TextBox1.Text &= vbCrLf & info.Show
        TextBox1.SelectedText = ""
        cktest1.Focus()
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub cktest1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cktest1.CheckedChanged
        WebServiceGETSERVERTIME()
    End Sub

    Private Sub cktest2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cktest2.CheckedChanged
        WebServiceGETSERVERTIME()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling on the first tick makes this run once, about a second after the form is
        ' created, returning the caret to the start of the report.
        Timer1.Enabled = False
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
    End Sub

    Private Sub Timer시계동기화상태_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer시계동기화상태.Tick
        ' The shown count is ToSECOND of x서버시계 minus x서버시계START, recomputed each tick; the label
        ' receives it by implicit conversion to text.
        Dim tmp As Integer = ToSECOND(x서버시계) - x서버시계START
        lb시계동기화상태.Text = tmp
        lb서버시계.Text = Format(x서버시계, "yy/MM/dd(ddd) HH:mm:ss")
        Me.Text = CStr(tmp) & " seconds elapsed since last update"
    End Sub

    Private Sub bt서버시계읽기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서버시계읽기.Click
        ' Uses the same yy/MM/dd(ddd) HH:mm:ss pattern as the clock label.
        bt서버시계읽기.Text = Format(GetDate(True), "yy/MM/dd(ddd) HH:mm:ss")
    End Sub

#End Region
End Class
