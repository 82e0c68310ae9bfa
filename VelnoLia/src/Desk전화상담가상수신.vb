Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Public Class Desk전화상담가상수신

    ''' <summary>
    ''' Binds UDP port 15000 when the form is constructed. UDPHelloListner receives on this client.
    ''' </summary>
    Dim udpListen As UdpClient = New UdpClient(15000)
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' StartListener loops on blocking Receive calls, so this Load handler does not return while it
    ''' listens.
    ''' </summary>
    Private Sub Desk전화상담가상수신_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ia As UDPListener = New UDPListener()

        ia.StartListener()
    End Sub
    ''' <summary>
    ''' Starts one asynchronous receive. The callback restarts it after each datagram, so only one
    ''' receive is ever pending.
    ''' </summary>
    Public Sub UDPHelloListner()
        udpListen.BeginReceive(AddressOf Hello_UDPReceiveCallBack, New Object()) 'to start recieve
    End Sub

    ' This is a CallBack Function for local device to recieve broadcast messages sent by other devices
    Private Sub Hello_UDPReceiveCallBack(ByVal chk As System.IAsyncResult)
        Dim ipAdd As IPAddress = System.Net.IPAddress.Parse("127.0.0.1")
        Dim RemoteEP As IPEndPoint = New IPEndPoint(ipAdd, 15000)

        ' Completes the pending receive. The bytes are decoded as ASCII and shown under the
        ' current time.
        Dim data As Byte() = udpListen.EndReceive(chk, RemoteEP)
        Dim str As String = Encoding.ASCII.GetString(data)
        lb수신.Text = TIME(False) & vbCrLf & str
        UDPHelloListner() ' to recursively call the Listen method
    End Sub

End Class
Public Class Program

    Public Shared Function Main(ByVal args() As String) As Integer
        Dim s As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)

        Dim BroadcastIP As IPAddress = System.Net.IPAddress.Parse("127.0.0.1")

        Dim sendbuf As Byte() = Encoding.ASCII.GetBytes(args(0))
        Dim ep As IPEndPoint = New IPEndPoint(BroadcastIP, 11000)
        s.SendTo(sendbuf, ep)
        Console.WriteLine("Message sent to the broadcast address")

    End Function
End Class
''' <summary>
''' Writes each datagram received on port 15000 to the console with its sender. tF is never set, so
''' only an exception ends the loop, and Finally then closes the client.
''' </summary>
Public Class UDPListener
    Public Shared Sub StartListener()
        Dim BroadcastIP As IPAddress = System.Net.IPAddress.Parse("127.0.0.1")
        Dim tF As Boolean = False

        Dim udpClient As UdpClient = New UdpClient(15000)
        Dim remoteEP As IPEndPoint = New IPEndPoint(BroadcastIP, 15000)

        Try
            While Not (tF)
                Console.WriteLine("Waiting for broadcast")
                Dim bytes As Byte() = udpClient.Receive(remoteEP)

                Console.WriteLine("Received broadcast from {0} :" + vbLf + " {1}", remoteEP.ToString(), Encoding.ASCII.GetString(bytes, 0, bytes.Length))

                Console.WriteLine()

            End While
        Catch e As Exception
            Console.WriteLine(e.ToString)
        Finally
            udpClient.Close()
        End Try
    End Sub
    Public Shared Function Main() As Integer
        StartListener()
        Return 0
    End Function
End Class
