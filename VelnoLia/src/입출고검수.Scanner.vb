Imports dznet.dbHelper
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO.Ports
Partial Public Class 입출고검수
    Inherits ucMain


    ''' <summary>
    ''' Configures and opens a scanner port and attaches a read handler; an empty portName makes the
    ''' whole call do nothing. skipFirstChar chooses the handler that strips a leading character
    ''' from each reading.
    ''' </summary>
    Private Sub Scanner바코드(ByVal port As SerialPort, ByVal portName As String, ByVal skipFirstChar As Boolean)
        If portName.Length > 0 Then
            ' Because port is passed ByVal, the new SerialPort made here replaces only the local
            ' reference; the settings, Open and handler below all apply to that new instance.
            If port.IsOpen Then
                port.Close()
                port = New SerialPort()
            End If
            Try
                With port
                    .PortName = portName
                    ' The configured number n sets the baud rate by doubling from 2400: n=1 gives
                    ' 2400, n=2 gives 4800 and n=3 gives 9600. Zero or a negative value falls back
                    ' to 4800.
                    If util.cfg숫자("", "", "") > 0 Then
                        .BaudRate = CInt(2400 * 2 ^ (util.cfg숫자("", "", "") - 1))
                    Else
                        .BaudRate = 4800
                    End If
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                    .Handshake = Handshake.None
                    .DtrEnable = True
                    .RtsEnable = True
                End With
                port.Open()
            Catch ex As Exception
                MsgBox(ex.ToString(), MsgBoxStyle.OkOnly)
            End Try
            If skipFirstChar Then
                AddHandler port.DataReceived, AddressOf SerialPort_DataReceivedSkipFirst
            Else
                AddHandler port.DataReceived, AddressOf SerialPort_DataReceived
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles readings that carry one extra leading character; for example, a received "X8801234"
    ''' is passed on as "8801234".
    ''' </summary>
    Private Sub SerialPort_DataReceivedSkipFirst(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        Dim port As SerialPort = CType(sender, SerialPort)
        ' ReadTo blocks this background thread until the terminator arrives or the port's read
        ' timeout passes.
        Dim data As String = port.ReadTo("")
        SetReceivedText(data.Substring(1))
        ' Anything that arrived after the terminator is thrown away, so each event yields at most
        ' one reading.
        port.DiscardInBuffer()
    End Sub

    ''' <summary>
    ''' Works like the skip-first handler but passes the reading on unchanged.
    ''' </summary>
    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        Dim port As SerialPort = CType(sender, SerialPort)
        Dim data As String = port.ReadTo("")
        SetReceivedText(data)
        port.DiscardInBuffer()
    End Sub

    ''' <summary>
    ''' DataReceived runs on a worker thread, so the text is marshalled to the UI thread before it
    ''' touches tb바코드. Invoke waits for the UI thread to run the call, so the calling handler does
    ''' not discard the buffer until the text is set and 바코드인식 has returned.
    ''' </summary>
    Private Sub SetReceivedText(ByVal text As String)
        If tb바코드.InvokeRequired Then
            Dim callback As New SetTextCallback(AddressOf SetReceivedText)
            ' Runs this method again on the UI thread, where InvokeRequired is false and the Else
            ' branch runs.
            Me.Invoke(callback, New Object() {text})
        Else
            tb바코드.Text = text
            바코드인식()
        End If
    End Sub
End Class
