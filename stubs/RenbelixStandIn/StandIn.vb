' Stand-in for the RENBELIX device: the device is not rebuilt. This console program only lets LANREVIO's
' LAN code run here. It answers on one loopback address (127.0.0.x), ports as L_Ethernet.vb:7-13 gives
' them: UDP discovery on the base port 13669 ("GTIP"/"LACK" -> reply, "CKOT" -> check-out), TCP frames
' of 80 bytes ("PACK"+12 spaces, payload bytes 1..64; L_RC1_TCP_Client.vb:74-121) on base + 3*group + 1.
' Start: mono RenbelixStandIn.exe IP MODEL ID NAME [GROUP], e.g. 127.0.0.2 808 1 "Stage Left" (GROUP 0-based,
' default 0). Several run side by side on 127.0.0.2, 127.0.0.3 ...; state is kept in memory only.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module StandIn

    Private Dev As Device
    Private Udp_Own, Udp_Broadcast As UdpClient
    Private Tcp As TcpListener
    Private ReadOnly Stopped As New ManualResetEvent(False)

    Function Main(args As String()) As Integer
        Try
            Dim ip = IPAddress.Parse(args(0))
            If ip.GetAddressBytes()(0) <> 127 Then Throw New ArgumentException("loopback (127.x.x.x) only")
            Dev = New Device(ip, args(1), CByte(args(2)), args(3), If(args.Length > 4, CByte(args(4)), 0))
        Catch ex As Exception
            Console.Error.WriteLine("usage: RenbelixStandIn.exe IP MODEL ID NAME [GROUP]   (IP 127.0.0.x; GROUP 0-8 (shown as 1-9); MODEL 808, 408, 404, 606, 306, 303," &
                                    " 2.2STD, 2.2PRO, 2.4PRO, 4.4PRO, 22e, 1.1STD ... or its number; " & ex.Message & ")")
            Return 1
        End Try
        Dim port_Tcp = Device.Base_Port + 3 * Dev.Group + 1
        Udp_Own = New UdpClient(New IPEndPoint(New IPAddress(Dev.IP), Device.Base_Port))
        Try   ' loopback broadcast (program IP 127.x with mask 255.0.0.0), shared by all stand-ins
            Udp_Broadcast = New UdpClient()
            Udp_Broadcast.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            Udp_Broadcast.Client.Bind(New IPEndPoint(IPAddress.Parse("127.255.255.255"), Device.Base_Port))
            Start(Sub() Udp_Loop(Udp_Broadcast))
        Catch ex As Exception
            Log("no broadcast socket: " & ex.Message) : Udp_Broadcast = Nothing
        End Try
        Tcp = New TcpListener(New IPAddress(Dev.IP), port_Tcp)
        Tcp.Start()
        Start(Sub() Udp_Loop(Udp_Own))
        Start(AddressOf Tcp_Loop)
        AddHandler Console.CancelKeyPress, Sub(s, e)
                                               e.Cancel = True
                                               Stopped.Set()
                                           End Sub
        Log(String.Format("RENBELIX stand-in model {0} ({1} in / {2} ch), ID {3}, name '{4}', group {5}: UDP {6}, TCP {7}",
                          Dev.Model, Dev.NrIn, Dev.NrCh, Dev.ID, Encoding.UTF8.GetString(Dev.Name).TrimEnd(), Dev.Group + 1, Device.Base_Port, port_Tcp))
        Stopped.WaitOne()
        Tcp.Stop() : Udp_Own.Close() : If Udp_Broadcast IsNot Nothing Then Udp_Broadcast.Close()
        Log("stopped")
        Return 0
    End Function

    Private Sub Start(work As ThreadStart)
        Dim t As New Thread(work) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Log(text As String)
        Console.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " [" & String.Join(".", Dev.IP) & "] " & text)
        Console.Out.Flush()
    End Sub

    Private Function Hex(b As Byte(), from As Integer, count As Integer) As String
        Dim last = from + count - 1
        While last >= from AndAlso b(last) = 0 : last -= 1 : End While
        Return If(last < from, "-", BitConverter.ToString(b, from, last - from + 1).Replace("-", " "))
    End Function

    Private Sub Udp_Loop(u As UdpClient)
        Do
            Dim ep As New IPEndPoint(IPAddress.Any, 0), b As Byte()
            Try
                b = u.Receive(ep)
            Catch ex As Exception
                Exit Do                                       ' closed on stop
            End Try
            Dim tag = Encoding.ASCII.GetString(b, 0, Math.Min(4, b.Length)), reply As Byte() = Nothing
            SyncLock Dev
                Select Case tag
                    Case "GTIP", "LACK" : reply = Dev.Discovery()
                    Case "CKOT" : If b.Length < 5 OrElse b(4) = Dev.Group Then Dev.Check_Out()
                End Select
            End SyncLock
            Log("UDP " & tag & " " & Hex(b, 4, b.Length - 4) & " from " & ep.ToString & If(reply Is Nothing, "", " -> reply, bound to " & String.Join(".", Dev.BoundIP)))
            If reply IsNot Nothing Then Udp_Own.Send(reply, reply.Length, ep)
        Loop
    End Sub

    Private Sub Tcp_Loop()
        Do
            Dim c As TcpClient
            Try
                c = Tcp.AcceptTcpClient()
            Catch ex As Exception
                Exit Do
            End Try
            Start(Sub() Tcp_Client(c))
        Loop
    End Sub

    Private Function Read_N(s As NetworkStream, n As Integer) As Byte()
        Dim b(n - 1) As Byte, got As Integer
        While got < n
            Dim k = s.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Sub Tcp_Client(c As TcpClient)
        Dim peer = c.Client.RemoteEndPoint.ToString, s = c.GetStream()
        Interlocked.Increment(Dev.Connections)
        Log("TCP connected: " & peer)
        Try
            Do
                Dim h = Read_N(s, 16)
                If h Is Nothing Then Exit Do
                If h(4) = 1 Then                                 ' feature report: 256 bytes, no reply
                    Dim f = Read_N(s, 256)
                    If f Is Nothing Then Exit Do
                    Log("feature report " & Hex(f, 0, 256))
                    Continue Do
                End If
                Dim p = Read_N(s, 64)
                If p Is Nothing Then Exit Do
                Dim q(64) As Byte, r As Byte(), note As String
                Array.Copy(p, 0, q, 1, 64)
                SyncLock Dev
                    r = Dev.Handle(q) : note = Dev.Note
                End SyncLock
                Dim c_Nr = BitConverter.ToInt32(q, 1), c_Name = [Enum].GetName(GetType(Device.Cmd), c_Nr)
                Log(String.Format("{0} ({1:X8}) qb5: {2}{3} -> {4}", If(c_Name, "?"), c_Nr, Hex(q, 5, 60), If(note = "", "", " | " & note),
                                  If(r Is Nothing, "no reply", If(c_Name Like "GetLevels_*", "levels", "rb1: " & Hex(r, 1, 64)))))
                If r IsNot Nothing Then
                    Dim o(79) As Byte
                    Encoding.ASCII.GetBytes("PACK            ").CopyTo(o, 0)
                    Array.Copy(r, 1, o, 16, 64)
                    s.Write(o, 0, 80)                            ' one write: the program reads once
                End If
            Loop
        Catch ex As Exception
            Log("TCP error: " & ex.Message)
        End Try
        Interlocked.Decrement(Dev.Connections)
        c.Close()
        Log("TCP closed: " & peer)
    End Sub

End Module
