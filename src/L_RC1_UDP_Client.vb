' Talks to RENBELIX devices over UDP on G_Base_Port. Two broadcasts go out as the 4-letter ASCII
' command plus one byte holding the group number: CKOT is a checkout with no reply expected, and
' GTIP is discovery, which collects every reply until the receive timeout. A unicast function
' sends a ready-made buffer to one device and can optionally wait for the answer. Replies from
' GTIP and from unicast receives are placed in the shared RC1_UDP_Client_receive_buffer, which
' each receive overwrites.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module L_RC1_UDP_Client

    ''' <summary>
    ''' Callers must read this buffer before the next receive replaces it. A unicast call without
    ''' receive leaves the previous content in place.
    ''' </summary>
    Public RC1_UDP_Client_receive_buffer() As Byte

    ''' <summary>
    ''' Only the comparison with withoutReceive matters, so any other value, including withReceive =
    ''' -1 (VB True), triggers a receive.
    ''' </summary>
    Public Enum eIsReceive
        withoutReceive = 0
        withReceive = -1
    End Enum

    ' ================================================================================================================
    '                                               RC1 UDP
    ' ----------------------------------------------------------------------------------------------------------------

    Function UPD_Send_Broadcast_CKOT(Broadcast_IP As Net.IPAddress, IP_SubNet As Net.IPAddress) As Boolean

        Dim ReceivingUdpClient As New Net.Sockets.UdpClient()
        Dim Buffer_Out() As Byte
        Dim ClientEp As IPEndPoint

        Try
            Broadcast_IP = L_Ethernet.Get_Broadcast_Address(Broadcast_IP, IP_SubNet)
            ClientEp = New Net.IPEndPoint(Broadcast_IP, W_Network_Funktionen.G_Base_Port)

            ' ReDim Preserve (4) grows the 4-byte command to 5 elements so index 4 can carry the
            ' group number. CByte throws for group numbers above 255, and that exception lands in
            ' the Catch.
            Buffer_Out = System.Text.Encoding.ASCII.GetBytes("CKOT")
            ReDim Preserve Buffer_Out(4)
            Buffer_Out(4) = CByte(W_Network_Funktionen.G_Group_Nr)

            Debug.WriteLine("Checkout 'CKOT' sent to Broadcast-Address: " & ClientEp.ToString)

            ReceivingUdpClient.Send(Buffer_Out, Buffer_Out.Length, ClientEp)

            ' After the checkout, the LACK flag is cleared for devices in the same group for which
            ' No_USB_and_LAN_isAvailable returns True.
            For i = 0 To G_NrOfConnectedDSCs - 1
                If RENBELIX_Status(i).Ethernet.Group_Nr = W_Network_Funktionen.G_Group_Nr Then
                    If No_USB_and_LAN_isAvailable(i) Then
                        RENBELIX_Status(i).Ethernet.RC1_UDP_Server__LACK = False
                    End If
                End If
            Next

        Catch ex As Exception

            Debug.WriteLine("")
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR CKOT: UDP Broadcast")

        End Try

        ReceivingUdpClient.Close()

        ' The result is False on every path, successful send included.
        UPD_Send_Broadcast_CKOT = False

    End Function

    ''' <summary>
    ''' The IsMaster flag is cleared before the broadcast and set again only if the master RENBELIX
    ''' answers within the window.
    ''' </summary>
    Function UPD_Send_Broadcast_GTIP(Broadcast_IP As Net.IPAddress, IP_SubNet As Net.IPAddress) As Boolean

        Dim ReceivingUdpClient As Net.Sockets.UdpClient
        Dim Buffer_Out() As Byte
        Dim BroadcastEP As IPEndPoint
        Dim RowNr As Integer
        Dim RENBELIXNr As Integer = 0
        Dim i2 As Integer
        '--- SET variables  --------------------------------------------------------------------------------------------------------
        ReceivingUdpClient = New Net.Sockets.UdpClient()
        '--- CODE  -----------------------------------------------------------------------------------------------------------------
        Try

            ' Clearing the flag first means a master that does not reply during this scan ends up
            ' not flagged.
            If G_MasterRENBELIX > -1 Then
                Set_Flag_IsMaster(False, G_MasterRENBELIX)
            End If

            Broadcast_IP = Get_Broadcast_Address(Broadcast_IP, IP_SubNet)
            BroadcastEP = New Net.IPEndPoint(Broadcast_IP, G_Base_Port)

            Buffer_Out = System.Text.Encoding.ASCII.GetBytes("GTIP")
            ReDim Preserve Buffer_Out(4)
            Buffer_Out(4) = CByte(G_Group_Nr)

            Debug.WriteLine("Broadcast-Address: " & BroadcastEP.ToString)

            '--- SEND  --------------------------------------------------------------------------------------------------------

            ReceivingUdpClient.Send(Buffer_Out, Buffer_Out.Length, BroadcastEP)

            '--- UDP Broadcast Receive  -----------------------------------------------------------------------------------------------

            ReceivingUdpClient.Client.ReceiveTimeout = 3000

            ' The loop has no exit condition. It ends only when Receive throws, normally after the
            ' 3000 ms timeout with no further reply, and that exception is treated as the end of
            ' discovery.
            Do 'Do while DSCs are sending the Receives
                RC1_UDP_Client_receive_buffer = Nothing
                ' Receive replaces BroadcastEP with the sender's endpoint.
                RC1_UDP_Client_receive_buffer = ReceivingUdpClient.Receive(BroadcastEP)

                DS("RENBELIX hat geantwortet:")

                i2 += 1

                '--- Integrate_RENBELIX_into_LAN_List  -----------------------------------------------------------------------------------------------
                UPD_Send_Broadcast_GTIP = Integrage_RENBELIX_into_LAN_List(RENBELIXNr, RC1_UDP_Client_receive_buffer)

                ' The master flag is restored when the replying device number equals
                ' G_MasterRENBELIX, but it is withdrawn again if that device reports a connection
                ' to another RC1.
                If RENBELIXNr = G_MasterRENBELIX Then
                    Set_Flag_IsMaster(True, G_MasterRENBELIX)
                End If
                If RENBELIX_Status(RENBELIXNr).Ethernet.RENBELIX_connected_to_other_RC1 And RENBELIX_Status(RENBELIXNr).IsMaster Then
                    Set_Flag_IsMaster(False, RENBELIXNr)
                End If

                RowNr = Get_RowNr_from_RENBELIXNr(RENBELIXNr)
                W_Network.Format_Row_from_Thread(RowNr)
                ' DoEvents keeps the UI responsive and lets the row update show while the loop
                ' blocks on further replies.
                Application.DoEvents()

                ' The function returns the result for the last reply handled, or the default False
                ' if no device answered.
                DE(UPD_Send_Broadcast_GTIP)

            Loop 'Do while no timeout...is raised

        Catch ex As Exception
            Debug.WriteLine("")
            Debug.WriteLine("MY: UDP Broadcast: no further RENBELIX found")

        End Try
        '---------------------------

        Handle_the_Master()

        ReceivingUdpClient.Close()

    End Function


    ''' <summary>
    ''' Sends L_Buffer to the RENBELIX on G_Base_Port. When a reply is requested, it is stored in
    ''' RC1_UDP_Client_receive_buffer. Returns False on a send failure or after the 3000 ms receive
    ''' timeout.
    ''' </summary>
    Function UPD_Client_Send_Message_and_Receive(RENBELIXNr As Integer, message As String, L_Buffer() As Byte, IsReceive As eIsReceive) As Boolean

        Dim RENBELIX_endPoint As IPEndPoint
        Dim receivingUdpClient As Net.Sockets.UdpClient
        '--- SET variables  --------------------------------------------------------------------------------------------------------
        UPD_Client_Send_Message_and_Receive = True

        ' The unicast always targets G_Base_Port at the device's stored IP address.
        RENBELIX_endPoint = New Net.IPEndPoint(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX, G_Base_Port)

        receivingUdpClient = New Net.Sockets.UdpClient
        '--- CODE  -----------------------------------------------------------------------------------------------------------------
        Try

            receivingUdpClient.Client.ReceiveTimeout = 3000

            '--- UDP Unicast SEND   --------------------------------------------------------------------------------------------------------
            DW1("RC1 UDP Client send...(" & message & ", IP?-Port?->" & RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String & "-" & RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter & ")...")
            ' If the send throws, the receive step is skipped and the function returns False.
            receivingUdpClient.Send(L_Buffer, L_Buffer.Length, RENBELIX_endPoint)

            '--- UDP Unicast Receive   --------------------------------------------------------------------------------------------------
            If IsReceive <> eIsReceive.withoutReceive Then
                RC1_UDP_Client_receive_buffer = Nothing
                ' Receive replaces RENBELIX_endPoint with the address the reply actually came
                ' from.
                RC1_UDP_Client_receive_buffer = receivingUdpClient.Receive(RENBELIX_endPoint)

                DW3(" Nachricht empfangen... " & "OK")

            End If

        Catch ex As Exception

            UPD_Client_Send_Message_and_Receive = False

            DWL_old("Timeout 3s... Fehler!")
        End Try
        '---------------------------

        receivingUdpClient.Close()

    End Function

End Module
