Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.IO.Ports
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports ADOX
Imports OpenNETCF.Desktop.Communication

Partial Public Class fmDalteVelMain
    Inherits ucMain

#Region " Windows Form Designer generated code "

#End Region

    Private Sub onSerialReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)

        Dim sp As SerialPort = CType(sender, SerialPort)

        ' Blocks on the serial thread until a carriage return arrives; the returned text excludes
        ' it, so each terminated line is one barcode.
        Dim indata As String = sp.ReadTo(vbCr)

        setText(indata)

        ' Further scans already in the buffer are read the same way before it is cleared.
        Dim rest() As String = sp.ReadExisting().Replace(vbLf, "").Split(CChar(vbCr))
        For k As Integer = 0 To rest.Length - 2
            setText(rest(k))
        Next
        sp.DiscardInBuffer()
    End Sub

    Public Delegate Sub SetTextCallback(ByVal txt As String)

    Private Sub setText(ByVal txt As String)

        If config.xSerialBacodeText.InvokeRequired Then

            Dim d As SetTextCallback = New SetTextCallback(AddressOf setText)

            ' Runs setText again on the UI thread, where InvokeRequired is false and the Else
            ' branch executes.
            Me.Invoke(d, txt)

        Else
            config.xSerialBacodeText.Text = txt


            ' The automatic total runs only while config.isPOS영수증스캔 is False.
            If config.isPOS영수증스캔 = False Then
                fn자동계산()
            End If

        End If


    End Sub

    Public Shared Sub CloseScanner(ByVal MySerial As SerialPort, ByVal PortName As String)
        ' With an empty port name the port is left untouched.
        If PortName.Length > 0 Then
            Try

                MySerial.Close()
                MySerial = New SerialPort

            Catch Ex As Exception

                MsgBox(Ex.ToString)

                Exit Sub

            End Try
        End If
    End Sub
#Region "제목"

    Private Sub Lb제목_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb할인_제목.Click, lb반품_제목.Click, lb판매_제목.Click, UcPanelTitleH1.Click, lb총계_제목.Click

        If CheckLowVerSprad20043615() Then

        Else
            ' Only this label's text decides the state: if it shows the default caption, all four
            ' labels take the alternate layout; otherwise all four are reset to the default.
            If lb판매_제목.Text = "판매" Then


                lb판매_제목.Text = "반품"
                lb반품_제목.Text = "순매출"
                lb할인_제목.Text = "총매출"
                lb총계_제목.Text = "판매"
            Else


                lb판매_제목.Text = "판매"
                lb반품_제목.Text = "반품"
                lb할인_제목.Text = "순매출"
                lb총계_제목.Text = "총매출"
            End If

            fn기본세팅()

        End If
    End Sub

#End Region


    Private Sub LablePosName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원변경.Click
        If SUBNETOK() = False Then
            Exit Sub
        End If
        Dim SawonCodeText As Integer
        Dim LogGbn As String
        Dim tmp() As String = CType(S_EDIT(0, "", False, True), String())
        SawonCodeText = CInt(tmp(0))
        ' Built before SawonCode changes so the log records the previous name and ID.
        LogGbn = lblPosName.Text & " ID:" & SetInfo.SawonCode & ""
        ' A code of zero or less leaves the cashier and the log unchanged.
        If SawonCodeText > 0 Then
            SetInfo.SawonCode = SawonCodeText
            SetInfo.SawonTitleName = tmp(1)
            SetInfo.PosName = tmp(1)
            lblPosName.Text = tmp(1)
            Dim Conn As New OleDbConnection(config.ConnStr)
            MainUt.F작업로그기록(Conn, "사용자: " & LogGbn & "  ->  " & lblPosName.Text & " ID: " & SawonCodeText & " 조작.", "", False, "", 0, "N")
            Conn.Close()

        End If


    End Sub

    Private Sub Lable부가세를_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt부가세.MouseDown
        Dim dlg As New InBuga

        dlg.InWorkKind = 3
        With CurrentPanme.Total
            ' Passes the current FIELD_TotalJMAMT total as the dialog's base amount.
            dlg.RSUMEX = CDec(NumStr(CDec(.Item(clsPanme.FIELD_TotalJMAMT))))
        End With

        dlg.MinimizeBox = False
        dlg.ShowDialog()
        If dlg.DialogResult = DialogResult.OK Then

            ' The typed text is parsed by util.drVAL, and fn기본세팅 then redraws the totals.
            CurrentPanme.부가세수동입력(CDec(util.drVAL(dlg.tb부가세.Text, True)))
            fn기본세팅()

        End If
        dlg.Dispose()
    End Sub

End Class
