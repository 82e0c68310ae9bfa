Imports VelnoLia.util
Imports VelnoLia.POSutil
Imports System.Text

''' <summary>
''' Every output method appends bytes to printWriter, so OpenPrt must succeed first; content builds
''' up in a file under the application's startup folder until PrtClose copies that file to
''' SetInfo.PrtPort and deletes it.
''' </summary>
Public Class clsMiniPrinter

    Private printerName As String
    Private isNotUsb As Boolean
    ''' <summary>
    ''' The barcode settings start at 60/2/2/1, which differ from the fallbacks the setters use for
    ''' out-of-range input.
    ''' </summary>
    Private barCodeHeightValue As Integer = 60
    Private barCodeWidthValue As Integer = 2
    Private barCodeHriValue As Integer = 2
    Private barCodeHriCharValue As Object = 1
    Private printStream As IO.FileStream
    Private printWriter As IO.StreamWriter
    ''' <summary>
    ''' The spool file name is joined onto Application.StartupPath by OpenPrt, ReadFile, PrtClose
    ''' and FileDispose, so all four act on the same file.
    ''' </summary>
    Private printFileName As Object = "HIC1222.txt"
    ''' <summary>
    ''' Line width in code page 949 bytes, not characters, because every width check here goes
    ''' through StrLengthB.
    ''' </summary>
    Private lineWidth As Integer = 40

    Private printTable As DataTable


    Public Enum FontSize As Byte
        NormalSize
        DoubleWidthSize
        DoubleHeightSize
        DoubleWIdthHeightSize
    End Enum

    Public Enum ePrintAlign As Byte
        Left = 0
        Right = 1
        align_right = 1
        Center = 2
    End Enum

    ''' <summary>
    ''' isNotUsb is true for any port setting other than the exact, case-sensitive text "USB".
    ''' </summary>
    Public Sub New()
        If SetInfo.PrtPort <> "USB" Then
            isNotUsb = True
        Else
            isNotUsb = False
        End If
    End Sub


    Public Property BarCodeHeight() As Integer
        Get
            Return barCodeHeightValue
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range input falls back to 100 rather than being clamped to a bound, so both 0
            ' and 200 give 100.
            barCodeHeightValue = IIf(Value < 1 Or Value > 127, 100, Value)
        End Set
    End Property

    Public Property barcodewidth() As Integer
        Get
            Return barCodeWidthValue
        End Get
        Set(ByVal Value As Integer)
            ' Values outside 2 to 6 become 3, so 1 gives 3, not 2.
            barCodeWidthValue = IIf(Value < 2 Or Value > 6, 3, Value)
        End Set
    End Property

    Public Property BarCodeHRI() As Integer
        Get
            Return barCodeHriValue
        End Get
        Set(ByVal Value As Integer)
            barCodeHriValue = IIf(Value < 0 Or Value > 3, 0, Value)
        End Set
    End Property

    Public Property BarCodeHRIChar() As Integer
        Get
            Return barCodeHriCharValue
        End Get
        Set(ByVal Value As Integer)
            ' The value is stored in an Object field, and anything other than 0 or 1 becomes 0.
            barCodeHriCharValue = IIf(Value < 0 Or Value > 1, 0, Value)
        End Set
    End Property

    ''' <summary>
    ''' Builds the sequence from the current field values at each read, so setter changes apply to
    ''' the next WriteBarCode(data) call.
    ''' </summary>
    Public ReadOnly Property BarCodeHeader()
        Get
            Dim result As String
            result = ""
            result += Chr(&H1D) & "k"
            result &= Chr(&H65) & Chr(barCodeHeightValue)
            result &= Chr(&H66) & Chr(barCodeWidthValue)

            result &= Chr(&H67) & Chr(barCodeHriValue)
            result &= Chr(&H69) & Chr(barCodeHriCharValue)

            result += Chr(0)

            Return result
        End Get
    End Property

    Public ReadOnly Property BarCodeTail()
        Get
            Dim result As String
            result = Chr(0)
            result &= Chr(13)
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Wraps data between BarCodeHeader and BarCodeTail, so the printed data ends with a zero byte
    ''' and a carriage return.
    ''' </summary>
    Public Sub WriteBarCode(ByVal data As String)
        printWriter.Write(BarCodeHeader)
        printWriter.Write(data)
        printWriter.Write(BarCodeTail)
    End Sub

    ''' <summary>
    ''' Writes the settings inline, then the length byte before the data. Chr requires length,
    ''' height and width values in the range 0 to 255.
    ''' </summary>
    Public Sub WriteBarCode(ByVal length As Integer, ByVal data As String)
        printWriter.Write(Chr(&H1D) & "k" & Chr(&H65) & Chr(barCodeHeightValue))
        printWriter.Write(Chr(&H66) & Chr(barCodeWidthValue))
        printWriter.Write(Chr(&H67) & Chr(barCodeHriValue))
        printWriter.Write(Chr(&H69) & Chr(barCodeHriCharValue))
        printWriter.Write(Chr(&H6B) & Chr(length))
        printWriter.Write(Chr(&H41) & data & Chr(0))
        printWriter.Write(Chr(13))

    End Sub

    ''' <summary>
    ''' Centering is measured in code page 949 bytes, so a Hangul character counts as two columns.
    ''' </summary>
    Public Sub PrintLine_Center(ByVal mStr As String, ByVal mSize As FontSize)
        Dim Msglen As Integer
        Msglen = StrLengthB(mStr)

        Dim Maxlen As Integer
        Dim loc As Integer

        ' Double-width modes halve the usable columns, so Maxlen is 20 when lineWidth is 40.
        ' Double height keeps all 40.
        If mSize = FontSize.DoubleWidthSize Then
            Maxlen = lineWidth / 2
            DoubleWidthSize()
        ElseIf mSize = FontSize.DoubleWIdthHeightSize Then
            Maxlen = lineWidth / 2
            DoubleHeightWidthSize()
        ElseIf mSize = FontSize.DoubleHeightSize Then
            Maxlen = lineWidth
            DoubleHeightSize()
        Else
            Maxlen = lineWidth
        End If

        ' An over-long string leaves loc at 0 and is written whole, without truncation.
        If Msglen >= Maxlen Then
            Msglen = Maxlen
        Else
            ' Integer assignment rounds the Double result to even. For a normal-size 11-byte
            ' string, (40-11)/2 is 14.5, which gives 14 spaces. For a 7-byte string in double
            ' width, (20-7)/2 is 6.5, which gives 6.
            loc = (Maxlen - Msglen) / 2
        End If

        printWriter.WriteLine(SPACE(loc) & mStr)

        ' The size sequence written above is reset here, so only this one line prints enlarged.
        NormalSize() ''print 하고 normal로 복귀한다.

    End Sub


    ''' <summary>
    ''' Closing the writer flushes the spool file before it is copied. Any exception stops the
    ''' remaining steps, so the file is then neither copied nor deleted, and the caller gets no
    ''' signal.
    ''' </summary>
    Public Sub PrtClose()
        Try
            printWriter.Close()
            If SetInfo.PrtPort.Contains("LPT") Then
                Dim s As String = ""
                Try
                    Dim sp As IO.Ports.SerialPort =
                     My.Computer.Ports.OpenSerialPort(SetInfo.PrtPort)
                    sp.Encoding = System.Text.Encoding.GetEncoding(949)
                    sp.Close()
                Catch spEx As Exception
                End Try
            End If
            Select Case SetInfo.PrtPort.ToUpper
                Case "COM1", "COM2"
                    ' COM1 and COM2 copy to a relative file named com1.txt or com2.txt, resolved
                    ' against the current directory. Every other port setting is used directly as
                    ' the copy destination.
                    System.IO.File.Copy(Application.StartupPath & "\" & printFileName, SetInfo.PrtPort.ToLower & ".txt")
                Case Else
                    System.IO.File.Copy(Application.StartupPath & "\" & printFileName, SetInfo.PrtPort)
            End Select
            ' The spool file is deleted only after a successful copy.
            FileDispose()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub FileClose()
        printWriter.Close()
    End Sub

    ''' <summary>
    ''' OpenOrCreate makes a missing spool file come back as an empty string instead of throwing.
    ''' The file is read with Encoding.Default, while OpenPrt writes it with code page 949.
    ''' </summary>
    Public Function ReadFile() As String
        Dim result As String = ""
        Dim fileReadStream As New IO.FileStream(Application.StartupPath & "\" & printFileName, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
        Dim readEncoding As Encoding = Encoding.Default
        Dim fileReader As New IO.StreamReader(fileReadStream, readEncoding)
        fileReader.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        While fileReader.Peek > -1
            ' Each line has every occurrence of s2 removed and is re-terminated with CRLF, so the
            ' result always ends with CRLF when it is not empty.
            result += fileReader.ReadLine.Replace(s2, "") + vbCrLf
        End While
        fileReader.Close()
        Return result
    End Function

    Public Sub FileDispose()
        If IO.File.Exists(Application.StartupPath & "\" & printFileName) Then
            IO.File.Delete(Application.StartupPath & "\" & printFileName)
        End If
    End Sub

    Public Sub PrintHLine()
        Dim loc As Integer
        ' The loop writes lineWidth-1 dashes and the WriteLine adds one more, giving exactly
        ' lineWidth (40) dashes per rule.
        For loc = 0 To lineWidth - 2
            printWriter.Write("-")
        Next
        printWriter.WriteLine("-")
    End Sub

    ' ex) .PrintLine()  - ends the line (blank row), as clsMiniPrtWin.PrintLine does.
    Public Sub PrintLine()
        printWriter.WriteLine()
    End Sub

    Public Sub PrintLine(ByVal mStr As Object)
        printWriter.WriteLine(mStr)
    End Sub



    ''' <summary>
    ''' Pads or cuts mStr to Maxwidth bytes before writing it followed by a newline. Any Align value
    ''' other than Right is treated as Left.
    ''' </summary>
    Public Sub PrintLine(ByVal mStr As String, ByVal Maxwidth As Integer, ByVal Align As ePrintAlign)

        Select Case Align
            Case ePrintAlign.Right
                PrintLine(PrintAlign_Right(mStr, Maxwidth))
            Case ePrintAlign.Left
                PrintLine(PrintAlign_Left(mStr, Maxwidth))
            Case Else
                PrintLine(PrintAlign_Left(mStr, Maxwidth))
        End Select

    End Sub

    Public Sub Print(ByVal mStr As Object)
        printWriter.Write(mStr)
    End Sub

    ''' <summary>
    ''' Same as the PrintLine overload above but without a trailing newline, so several aligned
    ''' columns can share one line.
    ''' </summary>
    Public Sub Print(ByVal mStr As String, ByVal Maxwidth As Integer, ByVal Align As ePrintAlign)
        Select Case Align
            Case ePrintAlign.Right
                Print(PrintAlign_Right(mStr, Maxwidth))
            Case ePrintAlign.Left
                Print(PrintAlign_Left(mStr, Maxwidth))
            Case Else
                Print(PrintAlign_Left(mStr, Maxwidth))
        End Select
    End Sub

    ' ex) .Print("총판매금액", 12)  - left-aligned in a field of Maxwidth bytes, no newline
    ' (same as clsMiniPrtWin.Print(String, Integer)).
    Public Sub Print(ByVal mStr As String, ByVal Maxwidth As Integer)
        Print(PrintAlign_Left(mStr, Maxwidth))
    End Sub

    Private Function PrintAlign_Left(ByVal text As String, ByVal width As Integer) As String
        Dim result As String

        Dim msgsize As Integer
        msgsize = StrLengthB(text)
        ' A text that is too wide is cut to width bytes by StrMidB. A shorter one is padded on the
        ' right, so "ABC" at width 10 becomes "ABC" followed by seven spaces.
        If msgsize > width Then
            result = StrMidB(text, 0, width)
        Else
            result = text + SPACE(width - msgsize)
        End If
        Return result


    End Function

    Private Function PrintAlign_Right(ByVal text As String, ByVal width As Integer) As String

        Dim msgsize As Integer
        Dim result As String
        msgsize = StrLengthB(text)
        ' Too-wide numbers are not truncated but replaced by spaces ending in a single dot, so
        ' "123456" at width 5 becomes four spaces and ".".
        If msgsize > width Then
            result = SPACE(width - 1) + "."
        Else
            result = SPACE(width - msgsize) + text
        End If

        Return result
    End Function

    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Dim utf8 As Byte()
        Try
            ' A length of 0 means the rest of the string, from Start to the last byte.
            length = IIf(length = 0, StrLengthB(str) - Start, length)
            utf8 = Encoding.GetEncoding(949).GetBytes(str)
            If utf8.Length < length Then length = StrLengthB(str)
            Dim rest As String = ""
            rest = Encoding.GetEncoding(949).GetString(utf8, Start, length)
            ' When the cut splits a double-byte character, the decoded text is no longer a
            ' substring of str, so its last character is swapped for a space. For example, three
            ' bytes of "가나다" yield "가" followed by a space.
            If Not str.Contains(rest) Then
                rest = rest.Substring(0, rest.Length - 1) + SPACE(1)
            End If
            Return rest
        Catch ex As Exception
            ' On failure, such as Start beyond the byte count, a message box is shown and an empty
            ' string is returned, which PrintAlign_Left then prints as nothing.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try

    End Function

    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            ' Code page 949 gives a Hangul character two bytes and an ASCII character one byte. A
            ' Nothing string throws, and the catch turns that into 0.
            Return System.Text.Encoding.GetEncoding(949).GetByteCount(str)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Sub InitPrt()
        printWriter.Write(Chr(&H1B) & "@")
        printWriter.Write(Chr(&H10) & Chr(4) & Chr(1))
    End Sub


    Public Sub DoubleStrike(ByVal Yes As Boolean)
        printWriter.Write(Chr(&H1B) & "G" & Chr(IIf(Yes, 1, 0)))
    End Sub

    Public Sub Emphasize(ByVal Yes As Boolean)
        printWriter.Write(Chr(&H1B) & "E" & Chr(IIf(Yes, 1, 0)))
    End Sub

    Public ReadOnly Property NormalSizeStr As String
        Get
            Return Chr(&H1D) & Chr(&H21) & Chr(0)
        End Get
    End Property

    Public Sub NormalSize()
        printWriter.Write(NormalSizeStr)
    End Sub

    Public ReadOnly Property DoubleWidthStr As String
        Get
            Return Chr(&H1D) & Chr(&H21) & Chr(16)
        End Get
    End Property

    Public Sub DoubleWidthSize()
        printWriter.Write(DoubleWidthStr)
    End Sub

    Public ReadOnly Property DoubleHeightStr As String
        Get
            Return Chr(&H1D) & Chr(&H21) & Chr(1)
        End Get
    End Property

    Public Sub DoubleHeightSize()
        printWriter.Write(DoubleHeightStr)
    End Sub

    Public ReadOnly Property DoubleHeightWidthStr As String
        Get
            ' The last byte, 0x11, is the bitwise OR of the double-width value 16 and the
            ' double-height value 1.
            Return Chr(&H1D) & Chr(&H21) & Chr(&H11)
        End Get
    End Property

    Public Sub DoubleHeightWidthSize()
        printWriter.Write(DoubleHeightWidthStr)
    End Sub

    Public Sub UnderLine(ByVal Yes As Boolean)
        ' Unlike DoubleStrike, the flag is appended as the text digit "1" or "0", not as a byte
        ' produced by Chr.
        printWriter.Write(Chr(&H1B) & "-" & IIf(Yes, 1, 0))
    End Sub

    Public Sub OpenDrawer()
        ' The drawer command is skipped only when is카드결재처리중 is set and the config value 하나카드결재처리중
        ' is 1. In that case the flag also stays set.
        If is카드결재처리중 = True Then
            If cfg숫자("하나카드결재처리중") = 1 Then
                Exit Sub
            End If
        End If
        printWriter.Write(Chr(&H1B) & Chr(&H70) & Chr(0) & Chr(&H19) & Chr(&HC8))
        ' After the drawer command is written, the flag is cleared, so the next OpenDrawer call is
        ' not blocked.
        is카드결재처리중 = False
    End Sub



    ''실제 잘라지는 칼처럼 잘린다.
    Public Sub CutPaper()
        printWriter.Write(Chr(&H1D) & Chr(&H56) & Chr(0))
    End Sub

    Public ReadOnly Property partialCutStr()
        Get
            Return Chr(&H1D) & "V1"
        End Get
    End Property

    Public Sub CutPaperPartial()
        printWriter.Write(partialCutStr)
    End Sub

    Public Sub SetReverse(ByVal Yes As Boolean)
        If Yes Then
            printWriter.Write(Chr(&H1D) & "B1")
        Else
            printWriter.Write(Chr(&H1D) & "B0")
        End If
    End Sub

    Public Sub SetHeaderToHome()
        printWriter.Write(Chr(&H1B) & Chr(&H62) & Chr(0) & Chr(2) & Chr(0))
    End Sub

    Public Sub LineFeeds(ByVal lines As Integer)
        ' Chr requires lines to be in the range 0 to 255.
        printWriter.Write(Chr(&H1B) & "d" & Chr(lines))
    End Sub

    Public Function OpenPrt() As Boolean
        Try
            ' FileMode.Create truncates any leftover spool file, and FileShare.None blocks other
            ' opens until the writer is closed.
            printStream = New IO.FileStream(Application.StartupPath & "\" & printFileName, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
            Dim encodings As Encoding = Encoding.Default
            ' Code page 949 replaces the default assigned just above, so the file bytes match the
            ' counts taken by StrLengthB.
            encodings = System.Text.Encoding.GetEncoding(949)
            printWriter = New IO.StreamWriter(printStream, encodings)
            Return True
        Catch ex As Exception
            ' A False result means printWriter was not assigned by this call. Write methods called
            ' afterwards use whatever writer was there before, or none.
            Return False
        End Try

    End Function


End Class
