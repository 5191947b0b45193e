''' <summary>
''' Holds the shared network settings and per-device LAN state, saves them to an XML file in the
''' user's roaming AppData and loads them back, polls link status on a timer and works out which
''' devices take part in group control. Load_Table_XML fills the globals, the RENBELIX_Status slots
''' and controls on the W_Network form, and Save_Table_XML writes the same values back in the same
''' element layout. Call_from_Timer__Link_Status and Get_Number_of_Group_Members both walk
''' RENBELIX_Status from 0 to G_NrOfConnectedDSCs - 1, so that count must match the filled slots.
''' The two Set_B_ routines turn the loaded Boolean states into arrow images.
''' </summary>
Module W_Network_Funktionen

#Region "Global Constants"

    ''' <summary>
    ''' Save_Table_XML writes nine group attributes, Group_0 through Group_8, which matches this
    ''' count.
    ''' </summary>
    Public Const C_MaxNrOfLANGroups As Integer = 9

#End Region

#Region "Global Variables"

    Public Status_Network_Old As E_NetworkStatus
    Public Status_Network As E_NetworkStatus
    Public Status_Network_changed As Boolean
    Public G_IP_address_string As String
    ''' <summary>
    ''' This is the same number that G_Base_Port starts with, so both ports are equal until a loaded
    ''' file sets G_Base_Port to something else.
    ''' </summary>
    Public Const G_PORT_Hunter As Integer = 13669
    Public PORT_TCP_RC1_to_RENBELIX_1, PORT_TCP_RENBELIX_to_RC1_2, PORT_UDP_RENBELIX_to_RC1_3 As UShort

    ''' <summary>
    ''' Get_Number_of_Group_Members fills these from the master slot, or resets them to 0 and
    ''' RENBELIX_Not_Yet_Defined when there is no master or group control is off.
    ''' </summary>
    Public G_LAN_Group_Control_Counter As Integer
    Public G_LAN_Group_Control As Boolean
    Public G_LAN_Group_Control_ID As Integer
    Public G_LAN_Group_Control_Group As Integer
    Public G_LAN_Group_Control_RENBELIX_Model_Nr As RENBELIX_Model_Nr_e

    ''' <summary>
    ''' These are kept at module level so the Finally and Catch blocks of the save and load routines
    ''' can close whichever one is open.
    ''' </summary>
    Dim XMLobj As System.Xml.XmlTextWriter
    Dim XMLReader As System.Xml.XmlReader
    Dim XML_Filename As String

#End Region

#Region "W_Network Variables"

    ''' <summary>
    ''' These defaults stay in place when Load_Table_XML finds no file or no matching attribute. IP
    ''' and subnet mask text that does not parse as an address also leaves them unchanged.
    ''' </summary>
    Public G_Subnet_Mask_string As String = "255.255.255.0"
    Public G_Base_Port As UShort = 13669
    Public G_Group_Nr As Integer = 0   '0 = DEAULT (all Groups)  >0 = explicit Group

    ''' <summary>
    ''' Ethernet.Link_Status as the device reports it (GetSet_Values.Get_Link_Status, reply byte 6).
    ''' </summary>
    Public Enum E_Ethernet_Link_Status
        Idle_0 = 0
        Disconnected_1 = 1
        Connected_2 = 2
    End Enum

    ''' <summary>
    ''' These flags are saved as the text "True" or "False" via CStr, and Load_Table_XML converts
    ''' that text back to Boolean.
    ''' </summary>
    Public B_IP_and_MAC_state As Boolean
    Public B_Mute_and_Volume_state As Boolean
    Public B_Show_Log_state As Boolean
    Public B_Auto_Connect As Boolean = True

#End Region

#Region "W_Network Enumerators"

    Public Enum E_NetworkStatus
        No_Network_found
        Same_Network_found
        Another_Network_found
        Same_and_Another_Network_found
    End Enum

#End Region

#Region "CheckBox Functions"

    ''' <summary>
    ''' The mapping runs the other way from Set_B_IP_and_MAC: True shows the right arrow here but
    ''' the left arrow there. Load_Table_XML calls both routines at its end so the buttons match the
    ''' loaded states.
    ''' </summary>
    Public Sub Set_B_Mouse_and_Volume()

        If B_Mute_and_Volume_state = True Then
            W_Network.B_Mute_and_Volume.Image = My.Resources.Arrow_Right
        Else
            W_Network.B_Mute_and_Volume.Image = My.Resources.Arrow_Left
        End If

    End Sub

    Public Sub Set_B_IP_and_MAC()

        If B_IP_and_MAC_state = True Then
            W_Network.B_IP_and_MAC.Image = My.Resources.Arrow_Left
        Else
            W_Network.B_IP_and_MAC.Image = My.Resources.Arrow_Right
        End If

    End Sub

#End Region

#Region "GET Values"

    ''' <summary>
    ''' This counts calls to Call_from_Timer__Link_Status. It is reset on the 10th call, so devices
    ''' are polled only once per ten calls.
    ''' </summary>
    Private Get_Link_Status_cnt As Integer

    ''' <summary>
    ''' Row numbers and RENBELIX indices are the same, so both directions return the input unchanged.
    ''' </summary>
    Public Function Get_RENBELIXNr_from_RowNr(RowNr As Integer)
        Return RowNr
    End Function

    Public Function Get_RowNr_from_RENBELIXNr(RENBELIXNr As Integer)
        Return RENBELIXNr
    End Function

#End Region

#Region "XML read / write"

    ''' <summary>
    ''' Writes a root LAN-Devices element holding the settings as attributes, then a LAN-Liste
    ''' element with one LAN child per device, then a Groups element. Any exception is caught and
    ''' not reported, so the caller gets no sign that a save failed.
    ''' </summary>
    Public Sub Save_Table_XML()

        Dim UTF As New System.Text.UnicodeEncoding
        Dim DocFoldername As String
        Dim DataFilename As String
        Dim i, j As Integer

        DocFoldername = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' The path is joined with backslashes, in the same form that Load_Table_XML builds.
        DataFilename = DocFoldername & "\RENBELIX_RC\RENBELIX_RC_14_LAN.XML"

        Try

            ' The folder is created on the first save. The second check guards the write in case
            ' creation did not take effect.
            If Not System.IO.Directory.Exists(DocFoldername & "\RENBELIX_RC") Then System.IO.Directory.CreateDirectory(DocFoldername & "\RENBELIX_RC")
            If System.IO.Directory.Exists(DocFoldername & "\RENBELIX_RC") Then

                ' The file is written as UTF-16 (UnicodeEncoding). It lives in the user's roaming
                ' AppData under RENBELIX_RC.
                XMLobj = New System.Xml.XmlTextWriter(DataFilename, UTF)

                With XMLobj

                    .Formatting = Xml.Formatting.Indented
                    .Indentation = 4
                    .WriteStartDocument()

                    .WriteStartElement("LAN-Devices")             'Table Start
                    'data group in quotes
                    'extra info between the pointy brackets
                    .WriteAttributeString("IP", G_IP_address_string)
                    .WriteAttributeString("Subnet_Mask", G_Subnet_Mask_string)
                    ' The UShort is widened to UInteger before CStr, so the port is stored as
                    ' plain decimal text, e.g. "13669".
                    .WriteAttributeString("PORT_RENBELIX_UDP_Server_dst", CStr(CUInt(G_Base_Port)))
                    .WriteAttributeString("Group_Nr", CStr(G_Group_Nr))
                    .WriteAttributeString("Pin", CStr(W_Network.L_Dock))
                    .WriteAttributeString("IP_MAC", CStr(B_IP_and_MAC_state))
                    .WriteAttributeString("Mute_Volume", CStr(B_Mute_and_Volume_state))
                    .WriteAttributeString("Show_Log", CStr(B_Show_Log_state))
                    .WriteAttributeString("Auto_Connect", CStr(B_Auto_Connect))

                    .WriteStartElement("LAN-Liste")
                    ' Load_Table_XML reads this value but later replaces it with the number of LAN
                    ' elements it actually parsed.
                    .WriteAttributeString("Cnt", G_NrOfConnectedDSCs)

                    ' Rows map one-to-one to RENBELIX indices, so row i is saved from RENBELIX_Status(i).
                    For i = 0 To G_NrOfConnectedDSCs - 1

                        ' j always equals i here, because the mapping function returns its input.
                        j = Get_RENBELIXNr_from_RowNr(i)

                        .WriteStartElement("LAN")  'LAN Start
                        .WriteAttributeString("IP", RENBELIX_Status(j).Ethernet.IP_RENBELIX_String)
                        .WriteAttributeString("MAC", RENBELIX_Status(j).Ethernet.MAC_Address_String)
                        .WriteAttributeString("ID", RENBELIX_Status(j).RENBELIX_ID)
                        .WriteAttributeString("Name", RENBELIX_Status(j).RENBELIX_Name)
                        .WriteAttributeString("Model", RENBELIX_Status(j).RENBELIX_Model_Nr)
                        ' The status text is saved but not restored, because Load_Table_XML sets
                        ' Status to an empty string.
                        .WriteAttributeString("Status", Get_RENBELIX_Status(j))

                        .WriteEndElement()

                    Next

                    .WriteEndElement()  'LAN Liste

                    .WriteStartElement("Groups")

                    ' This reads Items(0) through Items(8). If the combo box holds fewer than nine
                    ' items, the indexer throws, the Catch swallows the error, and the file is
                    ' left incomplete.
                    For i = 0 To 8
                        .WriteAttributeString("Group_" & i, W_Network.CBox_Group_Nr.Items(i))
                    Next

                    .WriteEndElement()

                    .WriteEndElement() 'LAN Devices

                    ' The Finally block calls Close again after this, so the writer is also closed
                    ' on the path where an exception occurred.
                    .Close()

                End With

            End If

        Catch ex As Exception
        Finally
            If XMLobj IsNot Nothing Then XMLobj.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns False when the file is missing or reading fails, and True once the whole file has
    ''' been read. Table_Cnt is the slot index for the next LAN element, so devices fill
    ''' RENBELIX_Status from slot 0 in file order.
    ''' </summary>
    Public Function Load_Table_XML() As Boolean

        Dim Table_Cnt As Integer
        Dim Load_XML_noErrors As Boolean
        Dim IP_RENBELIX As System.Net.IPAddress
        Dim temp_MAC_Address_Byte() As Byte

        IP_RENBELIX = New System.Net.IPAddress({0, 0, 0, 0})

        Try

            XML_Filename = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\RENBELIX_RC\RENBELIX_RC_14_LAN.XML"
            ' This early return also skips the button-image updates at the end of the function.
            If IO.File.Exists(XML_Filename) = False Then Return False

            XMLReader = New Xml.XmlTextReader(XML_Filename)

            With XMLReader

                While .Read

                    Select Case .NodeType

                        Case Xml.XmlNodeType.Element

                            Select Case .Name

                                Case "LAN-Devices"
                                    If .AttributeCount > 0 Then
                                        ' MoveToNextAttribute walks the attributes of the current
                                        ' element one at a time, and the reader's .Name and .Value
                                        ' then refer to that attribute.
                                        Do While .MoveToNextAttribute
                                            Dim TEXT_key = .Name
                                            Dim TEXT_Value = .Value

                                            Select Case .Name
                                                Case "IP"
                                                    ' IP_RENBELIX is only a scratch target for the parse
                                                    ' check. The setting is taken only when the text is
                                                    ' a valid address, otherwise the current value
                                                    ' stays.
                                                    If System.Net.IPAddress.TryParse(.Value, IP_RENBELIX) = True Then
                                                        G_IP_address_string = .Value
                                                    End If
                                                Case "Subnet_Mask"
                                                    If System.Net.IPAddress.TryParse(.Value, IP_RENBELIX) = True Then
                                                        G_Subnet_Mask_string = .Value
                                                    End If
                                                Case "PORT_RENBELIX_UDP_Server_dst"
                                                    ' The text is converted to UShort implicitly. A
                                                    ' value like "70000" overflows and non-numeric text
                                                    ' fails to convert, and either one jumps to the
                                                    ' Catch block, which aborts the rest of the load.
                                                    G_Base_Port = .Value
                                                Case "Group_Nr"
                                                    G_Group_Nr = .Value
                                                Case "Pin"
                                                    W_Network.Set_Pin(.Value)
                                                Case "IP_MAC"
                                                    ' The text "True" or "False" written by
                                                    ' Save_Table_XML converts implicitly back to
                                                    ' Boolean.
                                                    B_IP_and_MAC_state = .Value
                                                Case "Mute_Volume"
                                                    B_Mute_and_Volume_state = .Value
                                                Case "Show_Log"
                                                    B_Show_Log_state = .Value
                                                Case "Auto_Connect"
                                                    B_Auto_Connect = .Value
                                                    ' Toggle_Auto_Connect runs only when the file has
                                                    ' this attribute, and only after the new value is in
                                                    ' place.
                                                    W_Network.Toggle_Auto_Connect()

                                            End Select ' .Name
                                        Loop
                                    End If

                                Case "LAN-Liste"
                                    If .AttributeCount > 0 Then
                                        Do While .MoveToNextAttribute
                                            Dim TEXT_key = .Name

                                            Select Case TEXT_key
                                                Case "Cnt"
                                                    ' This value is temporary, because the assignment
                                                    ' after the read loop replaces it with Table_Cnt.
                                                    G_NrOfConnectedDSCs = .Value
                                                Case Else
                                            End Select

                                        Loop
                                    End If

                                Case "LAN"
                                    If .AttributeCount > 0 Then
                                        ' The slot gets its arrays like one a scan adds (L_Ethernet), so a device found again in it can be shown.
                                        Init_RENBELIX_Status(Table_Cnt)
                                        Do While .MoveToNextAttribute

                                            Dim TEXT_key = .Name
                                            Dim TEXT_Value = .Value

                                            Select Case .Name

                                                Case "IP"
                                                    ' An empty IP attribute leaves the slot's Ethernet
                                                    ' fields as Init_RENBELIX_Status set them.
                                                    If .Value <> "" Then
                                                        Set_IP_String(Table_Cnt, .Value)
                                                        If Net.IPAddress.TryParse(RENBELIX_Status(Table_Cnt).Ethernet.IP_RENBELIX_String, RENBELIX_Status(Table_Cnt).Ethernet.IP_RENBELIX) Then
                                                            temp_MAC_Address_Byte = RENBELIX_Status(Table_Cnt).Ethernet.IP_RENBELIX.GetAddressBytes
                                                            RENBELIX_Status(Table_Cnt).Ethernet.IP_RENBELIX_Byte = New Byte(3) {}
                                                            ' Exactly four bytes go into IP_RENBELIX_Byte, so the
                                                            ' entry is treated as IPv4.
                                                            Array.Copy(temp_MAC_Address_Byte, 0, RENBELIX_Status(Table_Cnt).Ethernet.IP_RENBELIX_Byte, 0, 4)
                                                            ' This flag is set only when the stored IP parses.
                                                            ' The timer poll and the group-member count both
                                                            ' require it.
                                                            RENBELIX_Status(Table_Cnt).d_Bit_LAN_is_available = True
                                                        Else
                                                            ' An unparsable IP string is cleared, so the slot
                                                            ' keeps no text that is not a valid address.
                                                            RENBELIX_Status(Table_Cnt).Ethernet.IP_RENBELIX_String = Nothing
                                                        End If
                                                    End If
                                                Case "MAC"
                                                    RENBELIX_Status(Table_Cnt).Ethernet.MAC_Address_String = .Value
                                                    ' The string is kept exactly as saved, and
                                                    ' Convert_String_to_MAC receives it together with
                                                    ' the slot's MAC byte array.
                                                    Convert_String_to_MAC(RENBELIX_Status(Table_Cnt).Ethernet.MAC_Address_Byte, RENBELIX_Status(Table_Cnt).Ethernet.MAC_Address_String)

                                                Case "ID"
                                                    RENBELIX_Status(Table_Cnt).RENBELIX_ID = .Value
                                                Case "Name"
                                                    RENBELIX_Status(Table_Cnt).RENBELIX_Name = .Value
                                                Case "Model"
                                                    RENBELIX_Status(Table_Cnt).RENBELIX_Model_Nr = .Value
                                                Case "Status"
                                                    ' Any saved status text is discarded, so every
                                                    ' loaded slot starts with an empty Status.
                                                    RENBELIX_Status(Table_Cnt).Status = ""

                                            End Select ' .Name
                                        Loop
                                        ' The index moves on only for LAN elements that have
                                        ' attributes, so one with none does not use up a slot.
                                        Table_Cnt += 1
                                    End If

                                Case "Groups"
                                    Dim b As Integer = 0
                                    ' b is still 0 when this test runs, and it runs once before
                                    ' the loop. Every Groups attribute is therefore appended to
                                    ' the combo box, after any items it already holds.
                                    If .AttributeCount > 0 And b < C_MaxNrOfLANGroups Then
                                        Do While .MoveToNextAttribute
                                            Dim TEXT_Value As String = .Value
                                            W_Network.CBox_Group_Nr.Items.Add(.Value)
                                            b = b + 1
                                        Loop
                                    End If

                                Case Else

                            End Select

                        Case Xml.XmlNodeType.Text

                        Case Xml.XmlNodeType.Comment

                    End Select

                End While

                .Close()

            End With

            ' The count comes from the parsed LAN elements, not from Cnt: Cnt="5" with three LAN
            ' elements gives 3.
            G_NrOfConnectedDSCs = Table_Cnt
            Load_XML_noErrors = True

        Catch ex As Exception
            ' After a failed read the device count drops to 0 and the function returns False.
            ' Entries already filled in RENBELIX_Status stay as they were.
            G_NrOfConnectedDSCs = Nothing
            XMLReader.Close()
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR IN FUNCTION: Load_Table_XML()")
        End Try

        ' This refreshes the button arrows from the states just loaded, or from the current ones
        ' if the read failed.
        Set_B_Mouse_and_Volume()
        Set_B_IP_and_MAC()

        Load_Table_XML = Load_XML_noErrors

    End Function

    ''' <summary>
    ''' Calls 1 to 9 only increment the counter; the 10th resets it and polls each eligible device.
    ''' The return value is from the last send made in that poll, and it is True on calls that do
    ''' not poll.
    ''' </summary>
    Public Function Call_from_Timer__Link_Status() As Boolean

        Dim i As Integer
        Dim res As Boolean = True
        Dim Link_Status_chang As Boolean

        Get_Link_Status_cnt += 1

        If Get_Link_Status_cnt = 10 Then
            Get_Link_Status_cnt = 0

            For i = 0 To G_NrOfConnectedDSCs - 1

                ' The VB And operator evaluates all three conditions for each device, without
                ' short-circuiting.
                If (Either_USB_or_LAN_isAvailable(i) And RENBELIX_Status(i).Status_fully_received And RENBELIX_Status(i).d_Bit_LAN_is_available) = True Then

                    res = Send_eCMD_Get_Set_RC1_IP(i, GetSet_Values.Get_Link_Status)

                    If res = True Then
                        ' The three change flags are cleared before handling, so each change
                        ' triggers the MAC read and status update only once.
                        If RENBELIX_Status(i).Ethernet.Link_Status_changed = True Or RENBELIX_Status(i).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter_changed = True Or RENBELIX_Status(i).Ethernet.Group_Nr_changed = True Then
                            RENBELIX_Status(i).Ethernet.Link_Status_changed = False
                            RENBELIX_Status(i).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter_changed = False
                            RENBELIX_Status(i).Ethernet.Group_Nr_changed = False

                            Select Case RENBELIX_Status(i).Ethernet.Link_Status
                                Case E_Ethernet_Link_Status.Idle_0
                                Case E_Ethernet_Link_Status.Disconnected_1
                                Case E_Ethernet_Link_Status.Connected_2
                            End Select

                            ' Only this flag is set inside the loop, so the network list is
                            ' rebuilt at most once per poll however many devices changed.
                            Link_Status_chang = True

                            'Read the MAC Address from the RENBELIX
                            Send_eCMD_ReadMAC(i)

                            Set_RENBELIX_Status(i)
                            Debug.WriteLine("Link Status: " & RENBELIX_Status(i).Ethernet.Link_Status)

                        End If
                    End If
                End If
            Next

            If Link_Status_chang = True Then
                W_Network.Create_Network_List_from_Scratch(False)
            End If

        End If
        Call_from_Timer__Link_Status = res

    End Function

    ''' <summary>
    ''' The master slot's ID, group and model become the reference values. Each device is marked as
    ''' a group-control member if it matches them, the members are counted, and group control is
    ''' switched off when there are fewer than two.
    ''' </summary>
    Public Sub Get_Number_of_Group_Members()

        Dim i As Integer

        ' A G_MasterRENBELIX of -1 or less means no master is selected, so the reference values
        ' are reset.
        If (G_LAN_Group_Control = True And G_MasterRENBELIX > -1) Then
            G_LAN_Group_Control_ID = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_ID
            G_LAN_Group_Control_Group = RENBELIX_Status(G_MasterRENBELIX).Ethernet.Group_Nr
            G_LAN_Group_Control_RENBELIX_Model_Nr = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr
        Else
            G_LAN_Group_Control_ID = 0
            G_LAN_Group_Control_Group = 0
            G_LAN_Group_Control_RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
        End If

        Dim Group_Members_cnt As Integer

        For i = 0 To G_NrOfConnectedDSCs - 1

            ' A device counts only if its ID and model match the master's, its version is at least
            ' 1.4, USB or LAN is available, and it is in the master's group or has no LAN flag.
            ' For example, with master ID 3 and group 2, an ID-3 device at version 1.3 is
            ' excluded. The master itself qualifies under the same test.
            RENBELIX_Status(i).Ethernet.Group_Control = IIf((RENBELIX_Status(i).RENBELIX_ID = G_LAN_Group_Control_ID) And (RENBELIX_Status(i).Application_Version_double >= 1.4) And (RENBELIX_Status(i).RENBELIX_Model_Nr = G_LAN_Group_Control_RENBELIX_Model_Nr) And
                                                       ((RENBELIX_Status(i).Ethernet.Group_Nr = G_LAN_Group_Control_Group) Or (RENBELIX_Status(i).d_Bit_LAN_is_available = False)) And (Either_USB_or_LAN_isAvailable(i) = True), True, False)


            If RENBELIX_Status(i).Ethernet.Group_Control = True Then
                Group_Members_cnt += 1
            End If

        Next

        G_LAN_Group_Control_Counter = Group_Members_cnt
        ' With a count of 1, typically the master alone, group control is turned off, since at
        ' least two members are needed.
        If Not (G_LAN_Group_Control_Counter > 1) Then
            G_LAN_Group_Control = False
        End If

        ' The checkbox is enabled on every call, whatever the member count turned out to be.
        W_Network.CB_Group_Control.Enabled = True

    End Sub

#End Region

End Module
