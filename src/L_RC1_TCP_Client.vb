''' <summary>
''' Manages one TCP connection per RENBELIX device number, kept in RENBELIX_Status(n).Ethernet.
''' RC1_TCP_Client_Connect opens the link and stores the client together with a BinaryWriter and a
''' BinaryReader that share one NetworkStream. The send functions wrap each payload in a frame that
''' starts with the 16-byte ASCII header "PACK" padded with spaces, and write it through that
''' writer. Any send or receive failure ends in RC1_TCP_Client_Disconnect, which closes the client,
''' clears the stored reference and the connected flag, and reports LAN as unavailable. Connect must
''' therefore succeed before either send function is used.
''' </summary>
Module L_RC1_TCP_Client

    Function RC1_TCP_Client_IsNothing(ByRef L_TCPClient As Net.Sockets.TcpClient) As Boolean
        If Not IsNothing(L_TCPClient) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' On the not-connected path the function shows a message and returns the VB default of False,
    ''' because no explicit Return is reached.
    ''' </summary>
    Function RC1_TCP_Client_IsConnected(ByRef L_MyTCPClient As Net.Sockets.TcpClient) As Boolean

        If L_MyTCPClient.Connected Then
            Return True
        Else
            MsgBox("TCP Client not connected")
        End If

    End Function

    ''' <summary>
    ''' Builds a frame of 16 + Length bytes and writes it through the stored BinaryWriter. For
    ''' example, Length 64 gives an 80-byte frame. Buffer(0) is skipped: payload bytes
    ''' Buffer(1..Length) land at frame positions 16..15+Length, so Buffer must hold at least Length
    ''' + 1 bytes. An exception disconnects the device. If the stream is simply not writable, the
    ''' function returns False without disconnecting.
    ''' </summary>
    Function RC1_TCP_Client__Send_LAN(ByVal RENBELIXNr As Integer, ByVal Buffer() As Byte, Length As Integer, IsFeature As Boolean) As Boolean

        RC1_TCP_Client__Send_LAN = True
        Try
            Dim buffer_tx(16 + Length - 1) As Byte

            RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client.SendTimeout = 1500
            System.Buffer.BlockCopy(System.Text.Encoding.ASCII.GetBytes("PACK            "), 0, buffer_tx, 0, 16)
            System.Buffer.BlockCopy(Buffer, 1, buffer_tx, 16, Length)
            ' Byte 4 is a padding space of the header. Setting it to 1 marks the frame as a
            ' feature report while keeping the frame the same size.
            If IsFeature = True Then
                'It is a feature report
                buffer_tx(4) = 1
            End If
            If RENBELIX_Status(RENBELIXNr).Ethernet.stream.CanWrite Then
                RENBELIX_Status(RENBELIXNr).Ethernet.streamw_tcp_client.Write(buffer_tx)
            Else
                RC1_TCP_Client__Send_LAN = False
                MsgBox("streamw2")
            End If

        Catch ex As Exception

            DWL_old("TCP Client: 'RC1_TCP_Client__Send_LAN()' reicht Client Disconnect, oder müssen alle Server und Clients beendet werden?`'Public Sub Checkout_LAN(RENBELIXNr As Integer)'")
            RC1_TCP_Client_Disconnect(RENBELIXNr)
            RC1_TCP_Client__Send_LAN = False

        End Try

    End Function

    ''' <summary>
    ''' Uses a fixed 80-byte frame in both directions. bytes_s(1..64) goes out after the header, and
    ''' bytes 16..79 of the reply are copied into bytes_r(1..64), so both arrays need at least 65
    ''' elements. The timeouts are set on L_TCPClient, but reading and writing go through the stream
    ''' stored for RENBELIXNr. A failed send still falls through to the receive attempt. Any False
    ''' result disconnects the device at the end.
    ''' </summary>
    Function RC1_TCP_Client__Send_and_receive_LAN(ByVal RENBELIXNr As Integer, ByRef bytes_s() As Byte, ByRef bytes_r() As Byte, ByRef L_TCPClient As Net.Sockets.TcpClient) As Boolean

        RC1_TCP_Client__Send_and_receive_LAN = True
        Dim L_Buffer(80 - 1) As Byte
        L_TCPClient.SendTimeout = 2000
        L_TCPClient.ReceiveTimeout = 2000

        Buffer.BlockCopy(System.Text.Encoding.ASCII.GetBytes("PACK            "), 0, L_Buffer, 0, 16)
        Buffer.BlockCopy(bytes_s, 1, L_Buffer, 16, 64)

        Try

            If RENBELIX_Status(RENBELIXNr).Ethernet.stream.CanWrite Then
                RENBELIX_Status(RENBELIXNr).Ethernet.streamw_tcp_client.Write(L_Buffer)
            Else
                RC1_TCP_Client__Send_and_receive_LAN = False
                MsgBox("streamw2")
            End If

        Catch ex As Exception
            DWL_old("TCP Client: Fehler beim Senden der Nachricht!")
            RC1_TCP_Client__Send_and_receive_LAN = False

        End Try

        Try

            ' A single Read call fills L_Buffer with whatever has arrived, up to 80 bytes.
            If RENBELIX_Status(RENBELIXNr).Ethernet.stream.CanRead Then
                ' 0 bytes: the device has closed the connection, and L_Buffer still holds the request.
                If RENBELIX_Status(RENBELIXNr).Ethernet.stream.Read(L_Buffer, 0, 80) = 0 Then RC1_TCP_Client__Send_and_receive_LAN = False
            Else
                RC1_TCP_Client__Send_and_receive_LAN = False
                MsgBox("streamr2")
            End If

            Buffer.BlockCopy(L_Buffer, 16, bytes_r, 1, 64)

        Catch ex As Exception
            DWL_old("TCP Client: Fehler beim Empfangen einer Nachricht! " & ex.Message)
            RC1_TCP_Client__Send_and_receive_LAN = False
        End Try
        '--------------------------------------------------------------------------------
        If RC1_TCP_Client__Send_and_receive_LAN = False Then
            RC1_TCP_Client_Disconnect(RENBELIXNr)
        End If

    End Function

    ''' <summary>
    ''' Reuses the stored client if one exists and creates one otherwise. If the IP address is
    ''' missing, the result stays at the default False after the message box. Every path ends by
    ''' passing the result to Set_Flag_LAN_isAvaialable and DE, so the LAN flag always reflects the
    ''' latest attempt.
    ''' </summary>
    Function RC1_TCP_Client_Connect(ByVal RENBELIXNr As Integer) As Boolean
        Dim L_IP As Net.IPAddress
        Dim L_TCPClient As Net.Sockets.TcpClient
        
        L_IP = RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX
        L_TCPClient = RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client

        DS("TCP CLIENT CONNECT:")

        Try
            If Not IsNothing(L_IP) Then
                If IsNothing(L_TCPClient) Then
                    L_TCPClient = New Net.Sockets.TcpClient()
                    DW1("Neuer TCP Client angelegt...")
                End If
                ' An already connected client keeps its existing stream objects and only logs the
                ' fact, so calling Connect twice is harmless.
                If Not L_TCPClient.Connected Then
                    L_TCPClient.SendTimeout = 5000
                    L_TCPClient.Connect(L_IP, PORT_TCP_RC1_to_RENBELIX_1)
                    DW2("verbunden...")
                    If L_TCPClient.Connected Then
                        '--------------------------------------------------------------------------------
                        '                       TCP CLIENT CONNECTED
                        '--------------------------------------------------------------------------------
                        DW2("stream...")
                        ' The writer and the reader wrap the same NetworkStream, so both send
                        ' functions depend on these three fields being set together here.
                        RENBELIX_Status(RENBELIXNr).Ethernet.stream = L_TCPClient.GetStream
                        RENBELIX_Status(RENBELIXNr).Ethernet.streamw_tcp_client = New System.IO.BinaryWriter(RENBELIX_Status(RENBELIXNr).Ethernet.stream)
                        RENBELIX_Status(RENBELIXNr).Ethernet.streamr_tcp_client = New System.IO.BinaryReader(RENBELIX_Status(RENBELIXNr).Ethernet.stream)

                        '--------------------------------------------------------------------------------
                        '                      stream --> Client erzeugen
                        '--------------------------------------------------------------------------------
                        RC1_TCP_Client_Connect = True
                        RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client = L_TCPClient
                        RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client_IsConnected = RC1_TCP_Client_Connect
                        '--------------------------------------------------------------------------------
                        DW3("OK")
                        DWL_old("Local  Endpoint: " & RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client.Client.LocalEndPoint.ToString & ")")
                        DWL_old("Remote Endpoint: " & RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client.Client.RemoteEndPoint.ToString & ")")
                    Else
                        DWL_old("TCP Client: 'RC1_TCP_Client__Send_LAN()' reicht Client Disconnect, oder müssen alle Server und Clients beendet werden?`'Public Sub Checkout_LAN(RENBELIXNr As Integer)'")
                        RC1_TCP_Client_Disconnect(RENBELIXNr)
                        RC1_TCP_Client_Connect = False
                    End If
                Else
                    DWL_old("TCP Client bereits verbunden")
                    RC1_TCP_Client_Connect = True
                End If
            Else
                MsgBox("IP Address missing")
            End If

        Catch ex As Exception
            DWL_old("")
            DWL_old("TCP Client connect - Fehler: " & ex.Message)
            MsgBox("TCP_connect: " & ex.Message)
            RC1_TCP_Client_Connect = False
        End Try

        Set_Flag_LAN_isAvaialable(RC1_TCP_Client_Connect, RENBELIXNr)

        DE(RC1_TCP_Client_Connect)

    End Function

    ''' <summary>
    ''' The LAN flag is cleared even when no client was stored, so calling this on an idle device
    ''' still resets the availability state.
    ''' </summary>
    Sub RC1_TCP_Client_Disconnect(ByVal RENBELIXNr As Integer)

        If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client) Then
            If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client.Client) Then
                Try
                    ' Under Mono a lost connection has no RemoteEndPoint any more (it throws).
                    DWL_old("RENBELIX Nr " & CStr(RENBELIXNr) & ": TCP Client geschlossen (" & RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client.Client.RemoteEndPoint.ToString & ")")
                Catch ex As Exception
                End Try
                ' Close errors are ignored so that the reference and the connected flag are always
                ' cleared afterwards.
                Try
                    RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client.Close()
                Catch ex As Exception
                End Try
            End If
            RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client = Nothing
            RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client_IsConnected = False
        Else
        End If

        Set_Flag_LAN_isAvaialable(False, RENBELIXNr)

    End Sub


End Module
