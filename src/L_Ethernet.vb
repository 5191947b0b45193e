''' <summary>
''' Discovers devices on the LAN and merges each discovery reply into the shared RENBELIX_Status
''' table, keyed by the MAC address. Integrage_RENBELIX_into_LAN_List drives the flow: it matches
''' the reply's MAC to an existing slot or appends a new slot, then parses the fixed-offset reply
''' into that slot. After parsing it checks the group, the TCP listener, any binding to another RC1
''' and the port settings, and only then opens the TCP client. The checkout routines reset the
''' per-device RC1_UDP_Server__LACK flag and disconnect, which lets the next reply integrate the
''' device again. Handle_the_Master keeps G_MasterRENBELIX pointing at a reachable device, and the
''' remaining functions convert between IP or MAC bytes and strings and apply subnet masks.
''' </summary>
Module L_Ethernet
    ''' <summary>
    ''' Clearing RC1_UDP_Server__LACK is what lets Integrage_RENBELIX_into_LAN_List process this
    ''' device's next reply again, because that function only integrates while the flag is False.
    ''' </summary>
    Public Sub Checkout_LAN(RENBELIXNr As Integer)
        RENBELIX_Status(RENBELIXNr).Ethernet.RC1_UDP_Server__LACK = False
        RC1_TCP_Client_Disconnect(RENBELIXNr)
    End Sub
    Public Sub Set_Ports_via_Base_Port_and_Group_Nr()
        PORT_TCP_RC1_to_RENBELIX_1 = G_Base_Port + G_Group_Nr * 3 + 1
        PORT_TCP_RENBELIX_to_RC1_2 = G_Base_Port + G_Group_Nr * 3 + 2
        PORT_UDP_RENBELIX_to_RC1_3 = G_Base_Port + G_Group_Nr * 3 + 3
    End Sub
    ''' <summary>
    ''' Acts only on devices marked LAN-available. When USB is not also available, LAN was the only
    ''' link, so the status is marked incomplete, an active remote control is switched off through
    ''' the checkbox, and the master flag is dropped before the LAN checkout.
    ''' </summary>
    Public Sub CheckOut_single_LAN_Device(RENBELIXNr As Integer)
        Dim Rownr As Integer = Get_RowNr_from_RENBELIXNr(RENBELIXNr)

        If RENBELIX_Status(RENBELIXNr).LAN_isAvailable = True Then
            If RENBELIX_Status(RENBELIXNr).USB_isAvailable = False Then
                RENBELIX_Status(RENBELIXNr).Status_fully_received = False
                If RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on Then
                    RC1.CB_std_RC_OnOff.Checked = False
                    RC1.CB_RC_OnOff_ChangeCheck()
                End If
                Set_Flag_IsMaster(False, RENBELIXNr)
            End If
            Checkout_LAN(RENBELIXNr)
            Set_RENBELIX_Status(RENBELIXNr, "LAN checked out")
            W_Network.Format_Row(Rownr)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when the master block below runs, meaning there was no reachable master at
    ''' entry. If the current master is still reachable, its IsMaster flag is only reasserted and
    ''' the result is False.
    ''' </summary>
    Public Function Handle_the_Master() As Boolean
        Dim MasterHasMoved As Boolean
        Dim Rownr As Integer
        Dim NewMasterRENBELIXNr As Integer = G_MasterRENBELIX



        If G_MasterRENBELIX > -1 Then
            If Either_USB_or_LAN_isAvailable(G_MasterRENBELIX) = False Then
                NewMasterRENBELIXNr = -1
                Set_Flag_IsMaster(False, G_MasterRENBELIX)
            Else
                If RENBELIX_Status(G_MasterRENBELIX).IsMaster = False Then
                    Set_Flag_IsMaster(True, G_MasterRENBELIX)
                End If
            End If
        End If


        ' Both branches below set MasterHasMoved, so entering with G_MasterRENBELIX = -1 and
        ' finding no reachable device still returns True.
        If NewMasterRENBELIXNr = -1 Then
            ' The first reachable slot in index order wins; for example, if slot 0 is unreachable
            ' and slot 1 is reachable, slot 1 becomes the new master.
            For RENBELIXNr = 0 To G_NrOfConnectedDSCs - 1
                Rownr = Get_RowNr_from_RENBELIXNr(RENBELIXNr)
                If Either_USB_or_LAN_isAvailable(RENBELIXNr) = True Then
                    NewMasterRENBELIXNr = RENBELIXNr
                    Exit For
                End If
            Next
            If NewMasterRENBELIXNr > -1 Then
                HID_Change_Master(NewMasterRENBELIXNr)
                MasterHasMoved = True
            Else
                G_MasterRENBELIX = -1
                MasterHasMoved = True
            End If
        End If
        Return MasterHasMoved
    End Function
    ''' <summary>
    ''' Expects a 17-character text such as "0A:1B:2C:3D:4E:5F" and reads two hex digits at 1-based
    ''' positions 1, 4, 7, 10, 13 and 16, so the separator characters themselves are never checked.
    ''' A wrong length leaves the array untouched. A bad hex pair or a null string throws into the
    ''' empty Catch, and by then the earlier bytes have already been written.
    ''' </summary>
    Public Sub Convert_String_to_MAC(ByRef ByteArray() As Byte,
                                     Str As String)
        Try
            If IsNothing(ByteArray) = False Then
                If ByteArray.Length = 6 And Str.Length = 17 Then
                    ByteArray(0) = Convert.ToByte(Mid(Str, 1, 2), 16)
                    ByteArray(1) = Convert.ToByte(Mid(Str, 4, 2), 16)
                    ByteArray(2) = Convert.ToByte(Mid(Str, 7, 2), 16)
                    ByteArray(3) = Convert.ToByte(Mid(Str, 10, 2), 16)
                    ByteArray(4) = Convert.ToByte(Mid(Str, 13, 2), 16)
                    ByteArray(5) = Convert.ToByte(Mid(Str, 16, 2), 16)

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Compares the two addresses for exact equality; no mask is applied here.
    ''' </summary>
    Private Function Is_in_same_Subnet(IP_Subnet As Net.IPAddress,
                                       IP_RENBELIX As Net.IPAddress)
        Return IP_Subnet.Equals(IP_RENBELIX)
    End Function
    Public Function Get_IP_filtered_by_Subnet(IP_Subnet As Net.IPAddress,
                                              IP_RENBELIX As Net.IPAddress) As Byte()
        Dim byteNetmask() As Byte = IP_Subnet.GetAddressBytes()
        Dim byteIp() As Byte = IP_RENBELIX.GetAddressBytes()

        Dim masked As UInt32 = BitConverter.ToUInt32(byteIp, 0) And BitConverter.ToUInt32(byteNetmask, 0)
        Dim networkAddressByteArray() As Byte = BitConverter.GetBytes(masked)

        Return networkAddressByteArray
    End Function
    Public Function Is_my_IP_in_RC1_IP(RENBELIXNr As Integer) As Boolean
        Dim Subnet_Mask As Net.IPAddress = Net.IPAddress.Parse(G_Subnet_Mask_string)
        Dim IP_RC1 As Net.IPAddress = Net.IPAddress.Parse(G_IP_address_string)
        Dim IP_RENBELIX As Net.IPAddress = RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX

        Dim IP_RC1_string As String = New Net.IPAddress(Get_IP_filtered_by_Subnet(Subnet_Mask, IP_RC1)).ToString()
        Dim IP_RENBELIX_string As String = New Net.IPAddress(Get_IP_filtered_by_Subnet(Subnet_Mask, IP_RENBELIX)).ToString()

        Return (IP_RENBELIX_string = IP_RC1_string)

    End Function

    Public Function Convert_ByteArray_to_String(MyByteArray() As Byte,
                                           Optional Pos As Integer = 0,
                                           Optional Len As Integer = 4,
                                           Optional IsHex As Boolean = False) As String
        Dim st As String = ""
        For i = 0 To Len - 1
            If IsHex = True Then
                st = st & MyByteArray(Pos + i).ToString("X2")
                If i < (Len - 1) Then
                    st += ":"
                End If
            Else
                st = st & MyByteArray(Pos + i)
                If i < (Len - 1) Then
                    st += "."
                End If
            End If
        Next
        Return st
    End Function
    ''' <summary>
    ''' Parses the reply layout: MAC at 4-9, device IP at 10-13, mask at 14-17, gateway at 18-21,
    ''' DNS at 22-25, base port at 26-27, DHCP at 34, group at 35, bytes 36-37, RC1 IP at 38-41,
    ''' model at 42, ID at 43, name at 44-59, and USB and LAN flags at 60-61. The highest index read
    ''' is 61, which is why the caller demands at least 62 bytes. Array.Copy needs the destination
    ''' arrays to already exist with room for 6 or 4 bytes.
    ''' </summary>
    Private Function Add_RENBELIX_Ethernet_to_List(RENBELIXNr As Integer,
                                              buffer() As Byte) As Boolean
        Array.Copy(buffer, 4, RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_Byte, 0, 6)
        RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String = Convert_ByteArray_to_String(RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_Byte,
                                                                                           , 6, True)
        Array.Copy(buffer, 10, RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_Byte, 0, 4)
        RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX = New Net.IPAddress(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_Byte)
        Set_IP_String(RENBELIXNr, RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX.ToString())
        Array.Copy(buffer, 14, RENBELIX_Status(RENBELIXNr).Ethernet.SUBNETMASK, 0, 4)
        Array.Copy(buffer, 18, RENBELIX_Status(RENBELIXNr).Ethernet.GATEWAY, 0, 4)
        Array.Copy(buffer, 22, RENBELIX_Status(RENBELIXNr).Ethernet.DNS, 0, 4)
        ' ToUInt16 uses the machine's byte order for the two port bytes.
        RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter = BitConverter.ToUInt16(buffer, 26)
        ' Any nonzero byte becomes True.
        RENBELIX_Status(RENBELIXNr).Ethernet.DHCP = Convert.ToBoolean(buffer(34))
        RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr = Convert.ToInt64(buffer(35))
        RENBELIX_Status(RENBELIXNr).Ethernet.Dummy1 = Convert.ToInt64(buffer(36))
        RENBELIX_Status(RENBELIXNr).Ethernet.Dummy2 = Convert.ToInt64(buffer(37))
        Array.Copy(buffer, 38, RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_Byte, 0, 4)
        RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1 = New Net.IPAddress(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_Byte)
        RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_String = RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1.ToString()
        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = CType(buffer(42), RENBELIX_Model_Nr_e)
        RENBELIX_Status(RENBELIXNr).RENBELIX_ID = buffer(43)
        ' The name is a fixed 16-byte UTF-8 field; only trailing spaces are trimmed, so any other
        ' padding bytes stay in the string.
        RENBELIX_Status(RENBELIXNr).RENBELIX_Name = Text.Encoding.UTF8.GetString(buffer, 44, 16).TrimEnd(" "c)
        RENBELIX_Status(RENBELIXNr).Ethernet.USB_is_Connected = Convert.ToBoolean(buffer(60))
        RENBELIX_Status(RENBELIXNr).Ethernet.LAN_is_Connected = Convert.ToBoolean(buffer(61))
        Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr, RENBELIXNr, False)
        ' The same three-port formula as Set_Ports_via_Base_Port_and_Group_Nr, applied to the
        ' device's base port; for example, base 5000 and group 1 give 5004, 5005 and 5006.
        RENBELIX_Status(RENBELIXNr).Ethernet.PORT_TCP_RC1_to_RENBELIX_1 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter + RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr * 3 + 1
        RENBELIX_Status(RENBELIXNr).Ethernet.PORT_TCP_RENBELIX_to_RC1_2 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter + RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr * 3 + 2
        RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RENBELIX_to_RC1_3 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter + RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr * 3 + 3


        DWL_old("IP      : " & RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String)
        DWL_old("IP-RC1  : " & RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_String)
        DWL_old("Port    : " & CType(RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter, String))
        ' The log shows the stored group number plus one.
        DWL_old("Group   : " & CType((RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr + 1), String))

        Return True

    End Function
    ''' <summary>
    ''' Clearing the LAN flag goes through Set_Flag_LAN_isAvaialable, so a connected TCP client is
    ''' checked out first. The network fields are replaced with fresh four-byte zero arrays, so a
    ''' later Add_RENBELIX_Ethernet_to_List still has valid copy targets. MAC and name are kept, so
    ''' the slot can still be matched by MAC.
    ''' </summary>
    Private Function Remove_RENBELIX_Ethernet_from_List(RENBELIXNr As Integer) As Boolean
        Set_Flag_LAN_isAvaialable(False, RENBELIXNr)
        RENBELIX_Status(RENBELIXNr).Ethernet.DNS = New Byte(3) {}
        RENBELIX_Status(RENBELIXNr).Ethernet.GATEWAY = New Byte(3) {}
        RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_Byte = New Byte(3) {}
        RENBELIX_Status(RENBELIXNr).Ethernet.SUBNETMASK = New Byte(3) {}
        RENBELIX_Status(RENBELIXNr).Ethernet.DHCP = False

        Return True

    End Function
    Public Sub Remove_subnetmask(ByRef IP_Address_string As String)
        Dim IP_Address As Net.IPAddress
        Try
            IP_Address = Net.IPAddress.Parse(IP_Address_string)
        Catch ex As Exception
            IP_Address = New Net.IPAddress(New Byte(3) {})
        End Try
        Dim IP_Address_Bytes() As Byte = IP_Address.GetAddressBytes()
        Dim Subnet_Mask_Bytes() As Byte = Net.IPAddress.Parse(G_Subnet_Mask_string).GetAddressBytes()
        For i = 0 To 3
            If Subnet_Mask_Bytes(i) = 0 Then
                IP_Address_Bytes(i) = 0
            End If
        Next
        IP_Address_string = New Net.IPAddress(IP_Address_Bytes).ToString
    End Sub
    Public Function Get_Broadcast_Address(ipAddress As Net.IPAddress,
                                          subnetMask As Net.IPAddress) As Net.IPAddress
        Dim ipAddressBytes() As Byte
        Dim subnetMaskBytes() As Byte
        Dim broadcastAddress(3) As Byte

        If Not IsNothing(ipAddress) And Not IsNothing(subnetMask) Then
            ipAddressBytes = ipAddress.GetAddressBytes()
            subnetMaskBytes = subnetMask.GetAddressBytes()
            For i = 0 To broadcastAddress.Length - 1
                broadcastAddress(i) = ipAddressBytes(i) Or (subnetMaskBytes(i) Xor 255)
            Next
        End If
        Return New Net.IPAddress(broadcastAddress)

    End Function
    ''' <summary>
    ''' The MAC at offset 4 is formatted with the same Convert_ByteArray_to_String call used when
    ''' MAC_Address_String is stored, so the string comparison lines up.
    ''' </summary>
    Public Function Get_RENBELIXNr_from_MAC(buffer() As Byte) As Byte
        Dim Ethernet_MAC_Address_Byte(5) As Byte
        Dim MACStr As String

        Array.Copy(buffer, 4, Ethernet_MAC_Address_Byte, 0, 6)
        MACStr = Convert_ByteArray_to_String(Ethernet_MAC_Address_Byte,
                                                  , 6, True)
        For RENBELIXNr = 0 To G_NrOfConnectedDSCs - 1
            If RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String = MACStr Then
                Return RENBELIXNr
            End If
        Next
        ' 255 means not found and is checked by Check_if_reply_comes_from_new_RENBELIX, so a real slot
        ' index must stay below 255.
        Return 255
    End Function
    ''' <summary>
    ''' Compares the port derived from this RC1's base port and group with the port derived from the
    ''' device's values. A mismatch is only logged and shown in the row; the caller still goes on to
    ''' connect.
    ''' </summary>
    Private Sub Check_Remote_Port_settings(RENBELIXNr As Integer)
        If Not PORT_TCP_RC1_to_RENBELIX_1 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_TCP_RC1_to_RENBELIX_1 Then
            DWL_old("Remote Port mismatch: " & CType(PORT_TCP_RC1_to_RENBELIX_1, String) & " <> " & CType(RENBELIX_Status(RENBELIXNr).Ethernet.PORT_TCP_RC1_to_RENBELIX_1, String))
            W_Network.P_Network_List.Set_Status_from_Thread(Get_RowNr_from_RENBELIXNr(RENBELIXNr), "Base Port not matching", True)
            Exit Sub
        End If
    End Sub
    Private Function Check_if_RENBELIX_is_connected_to_other_RC1(RENBELIXNr As Integer, buffer() As Byte)

        RENBELIX_Status(RENBELIXNr).Ethernet.RENBELIX_connected_to_other_RC1 = False

        If RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_String = "0.0.0.0" Then
            'Wenn zuvor eine Bindung zu RC1 bestand:
            If IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client) = False Then
                Checkout_LAN(RENBELIXNr)
            End If
            DWL_old("RENBELIX ist noch an keine RC1 gebunden")
            Return 1
        ElseIf RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_String = G_IP_address_string Then
            DWL_old("RENBELIX bereits mit dieser RC1 verbunden")
            Return 2
        Else
            DWL_old(vbNewLine)
            DWL_old("ERROR: RENBELIX mit einer anderen RC1 verbunden!" & vbNewLine)
            RENBELIX_Status(RENBELIXNr).Ethernet.RENBELIX_connected_to_other_RC1 = True
            ' Marking LAN unavailable also checks out any connected TCP client, and the status
            ' text is picked from the USB and LAN flags the device reported.
            Set_Flag_LAN_isAvaialable(False, RENBELIXNr)
            If RENBELIX_Status(RENBELIXNr).Ethernet.USB_is_Connected And RENBELIX_Status(RENBELIXNr).Ethernet.LAN_is_Connected Then
                Set_RENBELIX_Status(RENBELIXNr, "connected to other RC1 via USB and LAN")
            Else
                Set_RENBELIX_Status(RENBELIXNr, CType(IIf(RENBELIX_Status(RENBELIXNr).Ethernet.USB_is_Connected, "connected to other RC1 via USB", "connected to other RC1 via LAN"), String))
            End If
            Return 3
        End If
    End Function
    ''' <summary>
    ''' Only assigns the flag; the comparison above has no further effect.
    ''' </summary>
    Public Sub Set_Flag_IsMaster(state As Boolean,
                                 RENBELIXNr As Integer)

        If Not RENBELIX_Status(RENBELIXNr).IsMaster = state Then
            Dim X As Integer = 1
        End If
        RENBELIX_Status(RENBELIXNr).IsMaster = state
    End Sub
    ''' <summary>
    ''' On a change from available to unavailable, a connected TCP client is checked out before the
    ''' flag is cleared, which also resets RC1_UDP_Server__LACK for the next reply.
    ''' </summary>
    Public Sub Set_Flag_LAN_isAvaialable(state As Boolean,
                                         RENBELIXNr As Integer)

        If RENBELIX_Status(RENBELIXNr).LAN_isAvailable And Not state Then
            If RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client_IsConnected Then
                Checkout_LAN(RENBELIXNr)
                Dim X As Integer = 1
            End If
            If RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Server_IsListening Then
                Dim X As Integer = 1
            End If
        End If
        RENBELIX_Status(RENBELIXNr).LAN_isAvailable = state

    End Sub
    Private Function Check_if_reply_comes_from_new_RENBELIX(ByRef RENBELIXNr As Integer, buffer() As Byte) As Boolean
        Dim NewRENBELIXDetected As Boolean

        ' RENBELIXNr is overwritten through ByRef with either the matching slot or a new slot at the
        ' end of the list.
        RENBELIXNr = Get_RENBELIXNr_from_MAC(buffer)
        If RENBELIXNr = 255 Then 'Wenn RENBELIXNr nicht gefunden
            ' A new device takes the next free index and the count grows by one, so slots stay
            ' contiguous from 0; the slot is initialised and a list row is added.
            RENBELIXNr = G_NrOfConnectedDSCs
            G_NrOfConnectedDSCs += 1
            Init_RENBELIX_Status(RENBELIXNr)
            W_Network.P_Network_List.Format_Row_add_Thread()
            NewRENBELIXDetected = True
            DWL_old("Neuer RENBELIX, nicht in der Liste gefunden")
        Else
            DWL_old("RENBELIX bereits in der Liste vorhanden: " & CType(RENBELIXNr, String) & " '" & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & "', MAC: " & RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String)
        End If
        Return NewRENBELIXDetected
    End Function
    ''' <summary>
    ''' On a group mismatch the row is marked and the LAN link is checked out, so a later reply is
    ''' integrated afresh.
    ''' </summary>
    Private Function Check_if_RENBELIX_is_in_same_Group(RENBELIXNr As Integer) As Boolean
        If Not RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr = G_Group_Nr Then
            W_Network.P_Network_List.Set_Status_from_Thread(Get_RowNr_from_RENBELIXNr(RENBELIXNr), "not in same Group", True)
            Checkout_LAN(RENBELIXNr)
            DWL_old(vbNewLine & "INFO: RENBELIX nicht in der gleichen Gruppe: " & CType(RENBELIXNr, String) & " '" & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & "', MAC: " & RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' RENBELIXNr is overwritten through ByRef with the slot matched by MAC. The result starts as
    ''' the new-device flag, and it becomes True after a successful TCP connect or when the device
    ''' is bound to another RC1.
    ''' </summary>
    Public Function Integrage_RENBELIX_into_LAN_List(ByRef RENBELIXNr As Integer,
                                                buffer() As Byte) As Boolean
        Dim TCP_Handshake_Sucessful As Boolean

        If IsNothing(buffer) = False Then
            ' A one-byte buffer is a not-available notice for the slot the caller passed in; no
            ' MAC lookup takes place.
            If buffer.Length = 1 Then
                Remove_RENBELIX_Ethernet_from_List(RENBELIXNr)
                Set_RENBELIX_Status(RENBELIXNr, "not available")
            ElseIf buffer.Length < 62 Then
                DWL_old("Antwort zu kurz: " & CType(buffer.Length, String) & " Bytes")
            Else
                TCP_Handshake_Sucessful = Check_if_reply_comes_from_new_RENBELIX(RENBELIXNr, buffer)
                ' A device no longer LAN-available has its guard reset so the reply below is
                ' processed again.
                If RENBELIX_Status(RENBELIXNr).LAN_isAvailable = False Then RENBELIX_Status(RENBELIXNr).Ethernet.RC1_UDP_Server__LACK = False
                ' The guard is set before parsing, so later replies from the same device are
                ' skipped until a checkout clears it.
                If RENBELIX_Status(RENBELIXNr).Ethernet.RC1_UDP_Server__LACK = False Then
                    DS("RENBELIX in Liste integrieren: " & CType(RENBELIXNr, String) & " '" & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & "'")
                    RENBELIX_Status(RENBELIXNr).Ethernet.RC1_UDP_Server__LACK = True
                    Add_RENBELIX_Ethernet_to_List(RENBELIXNr, buffer)
                    If Check_if_RENBELIX_is_in_same_Group(RENBELIXNr) Then
                        L_TCP_Listener.Check_RC1_TCP_Server_Listener_already_running(RENBELIXNr)
                        If Not Check_if_RENBELIX_is_connected_to_other_RC1(RENBELIXNr, buffer) = 3 Then
                            Check_Remote_Port_settings(RENBELIXNr)
                            If RC1_TCP_Client_Connect(RENBELIXNr) = False Then
                                DWL_old("TCP Client is nicht mit dem RENBELIX verbunden!")
                                Set_RENBELIX_Status(RENBELIXNr, "TCP Problem")
                            Else
                                ' The device status is fetched only when USB is not available.
                                If RENBELIX_Status(RENBELIXNr).USB_isAvailable Then
                                Else
                                    HID_Get_Status_from_RENBELIX_and_Set(RENBELIXNr)
                                End If
                                W_Network.P_Network_List.Set_Status_from_Thread(Get_RowNr_from_RENBELIXNr(RENBELIXNr), "LAN device found", True)
                                TCP_Handshake_Sucessful = True
                            End If
                        Else
                            TCP_Handshake_Sucessful = True
                        End If

                    End If
                    DE(TCP_Handshake_Sucessful)
                End If
            End If
        Else
            ' A null buffer leaves the result False.
            Set_RENBELIX_Status(RENBELIXNr, "LAN not found")
        End If
        Return TCP_Handshake_Sucessful
    End Function
End Module
