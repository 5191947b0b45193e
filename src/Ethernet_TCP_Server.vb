''' <summary>
''' Runs a TCP server that accepts client connections on one port, keeps one entry per client
''' address in a shared list, and reports each client's 80-byte command blocks to a log control on
''' the UI thread. Start_Stop_Main_TCP_Server_Listener_Loop starts a background listener thread. For
''' each client it reads the first block to get a nickname and a first command, matches the address
''' against RENBELIX_Status, replaces any earlier entry for that address and starts a worker thread.
''' Each worker dispatches further blocks through Command until it reads an all-zero block or hits
''' an error, then closes and removes its entry. Every access to List_of_TCP_Server takes a SyncLock
''' on it, and log text goes through Invoke. HandleException shows an exception's message, module
''' and throwing method in a message box.
''' </summary>
Module A_SystemFunctions
    Public Sub HandleException(moduleName As String, e As Exception)
        Try
            ' The method name comes from e.TargetSite, the method that threw, which may differ
            ' from the caller given in moduleName.
            Dim myMessage As String = "Exception: " + e.Message + vbCrLf _
                                + "Module: " + moduleName + vbCrLf _
                                + "Method: " + e.TargetSite.Name
            Dim myHeader As String = "Unexpected Exception"
            MsgBox(myMessage, MsgBoxStyle.OkOnly, "ERROR")
        Finally

        End Try
    End Sub

End Module

Class L_TCP_Listener
    ''' <summary>
    ''' Command codes are read from the first 4 bytes of each 80-byte block, and Command compares
    ''' them against these values.
    ''' </summary>
    Enum Command_te As Integer

        eAnmeldung = &H11111111
        eNewRC1Request = &H22222222
        eMenuTest = &H33333333          'wenn Menu-Rad gedreht wird

        e_USB_was_connected_to_other_PC = &H22222223

    End Enum
    ''' <summary>
    ''' One entry per accepted client. RENBELIXNr is the index into RENBELIX_Status found for the
    ''' client's address, and nick is read from the client's first block.
    ''' </summary>
    Private Structure S_MyConnection
        Dim nick As String
        Dim RENBELIXNr As Integer
        Dim IPEnd As Net.IPEndPoint
        Dim stream As Net.Sockets.NetworkStream
        Dim streamw As IO.BinaryWriter
        Dim streamr As IO.BinaryReader
        Dim RENBELIX_TCP_Client As Net.Sockets.TcpClient
        Dim RENBELIX_TCP_Listener_Thread As Threading.Thread
    End Structure

    ''' <summary>
    ''' Shared by the listener thread, every worker thread and the public stop and check methods, so
    ''' each of them locks the list itself.
    ''' </summary>
    Private Shared List_of_TCP_Server As New List(Of S_MyConnection)
    Private Shared My_TCP_Server_Listener As Net.Sockets.TcpListener
    Private Shared TCP_Server_Listener_Loop_Thread As Threading.Thread
    Public Shared F_Remove_RENBELIXNr_after_TCP_Server_stop As Integer = -1

    ''' <summary>
    ''' Only sets RC1_TCP_Server_IsListening to True when a listed connection has this device's
    ''' address. A missing match leaves the flag unchanged and only writes a debug line.
    ''' </summary>
    Public Shared Sub Check_RC1_TCP_Server_Listener_already_running(RENBELIXNr As Integer)
        '---------------------------------------------------------
        '   check, if RC1-TCP-Client-Connection is in List
        '---------------------------------------------------------
        Dim found As Boolean
        SyncLock List_of_TCP_Server
        For Each C As S_MyConnection In List_of_TCP_Server
            If C.IPEnd.Address.ToString = RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String Then
                RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Server_IsListening = True
                A_Debug_Funktionen.DWL_old("TCP Server (Listener) läuft")
                found = True
            End If
        Next
        End SyncLock
        If Not found Then
            A_Debug_Funktionen.DWL_old("TCP Server (Listener) noch nicht gestartet")
        End If
    End Sub
    ''' <summary>
    ''' Closes the stream and client of the first listed connection with this address and removes
    ''' it. With kill_thread False the worker thread is not aborted, so it ends on its next failed
    ''' read.
    ''' </summary>
    Public Shared Sub Stop_TCP_Server_Listener(IP_Address As String, Optional kill_thread As Boolean = True)
        System.Diagnostics.Debug.WriteLine("Stop_TCP_Server_Listener: " & IP_Address)
        ' The log lines are shown after the lock is released: Invoke waits for the UI thread, which
        ' may itself be waiting for the lock.
        Dim Log_Lines As New List(Of String)
        SyncLock List_of_TCP_Server
        For Each C As S_MyConnection In List_of_TCP_Server
            Try
                If C.IPEnd.Address.ToString = IP_Address Then
                    ' RENBELIXNr is -1 when the address was not found in the LAN list.
                    If C.RENBELIXNr >= 0 Then
                        RENBELIX_Status(C.RENBELIXNr).Ethernet.RC1_TCP_Server_IsListening = False
                    End If
                    C.stream.Close()
                    C.RENBELIX_TCP_Client.Close()

                    If kill_thread Then
                        If C.RENBELIX_TCP_Listener_Thread.IsAlive Then
                            C.RENBELIX_TCP_Listener_Thread.Abort()
                        End If
                    End If
                    ' Removing inside For Each invalidates the enumerator, so the loop must leave
                    ' at once with Exit For. List.Remove matches a structure by its field values.
                    List_of_TCP_Server.Remove(C)
                    Log_Lines.Add(C.nick & "   Thread abordet, TCP Listener removed from List")
                    System.Diagnostics.Debug.WriteLine(C.nick & "   Thread abordet, TCP Listener removed from List")
                    Exit For
                End If
            Catch ex As Exception
                System.Diagnostics.Debug.WriteLine(C.nick & ": Stop_TCP_Listener(): error: " & ex.Message)

                Log_Lines.Add(C.nick & "   Stop_TCP_Listener(): error: " & ex.Message)
            End Try
        Next
        End SyncLock
        For Each Line As String In Log_Lines
            Invoke(Line)
        Next

    End Sub
    ''' <summary>
    ''' Returns the index of the last RENBELIX_Status entry in 0 to G_NrOfConnectedDSCs - 1 whose IP
    ''' equals the given address, or -1 if none does. It marks every match as listening.
    ''' </summary>
    Private Shared Function Check_Client_IP_vs_LAN_Liste(IP As Net.IPAddress) As Integer
        Dim found As Boolean
        Dim I As Integer = -1
        For RENBELIX As Integer = 0 To G_NrOfConnectedDSCs - 1
            If Not IsNothing(RENBELIX_Status(RENBELIX).Ethernet.IP_RENBELIX) Then
                If RENBELIX_Status(RENBELIX).Ethernet.IP_RENBELIX.ToString = IP.ToString Then
                    RENBELIX_Status(RENBELIX).Ethernet.RC1_TCP_Server_IsListening = True
                    found = True
                    I = RENBELIX
                End If
            End If
        Next
        If Not found Then
            ' MsgBox blocks the calling thread, the listener loop, until the user closes it, so no
            ' further client is accepted meanwhile.
            MsgBox("client not detected: " & IP.ToString)
        End If
        Return I
    End Function

    Private Delegate Sub Delegate_Set_Log_Thread(text As String)
    ''' <summary>
    ''' Control.Invoke runs Set_Log on the thread that owns RTB_Log and waits for it to finish. Any
    ''' failure, for example when the form does not exist yet, is dropped so that network threads
    ''' keep running.
    ''' </summary>
    Public Shared Sub Invoke(text As String)
        Try
            W_Network.P_Network_List.RTB_Log.Invoke(New Delegate_Set_Log_Thread(AddressOf W_Network.P_Network_List.Set_Log), text)
        Catch ex As Exception
            Dim debug As Integer = 0
        End Try
    End Sub

    ''' <summary>
    ''' Logs one line per block, chosen by the first 4 bytes read as UInt32 in machine byte order.
    ''' Unknown codes are logged rather than rejected.
    ''' </summary>
    Private Shared Sub Command(MyByteArray() As Byte, con As S_MyConnection)
        Dim IP As Net.IPAddress = con.IPEnd.Address
        Select Case BitConverter.ToUInt32(MyByteArray, 0)
            Case Command_te.eAnmeldung
                Invoke(con.nick & "   Log On")
                System.Diagnostics.Debug.WriteLine(con.nick & " Log On")

            Case Command_te.eNewRC1Request
                ' The other RC1's address text is taken from the same buffer through
                ' L_Ethernet.Convert_ByteArray_to_String.
                Dim IP_String As String = L_Ethernet.Convert_ByteArray_to_String(MyByteArray, 4, 4, False)
                Invoke(con.nick & "   Another RC1 (IP: " & IP_String & ") tried to connect to RENBELIX")

            Case Command_te.eMenuTest
                Invoke(con.nick & "   Menu-Rad wurde gedreht")

            Case Command_te.e_USB_was_connected_to_other_PC
                Dim IP_String As String = L_Ethernet.Convert_ByteArray_to_String(MyByteArray, 4, 4, False)
                Invoke(con.nick & "   Another RC1 (IP: " & IP_String & ") connected via USB")

            Case Else
                Invoke(con.nick & "   unknown command")
        End Select
    End Sub
    ''' <summary>
    ''' Returns True only if all bytes are 0, and True for an empty array. For {0, 0, 3} it returns
    ''' False.
    ''' </summary>
    Private Shared Function Check_if_array_is_zero(array As Byte()) As Boolean
        Dim state As Boolean = True
        For I As Integer = 0 To array.Length - 1
            If array(I) <> 0 Then
                state = False
            End If
        Next
        Check_if_array_is_zero = state
    End Function
    ''' <summary>
    ''' is called, when a TCP clients connects
    ''' </summary>
    Private Shared Sub TCP_Server_Thread(TCP_Server_Connection_List As S_MyConnection)

        ' Runs on the worker thread started by the listener loop. The structure it gets is a copy
        ' taken after the thread field was set, so its field values equal the list entry that
        ' Remove later looks for.
        System.Diagnostics.Debug.WriteLine("TCP Client gestartet: " & TCP_Server_Connection_List.IPEnd.Address.ToString)

        Dim runthread As Boolean = True
        Do While runthread
            Try
                Dim MyByteArray(79) As Byte
                ' When the peer closes the connection, Read returns without filling the fresh
                ' array, so it stays all zero and the loop ends below.
                TCP_Server_Connection_List.streamr.Read(MyByteArray, 0, 80)
                If Check_if_array_is_zero(MyByteArray) Then
                    Exit Do
                End If
                Command(MyByteArray, TCP_Server_Connection_List)
            Catch ex As Exception
                ' A read error, such as a stream closed by a stop call, ends the loop the same way
                ' as an all-zero block.
                runthread = False
            End Try
        Loop
        Try
            TCP_Server_Connection_List.stream.Close()
            TCP_Server_Connection_List.RENBELIX_TCP_Client.Close()
        Catch ex As Exception

        End Try
        SyncLock List_of_TCP_Server
            ' Cleans up the entry for connections that end on their own. If a stop call already
            ' removed the entry, Remove finds nothing and does nothing.
            List_of_TCP_Server.Remove(TCP_Server_Connection_List)
        End SyncLock
        System.Diagnostics.Debug.WriteLine("TCP Client beendet: " & TCP_Server_Connection_List.IPEnd.Address.ToString)
        Invoke(TCP_Server_Connection_List.nick & "   has exit")
    End Sub

    ''' <summary>
    ''' Binds to all local addresses on PORT_TCP_RENBELIX_to_RC1_2. If the listener cannot start,
    ''' for example because the port is in use, the error is logged and the thread ends. Otherwise
    ''' the outer loop has no exit, so the thread runs until it is aborted.
    ''' </summary>
    Private Shared Sub TCP_Server_Listener_Loop()
        Dim MyByteArray(79) As Byte
        Dim epLocal As Net.IPEndPoint = New Net.IPEndPoint(Net.IPAddress.Any, PORT_TCP_RENBELIX_to_RC1_2)
        Try
            My_TCP_Server_Listener = New Net.Sockets.TcpListener(epLocal)
            My_TCP_Server_Listener.Start()
        Catch ex As Exception
            Invoke("TCP_Client_Listener_Loop(): error: " & ex.Message)
            Exit Sub
        End Try
        System.Diagnostics.Debug.WriteLine("TCP_Server_Listener_Loop started: " & epLocal.ToString)
        ' The outer loop keeps accepting after an error. The error is logged and a client not yet
        ' in the list is closed.
        Do
            Dim client As Net.Sockets.TcpClient = Nothing
            Try
                Do
                    client = My_TCP_Server_Listener.AcceptTcpClient() 'Auf einen Client warten

                    Dim this_TCP_Server As New S_MyConnection
                    this_TCP_Server.RENBELIX_TCP_Client = client
                    this_TCP_Server.stream = client.GetStream 'eine Verbindung zw. Sender und E-Empfaenger wird hergestellt
                    this_TCP_Server.streamr = New IO.BinaryReader(this_TCP_Server.stream)
                    this_TCP_Server.streamw = New IO.BinaryWriter(this_TCP_Server.stream)

                    ' Clearing first keeps bytes from the previous client out of this client's
                    ' command and nickname.
                    Array.Clear(MyByteArray, 0, MyByteArray.Length)
                    ' A client that sends nothing within 2 s is closed by the Catch below, so the next one is accepted.
                    client.ReceiveTimeout = 2000
                    this_TCP_Server.streamr.Read(MyByteArray, 0, 80)
                    ' A timeout of 0 means no timeout, so the worker thread may wait on Read for
                    ' as long as the connection stays open.
                    client.ReceiveTimeout = 0
                    System.Diagnostics.Debug.WriteLine("TCP Listener: RENBELIX connected: " & client.Client.RemoteEndPoint.ToString)
                    this_TCP_Server.IPEnd = CType(client.Client.RemoteEndPoint, System.Net.IPEndPoint)
                    ' Mid is 1-based, so this takes characters 17 to 32 of the decoded block,
                    ' which are bytes 16 to 31 when they are single-byte characters.
                    this_TCP_Server.nick = Mid(System.Text.Encoding.UTF8.GetString(MyByteArray), 17, 16)

                    ' A nickname field of 16 spaces is treated as having no name.
                    If this_TCP_Server.nick = "                " Then
                        this_TCP_Server.nick = "-no name-"
                    End If
                    ' Command is called before RENBELIXNr is set, and it does not use RENBELIXNr.
                    Command(MyByteArray, this_TCP_Server)
                    Dim RENBELIX_Number As Integer = Check_Client_IP_vs_LAN_Liste(this_TCP_Server.IPEnd.Address)

                    this_TCP_Server.RENBELIXNr = RENBELIX_Number

                    SyncLock List_of_TCP_Server
                    ' An older entry for the same address is aborted, closed and removed, so a
                    ' reconnecting client replaces its stale entry and does not add a second one.
                    For Each C As S_MyConnection In List_of_TCP_Server
                        If C.IPEnd.Address.ToString = this_TCP_Server.IPEnd.Address.ToString Then
                            Try
                                C.RENBELIX_TCP_Listener_Thread.Abort()
                            Catch ex As Exception

                            End Try

                            Try
                                C.stream.Close()
                            Catch ex As Exception

                            End Try

                            List_of_TCP_Server.Remove(C)
                            Exit For
                        End If
                    Next
                    End SyncLock


                    ' A background thread does not keep the process alive when the application
                    ' exits.
                    this_TCP_Server.RENBELIX_TCP_Listener_Thread = New Threading.Thread(AddressOf TCP_Server_Thread) With {.IsBackground = True}
                    this_TCP_Server.RENBELIX_TCP_Listener_Thread.Name = "RENBELIX: " & this_TCP_Server.nick
                    this_TCP_Server.RENBELIX_TCP_Listener_Thread.Start(this_TCP_Server)

                    SyncLock List_of_TCP_Server
                        List_of_TCP_Server.Add(this_TCP_Server)
                    End SyncLock
                    ' Once the client is handed to its worker, clearing the variable stops the
                    ' Catch below from closing it if a later accept fails.
                    client = Nothing

                Loop
            Catch ex As Exception
                ' Only a client that was accepted but never added to the list is closed here.
                If client IsNot Nothing Then
                    client.Close()
                End If
                Invoke("TCP_Client_Listener_Loop(): error: " & ex.Message)
            End Try

        Loop

    End Sub
    ''' <summary>
    ''' Acts as a toggle. If a listener thread was ever created, the call stops it whatever start
    ''' says: stopping the TcpListener makes the blocked AcceptTcpClient throw, each worker is
    ''' aborted and its stream closed, and the loop thread is aborted. A new thread is created only
    ''' when none exists and start is True.
    ''' </summary>
    Public Shared Sub Start_Stop_Main_TCP_Server_Listener_Loop(start As Boolean)
        Try
            If Not IsNothing(TCP_Server_Listener_Loop_Thread) Then
                If Not IsNothing(My_TCP_Server_Listener) Then
                    My_TCP_Server_Listener.Stop()
                End If
                SyncLock List_of_TCP_Server
                For Each C As S_MyConnection In List_of_TCP_Server
                    Try
                        C.RENBELIX_TCP_Listener_Thread.Abort()
                        C.stream.Close()
                    Catch ex As Exception

                    End Try
                Next
                End SyncLock
                TCP_Server_Listener_Loop_Thread.Abort()
            ElseIf start Then
                TCP_Server_Listener_Loop_Thread = New Threading.Thread(AddressOf TCP_Server_Listener_Loop) With {.IsBackground = True}
                TCP_Server_Listener_Loop_Thread.Name = "TCP Server Listener Loop: " & PORT_TCP_RENBELIX_to_RC1_2
                TCP_Server_Listener_Loop_Thread.Start()
            End If
        Catch ex As Exception
            MsgBox("Error StartServer: " & ex.Message)
        End Try


    End Sub


End Class
