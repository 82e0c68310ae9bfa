Imports System.IO.Ports

Partial Public Class fmDalteVelMain
    Inherits ucMain

    ''' <summary>
    ''' Tab-index count of the current screen layout: 기본화면배치 sets 14 for 1024x768 and 8 for the
    ''' compact layout.
    ''' </summary>
    Dim iTabIndexCount As Integer

    ''' <summary>
    ''' Configures and opens a scanner port, in the same way as 입출고검수.Scanner바코드, and attaches
    ''' onSerialReceived; an empty portName makes the whole call do nothing. The port is passed ByRef
    ''' so that the field (xScan1Port, xScan2Port) holds the port that CloseScanner later closes.
    ''' skipFirstChar chooses the handler that strips a leading character from each reading.
    ''' </summary>
    Private Sub OpenScanner(ByRef port As SerialPort, ByVal portName As String, ByVal skipFirstChar As Boolean)
        If portName.Length > 0 Then
            If port Is Nothing Then
                port = New SerialPort()
            ElseIf port.IsOpen Then
                port.Close()
                port = New SerialPort()
            End If
            Try
                With port
                    .PortName = portName
                    ' As in Scanner바코드: the configured number n sets the baud rate by doubling from
                    ' 2400 (n=1 gives 2400, n=3 gives 9600); zero or less falls back to 4800.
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
                AddHandler port.DataReceived, AddressOf onSerialReceivedSkipFirst
            Else
                AddHandler port.DataReceived, AddressOf onSerialReceived
            End If
        End If
    End Sub

    ''' <summary>
    ''' As onSerialReceived, for readings that carry one extra leading character: a received
    ''' "X8801234" is passed on as "8801234".
    ''' </summary>
    Private Sub onSerialReceivedSkipFirst(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        Dim sp As SerialPort = CType(sender, SerialPort)
        Dim indata As String = sp.ReadTo(vbCr)
        If indata.Length > 0 Then indata = indata.Substring(1)
        setText(indata)
        Dim rest() As String = sp.ReadExisting().Replace(vbLf, "").Split(CChar(vbCr))
        For k As Integer = 0 To rest.Length - 2
            If rest(k).Length > 0 Then setText(rest(k).Substring(1))
        Next
        sp.DiscardInBuffer()
    End Sub

    ''' <summary>
    ''' Hands a barcode read on the serial worker thread to the entry box: setText moves it to the UI
    ''' thread and runs the automatic total as for the scanner ports.
    ''' </summary>
    Private Sub txtBarcode(ByVal code As String)
        setText(code)
    End Sub

    ''' <summary>
    ''' Handler Init_SerialPort attaches when ReadStart is False: the port is open but readings are
    ''' not used, so whatever arrives is discarded.
    ''' </summary>
    Private Sub SerialPort_DataReceived_Close(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        CType(sender, SerialPort).DiscardInBuffer()
    End Sub

    ''' <summary>
    ''' True when the sale grid has a current row; every caller then reads SelectedRows(0) or
    ''' SelectedCells(0), so both must hold one.
    ''' </summary>
    Private Function CheckCurrentPointCell() As Boolean
        Return dgvJunpo.RowCount > 0 AndAlso dgvJunpo.SelectedRows.Count > 0 AndAlso dgvJunpo.SelectedCells.Count > 0
    End Function

    ''' <summary>
    ''' Empties the entry box after a key command, as 입력창초기화 does.
    ''' </summary>
    Private Sub ClearItemText()
        입력창초기화()
    End Sub

    ''' <summary>
    ''' Shows the chosen customer's row (xPanme.GuraeInfo) in the customer labels through ShowDgv and
    ''' copies them to the customer display; with no customer row the labels stay as they are.
    ''' </summary>
    Private Sub DisplayDataGridview(ByVal rr As DataRow)
        If rr IsNot Nothing Then ShowDgv(rr)
        고객화면정보표시()
    End Sub

    ''' <summary>
    ''' Refreshes the screen after xPanme changed the sale (item, quantity, price, discount,
    ''' payment): grid, totals and status labels, through DisplaySelectedItemInfo.
    ''' </summary>
    Private Sub ShowPanme()
        DisplaySelectedItemInfo()
    End Sub

End Class
