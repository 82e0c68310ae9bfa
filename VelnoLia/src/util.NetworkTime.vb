Option Strict Off
Option Explicit On 

Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports dznet
Imports System.Resources
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System
Imports System.Net.NetworkInformation
Imports System.Drawing.Printing
Imports System.Net


Partial Module util
#Region "NTP 서버 시간 정보 가져오기"
    Partial Class NetworkTime
        '-------------------------------------------
        ' NTP 서버 시간 가져오기
        '-------------------------------------------

        ''' <summary>
        ''' Asks an NTP server for the current time over UDP and decodes the reply. The loop allows
        ''' five attempts per entry in srvs and asks GetNtpServerAddress for the endpoint on each
        ''' attempt. Any exception inside an attempt is swallowed and the next attempt begins. If
        ''' srvs is empty, no attempt runs and NoServerFoundException is thrown at once.
        ''' </summary>
        Public Function GetDateTime(ByVal utc As Boolean) As Date
            Dim i As Integer
            For i = 0 To 5 * srvs.Length - 1
                Try
                    Dim fooIP = GetNtpServerAddress()
                    Dim ipep = New System.Net.IPEndPoint(fooIP, 123)
                    Using s As New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Dgram, System.Net.Sockets.ProtocolType.Udp)

                    ' Without a timeout, Receive could block forever on a silent server. With 3000
                    ' ms, a dead server throws, and the loop moves on to the next attempt.
                    s.ReceiveTimeout = 3000
                    s.Connect(ipep)

                    ' The request is a 48-byte packet with only the first byte set. The same
                    ' buffer is then reused to hold the 48-byte reply.
                    Dim buff = New Byte(47) {}
                    buff(0) = 35
                    Dim j = 1
                    Do While j <= 47
                        buff(j) = 0
                        j = j + 1
                    Loop

                    s.Send(buff)
                    s.Receive(buff)

                    ' Bytes 40 to 43 hold whole seconds since 1900, and bytes 44 to 47 hold the
                    ' fraction of a second. Both are big-endian on the wire, so they are copied in
                    ' reverse for BitConverter, which reads in little-endian machine order on
                    ' Windows.
                    Dim fracPart = New Byte(3) {}
                    fracPart(0) = buff(43)
                    fracPart(1) = buff(42)
                    fracPart(2) = buff(41)
                    fracPart(3) = buff(40)

                    Dim microsecsPart = New Byte(3) {}
                    microsecsPart(0) = buff(47)
                    microsecsPart(1) = buff(46)
                    microsecsPart(2) = buff(45)
                    microsecsPart(3) = buff(44)

                    ' Seconds times 1000 gives whole milliseconds. The fraction counts units of
                    ' 1/2^32 s, so times 1000 / 2^32 turns it into milliseconds. For example, a
                    ' fraction of &H80000000 becomes 2147483648 * 1000 / 4294967296 = 500 ms. The
                    ' Double result is converted to Long.
                    Dim milliseconds As Long = CULng(BitConverter.ToUInt32(fracPart, 0)) * 1000 + CULng(BitConverter.ToUInt32(microsecsPart, 0)) * 1000 / &H100000000L

                    s.Close()

                    ' The NTP epoch is 1900-01-01. The resulting Date has Unspecified kind, and
                    ' ToLocalTime treats that as UTC when the caller asks for local time.
                    Dim d As Date = New Date(1900, 1, 1)
                    d += TimeSpan.FromTicks(milliseconds * TimeSpan.TicksPerMillisecond)

                    Return If(utc, d, d.ToLocalTime())
                    End Using
                Catch ex As System.Exception
                    ' This was not NTP server or this network reported problems (try another)
                End Try
            Next
            ' Reached only after every attempt has thrown.
            Throw New NoServerFoundException("NTP 서버에 연결할 수 없습니다.")
        End Function

    End Class

    ''' <summary>
    ''' Exception raised by GetDateTime when no server answered. It offers the usual four
    ''' constructors, including the protected one used for serialization.
    ''' </summary>
    Public Class NoServerFoundException
        Inherits Exception
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
#End Region

End Module

Module util_Farpoint
    Public TopBorder As ComplexBorderSide
    Public BottomBorder As ComplexBorderSide

    Public YellowSkin As SheetSkin
    Public BlackSkin As SheetSkin

    Public ImgCell As ImageCellType
    Public TxtCell As TextCellType
    Public TxtCellNoWordwrap As TextCellType

    Public TxtCellWordwrap As TextCellType
    Public TxtCellWordwrapNoMulti As TextCellType

    Public TipApp As TipAppearance

    ''' <summary>
    ''' Module constructor that runs once, before the first use of any member. When TrWebBuildTag is
    ''' True, it exits early and every preset below stays Nothing.
    ''' </summary>
    Sub New()
        If TrWebBuildTag = True Then
            Exit Sub
        End If

        TopBorder = New ComplexBorderSide(Color.Black, 2)
        ' Unlike TopBorder, this side uses a width of 3 with a compound array, so the line is
        ' drawn as a band inside the width rather than a full solid stroke.
        BottomBorder = New ComplexBorderSide(Color.Black, 3, Drawing2D.DashStyle.Solid, Nothing, New Single() {0, 0, 0.5, 1})
        ' Shared skin objects that grids can apply. They are created once here, so one change
        ' affects every sheet that uses them.
        YellowSkin = New SheetSkin( _
        "YellowSkin", Color.Khaki, Color.LightGoldenrodYellow, _
                  Color.Black, Color.Silver, GridLines.Both, Color.Goldenrod, _
                  Color.Black, Color.LightSteelBlue, Color.GhostWhite, Color.LightGoldenrodYellow, _
                  Color.White, True, True, False, True, True)

        BlackSkin = New SheetSkin( _
         "BlackSkin", SystemColors.Control, Color.Empty, _
                   Color.Empty, Color.LightGray, GridLines.Both, Color.Empty, _
                   Color.Empty, Color.Empty, Color.Empty, Color.WhiteSmoke, _
                   Color.Empty, False, False, False, True, True)

        ImgCell = New ImageCellType
        TxtCell = New TextCellType
        ' All four text cell types are created with default settings. Nothing here sets word wrap
        ' or multiline on any of them.
        TxtCellNoWordwrap = New TextCellType
        TxtCellWordwrap = New TextCellType
        TxtCellWordwrapNoMulti = New TextCellType

        TipApp = New TipAppearance

    End Sub

End Module


'-------------------------------------------
''' <summary>
''' 사운드 관련 클래스
''' </summary>
''' <remarks></remarks>
'-------------------------------------------
Public Class UtilTip
    ''' <summary>
    ''' Returns the number of wave output devices. PlayWav treats zero as meaning no sound hardware.
    ''' </summary>
    Declare Function waveOutGetNumDevs Lib "winmm.dll" () As Integer
    ' Declare the PlaySound API function: lpszName is the name of the .wav file
    Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As IntPtr, ByVal dwFlags As Integer) As Integer

    ' Constants
    Public Const SND_APPLICATION = &H80
    Public Const SND_ASYNC = &H1
    Public Const SND_FILENAME = &H20000
    Public Const SND_NODEFAULT = &H2
    '-------------------------------------------
    ' play WAV file sound
    ' - folder : C:\WINNDOWS\Media\changes.wav
    ' dependant : waveOutGetNumDevs, PlaySound (Public)
    '-------------------------------------------
    Public Sub PlayWav()
        Dim i As Integer
        ' Flags exclude SND_ASYNC, so PlaySound blocks until the file finishes. Because of
        ' SND_NODEFAULT, a missing file plays nothing instead of the system sound.
        If waveOutGetNumDevs() > 0 Then ' if there's a sound card in the computer
            ' SND_NODEFAULT flag prevents the default sound if it cannot locate the
            ' file you specify.
            PlaySound("C:\WINDOWS\Media\changes.wav", IntPtr.Zero, SND_FILENAME Or SND_NODEFAULT)
        Else ' if no sound is available...
            ' Fallback without a sound device: four beeps, for i = 0 to 3.
            For i = 0 To 3 ' Beep four times
                Beep()
            Next
        End If
    End Sub


    '-------------------------------------------
    ' load picture from resource
    ' dependant : Bitmap (Public)
    '-------------------------------------------
    Private Sub UtilTip_ResizeImage()

        ' The manifest resource name must match the embedded file's full name exactly. The bitmap
        ' is only loaded and is not returned.
        Dim bmp As New System.Drawing.Bitmap(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("BmpDemo.CP_Logo.bmp"))

    End Sub


    '-------------------------------------------
    ' Fortext KEYDOWN : SendKey.Send("{TAB}")
    ' dependant : SendKeys (Public)
    '-------------------------------------------
    Private Sub Fortext_KeyDown(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Enter is turned into Tab so that focus moves to the next control. Setting Handled stops
        ' the Enter character from reaching the text box.
        If e.KeyChar = ControlChars.Cr Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            KeyAscii = 0
            e.Handled = True
        End If
    End Sub

    '-------------------------------------------
    ' ImageWebDownload
    ' dependancy: PictureBox (Public), IO (Public)
    '-------------------------------------------
    Public Sub ImageWebDownload()

        ' To download files from web sites you can use the WebClient object
        Using Client As New System.Net.WebClient
        ' You can read a Web file by using the WebClient's OpenRead method
        Dim pic As New PictureBox
        ' OpenRead blocks until the response begins and raises WebException on network or HTTP
        ' failure.
        Using r As IO.Stream = Client.OpenRead("http://news.bbc.co.uk/nol/shared/img/bbc_news_120x60.gif")
        pic.Image = Bitmap.FromStream(r)
        End Using
        End Using
    End Sub


    '-------------------------------------------
    ' WindowBaseProcessTest
    ' dependant : Diagnostics.Process (Public)
    '-------------------------------------------
    Public Sub WindowBaseProcessTest()

        ' The same early exit on TrWebBuildTag as in the grid presets. When it is set, nothing is
        ' launched.
        If TrWebBuildTag = True Then
            Exit Sub
        End If
        'Process Start

        Process.Start("http://www.Microsoft.com")
        ' A single-string Process.Start uses the shell in .NET Framework. Folders, documents and
        ' URLs therefore open in their associated program, and executable names are found on the
        ' search path.
        Process.Start("C:\Temp")
        Process.Start("c:\test.txt")
        Process.Start("c:\test.txt")
        Process.Start("calc.exe")
        Process.Start("notepad.exe")
        Process.Start("explorer.exe")
        Process.Start("mspaint.exe")
        Process.Start("write.exe")
        Process.Start("charmap.exe")
        Process.Start("IExplore.exe")
        Process.Start("cmd.exe")
        Process.Start("control.exe")
        Process.Start("taskmgr.exe")
        Process.Start("C:\WINDOWS")
        Process.Start("C:\WINDOWS\Media\changes.wav")

        ' The two-argument form passes the second string as the command line. With explorer,
        ' "/select," opens the folder and highlights the named file.
        Process.Start("IExplore.exe", "http://www.Microsoft.com")
        ' To open new explorer window displaying c:\Temp folder
        Process.Start("explorer.exe", "C:\Temp")
        ' To start notepad document 
        Process.Start("notepad.exe", "c:\test.txt")
        ' Displaying a file using explorer, selecting the file
        Process.Start("explorer.exe", "/select,c:\test.txt")
    End Sub


    '-------------------------------------------
    ' 소켓 파일 전송
    ' dependant : System.Text (Public)
    '-------------------------------------------
    Public Sub SocketFileDownload()
        ' Exits early on TrWebBuildTag, as the other network samples do.
        If TrWebBuildTag = True Then
            Exit Sub
        End If

        Dim server As String = "www.fpoint.com"
        Dim filepath As String = "/file/readmefp.txt"

        ' Hand-built HTTP/1.0 request. The Host header names the site, and the empty line after it
        ' ends the headers. Under HTTP/1.0 the server closes the connection after the response,
        ' which is what ends the receive loop.
        Dim request As String = "GET " & filepath & " HTTP/1.0" & ControlChars.CrLf & "Host: " & server & ControlChars.CrLf & ControlChars.CrLf

        Dim ascii As Text.Encoding = Text.Encoding.ASCII
        Dim reqpacket As Byte() = ascii.GetBytes(request)

        ' Uses the first resolved address only.
        Dim ip As Net.IPAddress = Net.Dns.Resolve(server).AddressList(0)
        Dim iep As New Net.IPEndPoint(ip, 80)

        Using s As New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
        s.Connect(iep)
        If s.Connected = False Then
            Console.WriteLine("Connection Error")
            Exit Sub
        End If

        s.Send(reqpacket, reqpacket.Length, Net.Sockets.SocketFlags.None)
        Dim strresult As String = ""
        Dim buff As Byte() = New Byte(255) {}
        Dim bytes As Integer
        ' Reads 256 bytes at a time and appends each chunk as ASCII until Receive returns 0,
        ' meaning the server closed the connection. The printed result includes the HTTP status
        ' line and headers.
        Do
            bytes = s.Receive(buff, buff.Length, Net.Sockets.SocketFlags.None)
            If bytes = 0 Then
                Exit Do
            End If
            strresult = strresult & ascii.GetString(buff, 0, bytes)

        Loop

        ' Shutdown before Close ends both directions of the connection before the socket is
        ' released.
        s.Shutdown(Net.Sockets.SocketShutdown.Both)
        Console.WriteLine(strresult)
        End Using

    End Sub

#Region "기본 프린터 변경"
    ''' <summary>
    ''' Asks the user for a printer name, makes it the Windows default through the late-bound
    ''' WScript.Network object, and then checks it with PrintDocument.PrinterSettings.IsValid. If
    ''' the name is not valid, or any step throws, the previous default is restored and False is
    ''' returned. The caller's argument only fills in the InputBox; the user's entry replaces it.
    ''' </summary>
    Public Function SetDefaultSystemprinter(ByVal strprinterName As String) As Boolean

        Dim strOriginalDefaultPrinterName As String
        Dim oDocument As New PrintDocument
        Dim oNetwork As Object
        Try
            strprinterName = InputBox("출력할 프린터 이름을 입력하세요." _
                                              , "기본 프린터 변경" _
                                              , strprinterName)
            ' A new PrintDocument starts on the current default printer. Its name is saved here,
            ' before anything changes, so it can be put back later.
            strOriginalDefaultPrinterName = oDocument.PrinterSettings.PrinterName
            oNetwork = CreateObject("WScript.Network")
            ' Late binding through Option Strict Off. This call changes the system default before
            ' the name has been validated.
            oNetwork.SetDefaultPrinter(strprinterName)
            oDocument.PrinterSettings.PrinterName = strprinterName

            ' Only Change if Printer is valid on this Machine.
            If oDocument.PrinterSettings.IsValid Then
                ' The new default is kept only on this path.
                Return True
                ' 이렇게 하면 기본 프린터 변경 된다.
            Else
                ' The printer name is rejected, so the original default is restored after the
                ' message.
                MessageBox.Show("프린터 [" & strprinterName & "] 가 올바르지 않습니다.")
                ' Use Original Default printer.
                oNetwork.SetDefaultPrinter(strOriginalDefaultPrinterName)
                Return False
            End If
        Catch ex As System.Exception
            ' Use Original Default printer.
            If oNetwork IsNot Nothing Then oNetwork.SetDefaultPrinter(strOriginalDefaultPrinterName)
            ' Also covers a failed InputBox or COM call. The restore is attempted with whatever
            ' name was saved.
            Return False
        Finally
            oNetwork = Nothing
            oDocument = Nothing
        End Try
    End Function
#End Region

End Class
