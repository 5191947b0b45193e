''' <summary>
''' A dialog for choosing the local IPv4 address, subnet mask and base port used for LAN traffic.
''' Init_Network copies the shared network globals into the text boxes and snapshots the IP and
''' network status, so Cancel_Dialog can roll them back. Picking an address from the context menu,
''' which opens when the mouse enters the IP box, runs New_IP_Selected. That re-checks the adapters
''' with Verify_IP, refreshes this dialog and the main network window through Set_Status, and
''' resends the IP to USB-available devices. OK commits the subnet mask and base port, and starts a
''' LAN device check-out only if one of them changed.
''' </summary>
Public Class myDialog_Network
    Inherits MyDialog
    ''' <summary>
    ''' Set_Status resets this and recomputes it. It ends True only when the IP box holds an address
    ''' and the status is Same_Network_found or Same_and_Another_Network_found.
    ''' </summary>
    Public G_Scan_enabled As Boolean
    ''' <summary>
    ''' Set by Init_Network and read back by Cancel_Dialog to undo any IP chosen while the dialog
    ''' was open.
    ''' </summary>
    Dim G_IP_address_string_old As String
    Public Used_IP_found As Boolean
    ''' <summary>
    ''' Get_IP_Addresses sets this to True whenever a scan flips Used_IP_found; nothing in this
    ''' class sets it back.
    ''' </summary>
    Public Used_IP_found_changed As Boolean

    ''' <summary>
    ''' Characters accepted by the base port box.
    ''' </summary>
    Const Vorgabe As String = "0123456789"
    ''' <summary>
    ''' Characters accepted by the IP and subnet boxes; the dot is allowed but the layout is not
    ''' checked here.
    ''' </summary>
    Const Vorgabe2 As String = "0123456789."
    ''' <summary>
    ''' Holds the subnet text from when the box gained focus, so an invalid entry can be reverted on
    ''' Leave.
    ''' </summary>
    Dim Old_SN_Address As String
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent() ' Component initialisieren
    End Sub

    '-------------------------------------------------------------------------------
    'INITIALIZE FORM
    '--------------------------------------------------------------------------------

    Private Sub Cancel_Dialog()
        ' The comparison must come before the restore below, which makes the two strings equal.
        Dim ip_changed As Boolean = G_IP_address_string <> G_IP_address_string_old
        ' The status is restored before Set_Status so the shown text matches the snapshot rather
        ' than the last Verify_IP result.
        W_Network_Funktionen.Status_Network = W_Network_Funktionen.Status_Network_Old
        TB_IP.Text = G_IP_address_string_old
        G_IP_address_string = G_IP_address_string_old
        Set_Status()
        ' The main window and the devices are touched only if the IP was really changed while the
        ' dialog was open.
        If ip_changed Then
            W_Network.Set_all_Info()
            W_Network.Resize_Network_List()

            For i As Integer = 0 To G_NrOfConnectedDSCs - 1
                ' An empty restored IP is never sent to a device.
                If RENBELIX_Status(i).USB_isAvailable And G_IP_address_string <> "" Then Send_eCMD_Get_Set_RC1_IP(i, GetSet_Values.Set_Values)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Escape takes the same rollback path as the Cancel button.
    ''' </summary>
    Private Sub myDialog_Network_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Cancel_Dialog()
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click, OK.Click
        If sender Is Me.Cancel Then
            Cancel_Dialog()
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ElseIf sender Is Me.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Dim changed As Boolean
            ' Only the OK path commits the subnet mask and base port; Cancel leaves both globals
            ' untouched.
            If G_Subnet_Mask_string <> TB_SN.Text Then
                G_Subnet_Mask_string = TB_SN.Text
                changed = True
            End If
            If G_Base_Port <> TB_Base_Port.Text Then
                G_Base_Port = TB_Base_Port.Text
                ' The derived ports are recomputed from the new base port before the LAN check-out
                ' below uses them.
                L_Ethernet.Set_Ports_via_Base_Port_and_Group_Nr()
                changed = True
            End If

            If changed = True Then
                W_Network.CheckOut_LAN_Devices(-1)
            End If
        End If
    End Sub

    Public Function Check_Used_IP() As Boolean
        ' The flag is cleared and the display refreshed only if Verify_IP reported a status
        ' change; the function returns True either way.
        If Verify_IP() Then
            Status_Network_changed = False
            Call Set_Status()
        End If
        Return True
    End Function

    Public Function Get_NetworkInterface_ID() As String
        Dim networkInterfaces As System.Net.NetworkInformation.NetworkInterface()

        Get_NetworkInterface_ID = ""

        '---------------Diagnostics---------------------------------------------------
        networkInterfaces = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        For Each networkIntf As System.Net.NetworkInformation.NetworkInterface In networkInterfaces

            For Each unicastIPAddressInformation As System.Net.NetworkInformation.UnicastIPAddressInformation In networkIntf.GetIPProperties.UnicastAddresses

                If unicastIPAddressInformation.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then

                    If unicastIPAddressInformation.Address.ToString = "127.0.0.1" Then
                        Get_NetworkInterface_ID = networkIntf.Id

                    End If

                End If

            Next

        Next

    End Function

    Public Function Get_IP_Addresses(ByVal L_ContextMenuStrip As System.Windows.Forms.ContextMenuStrip) As Boolean

        Dim networkInterfaces As System.Net.NetworkInformation.NetworkInterface()

        Dim Description, Status As String
        Dim Used_IP_found_old As Boolean
        Dim Valid_Network_Counter As Byte
        Used_IP_found_old = Used_IP_found
        ' The menu is rebuilt from scratch on each call; passing Nothing runs the scan without
        ' touching any menu.
        If Not IsNothing(L_ContextMenuStrip) Then L_ContextMenuStrip.Items.Clear()

        Used_IP_found = False
        '---------------Diagnostics---------------------------------------------------
        networkInterfaces = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        For Each networkIntf As System.Net.NetworkInformation.NetworkInterface In networkInterfaces
            Description = networkIntf.Description
            ' Any state other than Down, such as Testing or Dormant, counts as Up here.
            Status = IIf(networkIntf.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Down, "Down", "Up")

            For Each unicastIPAddressInformation As System.Net.NetworkInformation.UnicastIPAddressInformation In networkIntf.GetIPProperties.UnicastAddresses


                If unicastIPAddressInformation.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then

                    If Status = "Up" Then
                        If Not unicastIPAddressInformation.Address.ToString = "127.0.0.1" Then
                            ' The selected address is left out of the menu and only sets
                            ' Used_IP_found. Each other address is listed as "address -
                            ' description", which New_IP_Selected later splits at the first space.
                            If Not unicastIPAddressInformation.Address.ToString = G_IP_address_string Then
                                If Not IsNothing(L_ContextMenuStrip) Then L_ContextMenuStrip.Items.Add(unicastIPAddressInformation.Address.ToString + " - " + Description)
                            Else
                                Used_IP_found = True
                            End If
                        End If
                        Valid_Network_Counter += 1
                    End If
                End If

            Next
        Next
        If Not Used_IP_found = Used_IP_found_old Then Used_IP_found_changed = True
        ' The item count becomes a Boolean: 0 gives False and 2 gives True. With no menu the
        ' function returns its default, False.
        If Not IsNothing(L_ContextMenuStrip) Then Return L_ContextMenuStrip.Items.Count
    End Function


    ''' <summary>
    ''' Unlike Get_IP_Addresses, this check counts only interfaces whose state is exactly Up.
    ''' </summary>
    Public Function Verify_IP()

        Dim old_Network As W_Network_Funktionen.E_NetworkStatus
        Dim networkInterfaces As System.Net.NetworkInformation.NetworkInterface()
        old_Network = W_Network_Funktionen.Status_Network
        Dim foundorg As Boolean
        Dim foundother As Boolean

        networkInterfaces = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        For Each networkIntf As System.Net.NetworkInformation.NetworkInterface In networkInterfaces
            If networkIntf.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up Then
                For Each unicastIPAddressInformation As System.Net.NetworkInformation.UnicastIPAddressInformation In networkIntf.GetIPProperties.UnicastAddresses
                    If unicastIPAddressInformation.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                        If unicastIPAddressInformation.Address.ToString = W_Network_Funktionen.G_IP_address_string Then
                            foundorg = True
                        ElseIf Not unicastIPAddressInformation.Address.ToString = "127.0.0.1" Then
                            foundother = True
                        End If
                    End If
                Next
            End If
        Next

        If foundorg And foundother Then
            Status_Network = W_Network_Funktionen.E_NetworkStatus.Same_and_Another_Network_found
        ElseIf foundorg Then
            Status_Network = W_Network_Funktionen.E_NetworkStatus.Same_Network_found
        ElseIf foundother Then
            Status_Network = W_Network_Funktionen.E_NetworkStatus.Another_Network_found
        Else
            Status_Network = W_Network_Funktionen.E_NetworkStatus.No_Network_found
        End If

        'If a verification has changed the network status:
        If Not old_Network = Status_Network Then Status_Network_changed = True
        ' Only this method sets the flag, and only to True, so a True from an earlier change is
        ' returned again here.
        Return Status_Network_changed

    End Function


    Public Sub New_IP_Selected(ByVal selection As String)
        'get only IP
        TB_IP.Text = Strings.Left(selection, InStr(selection, " ") - 1)
        G_IP_address_string = TB_IP.Text
        ' Verify_IP must run first, because Set_Status reads the Status_Network value it writes.
        Verify_IP()
        Set_Status()

        W_Network.Set_all_Info()
        W_Network.Resize_Network_List()

        For i As Integer = 0 To G_NrOfConnectedDSCs - 1
            ' The new IP goes to every device index below G_NrOfConnectedDSCs whose USB is
            ' available.
            If RENBELIX_Status(i).USB_isAvailable Then Send_eCMD_Get_Set_RC1_IP(i, GetSet_Values.Set_Values)
        Next
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles CMS_all_available_IPs.ItemClicked
        New_IP_Selected(e.ClickedItem.ToString)
    End Sub

    Private Sub TB_IP_MouseEnter(sender As Object, e As EventArgs) Handles TB_IP.MouseEnter
        ' The position is late-bound through Object, and the menu is placed 20 pixels below the IP
        ' box's location.
        Dim location As Object = sender.Location
        location.y = location.y + 20
        ' The menu appears only if at least one address other than the selected one was listed.
        If Get_IP_Addresses(CMS_all_available_IPs) Then CMS_all_available_IPs.Show(Me, location)

    End Sub
    Public Sub Set_Status()
        Dim Info As String
        Dim split_margin As String
        Dim tooltipstring As String
        split_margin = "Network"
        tooltipstring = ""
        ' G_Scan_enabled is recomputed here from the current network status.
        G_Scan_enabled = False

        If TB_IP.Text = "" Or TB_IP.Text = "no IP selected" Then
            Info = "no IP selected"
        Else
            ' The main window label starts with the selected IP; an Info text is appended to it
            ' further down.
            split_margin = G_IP_address_string & ""
            Info = "no IP selected"

            Select Case Status_Network
                Case E_NetworkStatus.No_Network_found
                    Info = "No LAN IPs available!"
                Case E_NetworkStatus.Same_Network_found
                    Info = ""
                    G_Scan_enabled = True
                Case E_NetworkStatus.Another_Network_found
                    ' The singular or plural wording depends on the menu count from the last
                    ' Get_IP_Addresses call, not on a fresh scan.
                    If CMS_all_available_IPs.Items.Count > 1 Then
                        Info = "Selected IP not available! Further IPs available"
                    Else
                        Info = "Selected IP not available! Further IP available"
                    End If
                Case E_NetworkStatus.Same_and_Another_Network_found
                    If CMS_all_available_IPs.Items.Count > 1 Then
                        Info = "Further IPs available"
                    Else
                        Info = "Further IP available"
                    End If
                    G_Scan_enabled = True
            End Select
        End If


        ' All three scan-related controls on the main window are enabled or disabled together.
        W_Network.CB_Scan_List.Enabled = G_Scan_enabled
        W_Network.CB_Scan_Network.Enabled = G_Scan_enabled
        W_Network.CB_Auto_Connect.Enabled = G_Scan_enabled

        If Not G_Scan_enabled Then
            tooltipstring = "Change your IP address from Title or Menu: Utilities->Network"
        End If

        W_Network.ToolTip1.SetToolTip(W_Network.CB_Scan_List, tooltipstring)
        W_Network.ToolTip1.SetToolTip(W_Network.CB_Scan_Network, tooltipstring)
        W_Network.ToolTip1.SetToolTip(W_Network.CB_Auto_Connect, tooltipstring)


        TB_Status.Text = Info
        If Info <> "" Then split_margin = split_margin + " (" + Info + ")"
        W_Network.L_IP.Text = split_margin
        ' The IP label is shown only when RC1.G_LAN_Version is set.
        W_Network.L_IP.Visible = RC1.G_LAN_Version
        W_Network.Change_IP_width()
    End Sub

    '========================================================================
    'Initialize NetworkWindow
    '========================================================================
    Public Sub Init_Network()
        Form_Header_Text = "Network"
        Me.TB_IP.Text = W_Network_Funktionen.G_IP_address_string

        If Not IsNothing(G_Subnet_Mask_string) Then Me.TB_SN.Text = W_Network_Funktionen.G_Subnet_Mask_string
        ' The base port is filled in only when PORT_TCP_RC1_to_RENBELIX_1 is nonzero.
        If W_Network_Funktionen.PORT_TCP_RC1_to_RENBELIX_1 Then Me.TB_Base_Port.Text = G_Base_Port


        ' These snapshots are what Cancel_Dialog restores, so Init_Network must run each time
        ' before the dialog is shown.
        W_Network_Funktionen.Status_Network_Old = W_Network_Funktionen.Status_Network
        G_IP_address_string_old = W_Network_Funktionen.G_IP_address_string
    End Sub


    '------------------------------------------------------------------------------
    'Activate IPs that contain only numbers
    '---------------------------------------------------------------------------------
    Private Sub TB__KeyPress(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles TB_Base_Port.KeyPress
        ' A key other than a digit or backspace has its character replaced by Tab. Enter
        ' additionally sends a Tab keystroke, which moves focus to the next control.
        If Not Vorgabe.Contains(e.KeyChar) And e.KeyChar <> vbBack Then
            If e.KeyChar = vbCr Then SendKeys.Send("{TAB}")
            e.KeyChar = ControlChars.Tab
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the port box, but dots are also let through.
    ''' </summary>
    Private Sub TB2_KeyPress(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles TB_SN.KeyPress, TB_IP.KeyPress
        If Not Vorgabe2.Contains(e.KeyChar) And e.KeyChar <> vbBack Then
            If e.KeyChar = vbCr Then SendKeys.Send("{TAB}")
            e.KeyChar = ControlChars.Tab
        End If
    End Sub

    Private Sub TB_SN_Leave(sender As Object, e As EventArgs) Handles TB_SN.Leave
        ' This is only a starting value; TryParse overwrites it.
        Dim IP As New System.Net.IPAddress(New Byte() {0, 0, 0, 0})

        ' IPAddress.TryParse also accepts short forms such as "1" and IPv6 text, so this rejects
        ' only text it cannot parse at all.
        If (Not (System.Net.IPAddress.TryParse(TB_SN.Text, IP))) Then
            MsgBox("IP address invalid: " + TB_SN.Text)
            TB_SN.Text = Old_SN_Address
        End If
    End Sub

    Private Sub TB_SN_Enter(sender As Object, e As EventArgs) Handles TB_SN.Enter
        Old_SN_Address = TB_SN.Text
    End Sub

End Class
