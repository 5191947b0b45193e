Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Imports LANREVIO.A_Communication
Imports LANREVIO.A_Levels
Imports LANREVIO.A_HID
Imports LANREVIO.A_Debug_Funktionen
Imports LANREVIO.A_File
Imports LANREVIO.A_Colors
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_Seuerelemente
Imports LANREVIO.A_Password
Imports LANREVIO.L_Ethernet
Imports LANREVIO.L_RC1_UDP_Client
Imports LANREVIO.L_TCP_Listener
Imports LANREVIO.W_RC1_Funktionen
Imports LANREVIO.W_Network_Funktionen
Imports LANREVIO.W_Group_Control_Funktionen

''' <summary>
''' Lists each connected RENBELIX device as one row of DGV_Network_List and keeps the rows in step
''' with the shared RENBELIX_Status array, the master device and the selected group. Device state
''' reaches RENBELIX_Status from HID calls, a background scan thread and a UDP listener thread.
''' Those threads touch the grid only through the *_from_Thread wrappers, which Invoke onto the UI
''' thread, or through flags that the Windows Forms timers pick up. Create_Network_List_from_Scratch
''' rebuilds every row, Format_Row fills one row, and Set_RENBELIX_availability colors it and
''' redraws its images, mutes and volumes. User edits of ID and Name go back to the device in
''' CellValueChanged; Handle_CellValueChanged_Event is cleared around programmatic writes so they
''' are not sent again. Init_Network_List must run first, because it loads the table, sets the
''' ports, assigns P_Network_List and only then starts the listeners.
''' </summary>
Public Class W_Network

    ''' <summary>
    ''' Whitelist for the Name cell: TextBox_KeyPressNum swallows any typed character that is not in
    ''' this string, except Backspace, so a name can only contain letters, digits, space and these
    ''' punctuation marks.
    ''' </summary>
    Const Vorgabe As String = " AaBbCcDdEeFfGgHhIiJjKkLlMmNnOoPpQqRrSsTtUuVvWwXxYyZz0123456789.,;*+-#!$%&/()=?"

    ''' <summary>
    ''' Grid column indices used by the event handlers. The mute range 1..8 and the volume range
    ''' 9..16 each hold up to eight per-channel columns. MouseMove derives the mute number as index
    ''' - Column_Mute_1 + 1, so column 3 is mute 3. Column_ID and Column_Name are adjacent (20, 21),
    ''' so a single range test from ID to Name covers both editable text columns.
    ''' </summary>
    Const Column_Mute_1 As Integer = 1
    Const Column_Mute_4 As Integer = 8
    Const Column_Volume_1 As Integer = 9
    Const Column_Volume_4 As Integer = 16
    Const Column_USB As Integer = 17
    Const Column_LAN As Integer = 18
    Const Column_Group_Nr As Integer = 19
    Const Column_ID As Integer = 20
    Const Column_Name As Integer = 21
    Const Column_Model As Integer = 22
    Const Column_Status As Integer = 23
    Const Column_Info As Integer = 24
    Const Column_IP As Integer = 25
    Const column_MAC As Integer = 28

    ''' <summary>
    ''' Kept in the LAN XML setting as attribute "Pin" (W_Network_Funktionen).
    ''' </summary>
    Public Handle_CellValueChanged_Event As Boolean  'da bei Textboxen das valuechanged immer im Virtual Mode ausgeführt wird und  nicht erst am Ende mit dem Cellvalid event

    ''' <summary>
    ''' Assigned only in Init_Network_List, so it stays Nothing until that method has run.
    ''' </summary>
    Public Shared P_Network_List As W_Network  'Parent Network_List damit ich von Windows oder Threads auf alle public Funktionen direkt zugreifen kann

    Dim Font11 As New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold, GraphicsUnit.Pixel)
    Dim Font12 As New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold, GraphicsUnit.Pixel)
    Dim Font13 As New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold, GraphicsUnit.Pixel)

    ''' <summary>
    ''' Total pixel width of the visible mute and volume columns, stored by Resize_Network_List.
    ''' MouseUp uses it to shift an undocked window by exactly the width that is added or removed.
    ''' </summary>
    Dim G_Width_Mute_and_Volume As Integer  '  verstecken der Mute und Volume Spalten

    Dim Scan_List_Thread As Thread
    ''' <summary>
    ''' Handshake between the UI thread and Scan_List_Thread_Function. Ongoing is true while the
    ''' thread runs. Cancel_ongoing asks the thread to leave its query loop early. Request_Stop is
    ''' set by the thread when it ends and is read by Timer_Scan_List, which then restores the UI on
    ''' its own thread.
    ''' </summary>
    Dim Scan_List_ongoing As Boolean
    Dim Scan_List_request_Stop As Boolean
    Dim Scan_List_cancel_ongoing As Boolean
    ''' <summary>
    ''' Largest input count among devices that have a volume source, and largest channel count among
    ''' all devices. Resize_Network_List recomputes both and uses them to decide how many volume and
    ''' mute columns to show.
    ''' </summary>
    Dim MaxVol As Integer
    Dim MaxMute As Integer
    ''' <summary>
    ''' Set when the user picks another group. From then on
    ''' Is_RENBELIX_in_the_Group_and_set_Status_if_not stops marking devices as "not in same Group";
    ''' nothing in this class clears the flag again.
    ''' </summary>
    Dim RC1_Group_has_changed As Boolean

    ''' <summary>
    ''' Row under the mouse the last time the LAN column cursor was chosen. It lets MouseMove skip
    ''' recomputing while the pointer stays on one row; -1 forces a recompute.
    ''' </summary>
    Dim Last_Col_Nr As Integer
    Dim Last_Row_Nr As Integer

    ''' <summary>
    ''' Hover state written by DGV_Network_List_MouseMove and read by the mute branch of CellClick.
    ''' G_MuteNr is 1-based and is -1 when the hovered cell is not a mute the user may toggle.
    ''' </summary>
    Public G_RowNr As Integer
    Public G_RENBELIXNr As Integer
    Public G_VolumeNr As Integer
    Public G_MuteNr As Integer
    Public G_is_Encoder As Boolean

    ''' <summary>
    ''' Counts Timer_Flag_watching ticks; on every third tick it is reset and
    ''' myDialog_Network.Check_Used_IP runs.
    ''' </summary>
    Dim One_Second As Integer

    Dim IsShown As Boolean  'for the ToolTips

    Public Output_W_Main_all_F As Boolean


    ''' <summary>
    ''' Listener state for datagrams sent by the devices. The endpoint is created on IPAddress.Any
    ''' and is overwritten by each Receive with the sender's address, which the CKOT branch then
    ''' reads.
    ''' </summary>
    Public RC1_UDP_Server_Thread As Thread
    Dim IPEP_any_PORT_UDP_RENBELIX_to_RC1_3 As IPEndPoint
    Dim RC1_UDP_Server As UdpClient

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the controls already exist when the whole form is
        ' passed to Dark_MyForm.
        Dark_MyForm(Me)
    End Sub

    Public Sub Change_Dock_Form(F As Form)
        ' Forms are compared by Name. Passing a form with the same name as the current dock form
        ' changes nothing, so the window is not repositioned or brought to front.
        If My_Dock_Form.Name <> F.Name Then My_Dock_Form = F : Position_Window() : Me.BringToFront()
    End Sub

    Public Sub Show_Network(F As Form)
        ' The dock form is set before Handle_Show because Handle_Show calls Position_Window when
        ' the window is docked.
        My_Dock_Form = F
        Handle_Show()
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Applies the name first and the ID second, and the ID is sent only when the name change
    ''' succeeded; a false result means one of the two failed, and the cell of the failed step keeps
    ''' its old text. Each cell write happens with Handle_CellValueChanged_Event cleared, so
    ''' CellValueChanged does not send the value to the device a second time. An empty stored name
    ''' is shown as "-no name-", as in Set_Name2.
    ''' </summary>
    Public Function Change_RENBELIX_ID_and_Name_wo_Event(RENBELIXNr As Integer, ID As Integer, Name As String) As Boolean
        Dim result As Boolean
        Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(RENBELIXNr)
        result = HID_Change_RENBELIX_Name(RENBELIXNr, Name)
        If result Then
            Handle_CellValueChanged_Event = False
            DGV_Network_List.Rows(RowNr).Cells("C_Name").Value = IIf(RENBELIX_Status(RENBELIXNr).RENBELIX_Name = "", "-no name-", RENBELIX_Status(RENBELIXNr).RENBELIX_Name)
            Handle_CellValueChanged_Event = True
        End If
        If result Then
            result = HID_Change_RENBELIX_ID(RENBELIXNr, ID)
            If result Then
                Handle_CellValueChanged_Event = False
                DGV_Network_List.Rows(RowNr).Cells("C_ID").Value = Convert.ToString(RENBELIX_Status(RENBELIXNr).RENBELIX_ID)
                Handle_CellValueChanged_Event = True
            End If
        End If
        Return result
    End Function

    Private Sub DGV_Network_List_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV_Network_List.EditingControlShowing
        ' The grid reuses one editing TextBox for all cells, so the handler is removed before it
        ' is added; otherwise every edit session would attach one more copy and each key would be
        ' checked several times.
        Dim tb = CType(e.Control, TextBox)
        RemoveHandler tb.KeyPress, AddressOf TextBox_KeyPressNum
        AddHandler tb.KeyPress, AddressOf TextBox_KeyPressNum
    End Sub

    Private Sub TextBox_KeyPressNum(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Only the Name and ID columns are filtered; keys typed into any other editable cell, such
        ' as the IP cell that Format_Row unlocks, pass through unchanged.
        If DGV_Network_List.CurrentCell.ColumnIndex = Column_Name Then  ' Name
            If Not (Vorgabe.Contains(e.KeyChar)) And (e.KeyChar <> ControlChars.Back) Then
                e.Handled = True
            End If
        ElseIf DGV_Network_List.CurrentCell.ColumnIndex = Column_ID Then   'ID
            ' The Caps Lock warning fires on every key typed into an ID cell while Caps Lock is
            ' on, before the digit test runs.
            If My.Computer.Keyboard.CapsLock Then
                MsgBox("Caps Lock is activated!")
            End If
            ' Allowed ID keys are the digits 0 to 9, Enter (13) and Backspace (8); setting
            ' e.Handled drops any other key before the TextBox sees it.
            If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (Asc(e.KeyChar) = 13) Or (Asc(e.KeyChar) = 8) Then
            Else
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub CB_Group_Nr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBox_Group_Nr.SelectedIndexChanged
        ' SelectedIndex is 0-based and matches G_Group_Nr, so selecting the current group again
        ' does nothing. A real change sets the new group, recomputes the ports for it and checks
        ' out the LAN devices that are not in the new group. With Auto Connect on, the UDP
        ' listener is stopped and restarted so it binds to the new group's port; otherwise a list
        ' scan is started to find the devices again.
        If CBox_Group_Nr.SelectedIndex = G_Group_Nr Then  'nichts ändern weil die gleiche Group ist 
        Else
            RC1_Group_has_changed = True
            G_Group_Nr = CBox_Group_Nr.SelectedIndex
            L_Ethernet.Set_Ports_via_Base_Port_and_Group_Nr()
            CheckOut_LAN_Devices(G_Group_Nr)

            If B_Auto_Connect Then  ' mit Server
                Stop_RC1_UDP_Server_Listener()
                L_Ethernet.Set_Ports_via_Base_Port_and_Group_Nr()
                Start_RC1_UDP_Server_Listener()
            Else
                Start_Scan_List_Thread()
            End If
        End If
    End Sub

    Private Sub CBox_Group_Nr_KeyDown(sender As Object, e As KeyEventArgs) Handles CBox_Group_Nr.KeyDown
        ' Enter renames the current group's entry to "n: text". An existing "n: " prefix is
        ' removed first so it is not doubled. Example: group index 1 with "2: Stage" typed gives
        ' "Stage" and then "2: Stage" again; an empty text leaves just the number "2".
        If e.KeyCode = Keys.Enter Then
            Dim temp As String = CBox_Group_Nr.Text
            If Strings.Left(temp, 3) = (G_Group_Nr + 1) & ": " Then
                temp = Strings.Right(temp, temp.Length - 3)
            End If
            temp = IIf(temp = "", (G_Group_Nr + 1), (G_Group_Nr + 1) & ": " & temp)
            CBox_Group_Nr.Items(G_Group_Nr) = temp
            CBox_Group_Nr.Text = temp
        End If
    End Sub

    Private Sub Init_Group_Nr()
        ' Fills the combo box up to nine entries numbered 1 to 9, adding only the positions that
        ' do not exist yet, so entries already present keep their text.
        For i = 0 To 8
            If i > CBox_Group_Nr.Items.Count - 1 Then
                CBox_Group_Nr.Items.Add(i + 1)
            End If
        Next
        ' A group number outside the nine entries falls back to the first group. Because
        ' SelectedIndex then equals G_Group_Nr, the SelectedIndexChanged handler it may raise
        ' changes nothing.
        If G_Group_Nr >= 9 Then G_Group_Nr = 0
        CBox_Group_Nr.SelectedIndex = G_Group_Nr
    End Sub

    Private Sub DGV_Header_Cell()
        DGV_Network_List.Columns("C_Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DGV_Network_List.Columns("C_Member_Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub

    Public Sub Init_Network_List()
        DGV_Network_List.BackgroundColor = Dark_48_Button_Back_Enabled

        ' The flag watching timer, which handles devices removed by the UDP thread and the
        ' periodic IP check, runs only in the LAN version.
        If RC1.G_LAN_Version Then Timer_Flag_watching.Start()
        L_Group.Visible = RC1.G_LAN_Version
        CBox_Group_Nr.Visible = RC1.G_LAN_Version

        CB_Auto_Connect.Visible = RC1.G_LAN_Version
        CB_Scan_List.Visible = RC1.G_LAN_Version
        CB_Scan_Network.Visible = RC1.G_LAN_Version
        CB_Checkout_LAN.Visible = RC1.G_LAN_Version
        CB_CleanList.Visible = RC1.G_LAN_Version
        CB_Show_Log.Visible = RC1.G_LAN_Version
        CB_Group_Control.Visible = RC1.G_LAN_Version

        myDialog_Network.Get_IP_Addresses(CMS_avialable_IPs)
        ' The table is loaded before Verify_IP, Set_Status and the port setup, so those steps work
        ' on the loaded settings.
        Load_Table_XML()
        ' True means the log is hidden: Resize_Network_List hides RTB_Log while this flag is set,
        ' and the button caption reads "Show Log".
        B_Show_Log_state = True

        myDialog_Network.Verify_IP()
        myDialog_Network.Set_Status()
        ' The ports must be set from base port and group before the listeners below are started,
        ' because Start_RC1_UDP_Server_Listener binds to PORT_UDP_RENBELIX_to_RC1_3.
        L_Ethernet.Set_Ports_via_Base_Port_and_Group_Nr()
        Print_Show_or_Hide_Log()

        P_Network_List = Me
        DGV_Header_Cell()
        Resize_Network_List()
        Init_Group_Nr()

        If RC1.G_LAN_Version Then
            If RC1.G_RC1_TCP_Server Then L_TCP_Listener.Start_Stop_Main_TCP_Server_Listener_Loop(True)
            If RC1.G_RC1_UDP_Server Then Start_RC1_UDP_Server_Listener()
        End If

        My_Dock_Form = RC1

    End Sub

    Public Sub Network_List_Close()
        ' The table is saved before the listeners are stopped.
        Save_Table_XML()
        L_TCP_Listener.Start_Stop_Main_TCP_Server_Listener_Loop(False)

        Stop_RC1_UDP_Server_Listener()
    End Sub

    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGV_Network_List_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Network_List.CellValueChanged
        Dim result As Boolean
        ' Programmatic writes clear Handle_CellValueChanged_Event, so only user edits reach the
        ' device; an event with no current cell is also ignored.
        If Handle_CellValueChanged_Event And Not IsNothing(DGV_Network_List.CurrentCell) Then
            Dim RowNr As Integer = DGV_Network_List.CurrentCell.RowIndex
            Dim RENBELIXNr = get_RENBELIXNr_from_RowNr(RowNr)
            ' The old ID and name are captured before the HID call overwrites them, so
            ' ID_or_Name_Changed can compare old and new values.
            Dim old_ID As String = RENBELIX_Status(RENBELIXNr).RENBELIX_ID
            Dim old_Name As String = RENBELIX_Status(RENBELIXNr).RENBELIX_Name

            If e.ColumnIndex = Column_Name Then 'Name
                DS_FT("DGV_Network_List_CellValueChanged: Name")
                ' An emptied name is replaced with "-no name-" in both the cell and the live
                ' editing TextBox, and the text is selected so the next key overwrites it;
                ' DoEvents paints the change before the name is sent.
                If DGV_Network_List.Rows(RowNr).Cells(Column_Name).Value = "" Then
                    DGV_Network_List.Rows(RowNr).Cells(Column_Name).Value = "-no name-"
                    Dim tb As TextBox = DGV_Network_List.EditingControl
                    tb.Text = "-no name-"
                    tb.SelectAll()
                    Application.DoEvents()
                End If
                HID_Change_RENBELIX_Name(RowNr, DGV_Network_List.Rows(RowNr).Cells(Column_Name).Value)
                ID_or_Name_Changed(RENBELIXNr, old_ID, old_Name)
                DE_FT()
            ElseIf e.ColumnIndex = Column_ID Then 'ID
                DS_FT("DGV_Network_List_CellValueChanged: ID")
                result = HID_Change_RENBELIX_ID(RowNr, DGV_Network_List.Rows(RowNr).Cells(Column_ID).Value)
                ' When the device rejects the ID, the editing TextBox is reset to the ID still
                ' stored in RENBELIX_Status and selected, so the rejected digits are visible as
                ' undone and easy to retype.
                If result = False Then
                    Dim tb As TextBox = DGV_Network_List.EditingControl
                    tb.Text = Convert.ToString(RENBELIX_Status(RENBELIXNr).RENBELIX_ID)
                    tb.SelectAll()
                    Application.DoEvents()
                End If
                ID_or_Name_Changed(RENBELIXNr, old_ID, old_Name)
                DE_FT()
            End If
        End If
    End Sub

    Private Sub DGV_Network_List_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Network_List.CellClick
        ' A click on a header row (index below 0) is ignored. Every other click is dispatched by
        ' column, but only for devices reachable over USB or LAN; for unreachable devices only the
        ' LAN column does something, a single scan.
        Me.TopMost = True  ' Unterbindung des thread Problem 

        Dim Change As Boolean = True
        Dim is_Master As Boolean
        Dim RowNr As Integer = e.RowIndex
        If RowNr < 0 Then Exit Sub
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)

        If RENBELIX_Status(RENBELIXNr).USB_isAvailable Or RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
            If e.ColumnIndex = Column_LAN Then
                ' Clicking the LAN cell of a connected device checks it out and rebuilds the list.
                ' The checkout timer later turns the transient status text into a final one.
                If RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                    L_Ethernet.CheckOut_single_LAN_Device(RENBELIXNr)
                    Create_Network_List_from_Scratch()
                    Timer_Checkout_LAN_enable()
                Else
                    ' A device that is not on LAN is scanned only when it has a known IP address
                    ' and Reply_from_Application is set.
                    If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String) And Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                        If RENBELIX_Status(RENBELIXNr).Reply_from_Application Then
                            Scan_Single_Lan(RowNr)
                            Timer_Checkout_LAN_enable()
                        End If
                    End If
                End If
            ElseIf e.ColumnIndex = Column_Model Or e.ColumnIndex = Column_Status Or e.ColumnIndex = column_MAC Then
                ' is_Master is True when the clicked row is not the current master, meaning the
                ' click moves the master role to this row; clicking the current master changes
                ' nothing.
                is_Master = IIf(RowNr = G_MasterRENBELIX, False, True)
                ' Outside the expert menu and while remote control is off, the user must confirm
                ' discarding the current setup first; any answer other than OK cancels the switch.
                If Not RC1.Menu_Utilities_ExpertMenu.Checked And Not G_RemoteControlOn_F And is_Master Then
                    If CurrentSetupModified_FlagHandle() <> DialogResult.OK Then Change = False
                End If
                If Change Then
                    If is_Master Then
                        HID_Change_Master(RowNr)
                        Me.DGV_Network_List.CurrentCell = Nothing
                    End If
                End If
                ' After a confirmed switch in this mode, the default preset is loaded into the
                ' main graph and the modified flag is cleared, so the new master starts from a
                ' clean setup.
                If Change And Not RC1.Menu_Utilities_ExpertMenu.Checked And Not G_RemoteControlOn_F And is_Master Then
                    Init__Default_Preset()
                    Preset_to_Array__fix_to_Main_Graph(0)
                    Clear_SettingsModified_F()
                End If
            ElseIf e.ColumnIndex = Column_ID Or e.ColumnIndex = Column_Name Then  'ID or Name
                ' Clicking ID or Name first reads that value from the device, with byte 5 of the
                ' output buffer set to 2 and the password check skipped. A failed read ends the
                ' click. If the device is still locked, a successful password entry rebuilds the
                ' list so Set_ID and Set_Name2 make the cells editable.
                MyOutputReportBuffer(5) = 2
                Dim Com As Integer
                Dim result As Boolean
                Dim old_PW As Boolean = RENBELIX_Status(RENBELIXNr).Password_is_unlocked
                Com = IIf(e.ColumnIndex = Column_ID, Commands.eCMD_GetSetID, Commands.eCMD_GetSetName)
                result = HID_Send_Command_and_Receive_with_Timeout(Com, RowNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                If Not result Then
                    Exit Sub
                Else
                    If Not RENBELIX_Status(RENBELIXNr).Password_is_unlocked Then
                        If Handle_Password(e_Password.Verify, RowNr, True) Then Create_Network_List_from_Scratch()
                    End If
                End If
            ElseIf e.ColumnIndex >= Column_Mute_1 And e.ColumnIndex <= Column_Mute_4 Then
                ' The mute number comes from the hover state that MouseMove stored, not from e; -1
                ' means the hovered cell is not a toggleable mute. In both branches the changed
                ' flag is set so Set_Mutes redraws just that icon.
                If G_MuteNr > -1 Then
                    If G_is_Encoder Then
                        ' Encoder devices store mutes per input: the flag is inverted, sent with
                        ' Set_Encoder_Mute and then stored in RENBELIX_Status.
                        Dim Status As Boolean = Not RENBELIX_Status(G_RENBELIXNr).Volume_Encoder_Mute(G_MuteNr)
                        Set_Encoder_Mute(G_RENBELIXNr, G_MuteNr, Status)
                        RENBELIX_Status(G_RENBELIXNr).Volume_Encoder_Mute(G_MuteNr) = Status
                        RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(G_MuteNr) = True
                        Set_Mutes(RENBELIXNr)
                        If G_RENBELIXNr = G_MasterRENBELIX And G_RemoteControlOn_F Then
                            RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, True)
                        End If

                    Else
                        ' Other devices store mutes per channel. The icon is drawn and painted
                        ' (DoEvents) before the DoMute command is sent, with byte 5 set to 3 and
                        ' byte 6 holding the 0-based channel, so mute 1 is sent as 0.
                        Dim Status As Boolean = Not RENBELIX_Status(G_RENBELIXNr).Ch_Mute(G_MuteNr)
                        RENBELIX_Status(G_RENBELIXNr).Ch_Mute(G_MuteNr) = Status
                        RENBELIX_Status(G_RENBELIXNr).RENBELIX_Mute_changed(G_MuteNr) = True
                        Set_Mutes(RENBELIXNr)
                        System.Windows.Forms.Application.DoEvents()
                        MyOutputReportBuffer(5) = 3
                        MyOutputReportBuffer(6) = G_MuteNr - 1
                        HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_DoMute, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                        ' When the master is under remote control, the new state is mirrored into
                        ' preset 0, the main graph array, the overview and, if open, the channel
                        ' gain window, so the other views agree with the grid.
                        If G_RENBELIXNr = G_MasterRENBELIX And G_RemoteControlOn_F Then
                            Preset(0).Ch(G_MuteNr).Channel_OnOff = Status
                            Main_Graph_AoA.Array_Ch_GainPhase(G_MuteNr).Channel_OnOff = Status
                            RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, True)
                            If SW_Ch_Gain_Mute_Phase.Visible Then
                                SW_Ch_Gain_Mute_Phase.Open(Main_Graph_AoA.Array_Ch_GainPhase(Global_2_InputOrChannel_Nr))
                            End If
                            CheckMute()
                        End If
                    End If
                End If
            End If
        Else
            If e.ColumnIndex = Column_LAN Then
                Scan_Single_Lan(RowNr)
            End If
        End If
    End Sub

    Private Sub DGV_Network_List_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_Network_List.MouseMove
        ' Each mouse move hit-tests the grid and stores row, device and mute under the pointer for
        ' CellClick. A location of (0,0) counts as empty and is skipped.
        If e.Location.IsEmpty Then Exit Sub
        Dim htInfo As DataGridView.HitTestInfo
        Dim Flag_IBeam As Boolean
        htInfo = DGV_Network_List.HitTest(e.X, e.Y)
        G_RowNr = htInfo.RowIndex
        G_RENBELIXNr = get_RENBELIXNr_from_RowNr(htInfo.RowIndex)
        G_VolumeNr = -1
        G_is_Encoder = False
        ' The encoder flag is read only for a valid device number; outside any row it stays False.
        If G_RENBELIXNr >= 0 Then
            Dim NrOfIN As Integer = RENBELIX_Status(G_RENBELIXNr).NrOfIn
            Dim NrOfCh As Integer = RENBELIX_Status(G_RENBELIXNr).NrOfCh
            G_is_Encoder = RENBELIX_Status(G_RENBELIXNr).d_bit_Encoder_Volume
        End If


        If (G_RowNr >= 0) AndAlso (htInfo.ColumnIndex >= Column_ID) AndAlso (htInfo.ColumnIndex <= Column_Name) Then

            DGV_Network_List.Cursor = Cursors.IBeam

        ElseIf (G_RowNr >= 0) AndAlso (htInfo.ColumnIndex = Column_LAN) Then
            ' The LAN cursor is recomputed only when the pointer enters another row: a hand when
            ' the device has LAN hardware, the default arrow otherwise.
            If Not Last_Row_Nr = htInfo.RowIndex Then
                Last_Row_Nr = htInfo.RowIndex
                If RENBELIX_Status(G_RENBELIXNr).d_Bit_LAN_is_available Then
                    DGV_Network_List.Cursor = Cursors.Hand
                Else
                    DGV_Network_List.Cursor = Cursors.Default
                End If
            End If

        ElseIf (G_RowNr >= 0) AndAlso (htInfo.ColumnIndex >= Column_Mute_1) AndAlso (htInfo.ColumnIndex <= Column_Mute_4) Then
            ' The mute number follows the column; for example column 5 gives mute 5. Encoder
            ' devices accept it if it is within NrOfIn and that input's encoder is not locked;
            ' other devices accept it if it is within NrOfCh. On a 4-channel device, column 6
            ' gives 6 > 4, so G_MuteNr becomes -1, the cursor stays default and a click does
            ' nothing.
            Dim MuteNr As Integer = htInfo.ColumnIndex - Column_Mute_1 + 1
            If G_is_Encoder Then
                If MuteNr <= RENBELIX_Status(G_RENBELIXNr).NrOfIn Then
                    Flag_IBeam = Not RENBELIX_Status(G_RENBELIXNr).Volume_Encoder_Combine(MuteNr) = Combine_e.e_EncVol_locked
                End If
            Else
                Flag_IBeam = MuteNr <= RENBELIX_Status(G_RENBELIXNr).NrOfCh
            End If


            G_MuteNr = IIf(Flag_IBeam <> False, MuteNr, -1)
            DGV_Network_List.Cursor = IIf(Flag_IBeam <> False, Cursors.Hand, Cursors.Default)

        ElseIf (G_RowNr >= 0) AndAlso (htInfo.ColumnIndex >= Column_Volume_1) AndAlso (htInfo.ColumnIndex <= Column_Volume_4) Then

        Else
            ' Leaving all handled areas resets Last_Row_Nr, so returning to a LAN cell recomputes
            ' its cursor even on the same row.
            DGV_Network_List.Cursor = Cursors.Default
            Last_Row_Nr = -1
        End If
    End Sub

    Private Delegate Sub Delegate_Resize_Network_List()
    Public Sub Resize_Network_List_from_Thread()
        ' Worker threads may not touch the grid. Invoke runs the resize on the UI thread and
        ' blocks the caller until it is done; on the UI thread the method is called directly.
        If DGV_Network_List.InvokeRequired Then
            Dim del As New Delegate_Resize_Network_List(AddressOf Resize_Network_List_Thread)
            DGV_Network_List.Invoke(del)
        Else
            Resize_Network_List()
        End If
    End Sub

    Private Sub Resize_Network_List_Thread()
        Resize_Network_List()
    End Sub

    Public Sub Change_IP_width()
        ' The label is sized to its measured text and right-aligned 30 pixels from the form's
        ' right edge at y = 5, so a longer address grows to the left.
        Dim Size As Size = System.Windows.Forms.TextRenderer.MeasureText(L_IP.Text, L_IP.Font)
        L_IP.Width = Size.Width
        L_IP.Location = New Point(Me.Width - Size.Width - 30, 5)
    End Sub

    Public Sub Resize_Network_List()
        ' Column_Model (22) is used as the row height and Column_Group_Nr (19) as the extra height
        ' for the grid. With 3 devices the grid is 3 × 22 + 19 = 85 pixels high; the count is
        ' capped at 10, giving at most 239, and further rows scroll.
        Dim Row_Height As Integer = Column_Model
        Dim RENBELIX_Connected As Integer = G_NrOfConnectedDSCs
        Dim MuteVolumeWidth As Integer
        Dim IPLANWidth As Integer
        Dim CompleteWidth As Integer
        Dim height As Integer

        MaxVol = 0
        MaxMute = 0
        ' Volume columns count only devices with a digital or encoder volume; mute columns count
        ' every device. Example: devices with 4 and 6 channels give MaxMute = 6, so six mute
        ' columns are shown.
        For i = 0 To G_NrOfConnectedDSCs - 1
            If RENBELIX_Status(i).Digital_Volume_available Or RENBELIX_Status(i).d_bit_Encoder_Volume Then
                If MaxVol < RENBELIX_Status(i).NrOfIn Then MaxVol = RENBELIX_Status(i).NrOfIn
            End If
            If MaxMute < RENBELIX_Status(i).NrOfCh Then MaxMute = RENBELIX_Status(i).NrOfCh
        Next
        If RENBELIX_Connected > 10 Then RENBELIX_Connected = 10
        ' Both optional blocks are sized from the width of the first mute and first volume column,
        ' so all mute columns and all volume columns are expected to share one width each.
        Dim Width_Mute_and_Volume As Integer = MaxMute * DGV_Network_List.Columns("C_Mute1").Width + MaxVol * DGV_Network_List.Columns("C_Volume1").Width
        G_Width_Mute_and_Volume = Width_Mute_and_Volume
        ' The group column adds its width only while it is visible; Set_Group_Nr hides it during
        ' every Format_Row.
        Dim Width_DGV = DGV_Network_List.Columns("C_USB").Width + DGV_Network_List.Columns("C_LAN").Width +
                        IIf(DGV_Network_List.Columns("C_Group_Nr").Visible, DGV_Network_List.Columns("C_Group_Nr").Width, 0) +
                        DGV_Network_List.Columns("C_ID").Width + DGV_Network_List.Columns("C_Name").Width +
                        DGV_Network_List.Columns("C_Model").Width + DGV_Network_List.Columns("C_Member_Status").Width +
                        DGV_Network_List.Columns("C_Info").Width
        Dim Width_IP_and_MAC As Integer = DGV_Network_List.Columns("C_IP").Width + DGV_Network_List.Columns("C_MAC").Width
        CompleteWidth = Width_DGV
        If B_Mute_and_Volume_state Then
            CompleteWidth += Width_Mute_and_Volume
            MuteVolumeWidth += Width_Mute_and_Volume
        End If
        If B_IP_and_MAC_state Then
            CompleteWidth += Width_IP_and_MAC
            IPLANWidth += Width_IP_and_MAC
        End If
        DGV_Network_List.Size = New Size(CompleteWidth, (RENBELIX_Connected * Column_Model) + Column_Group_Nr)

        RTB_Log.Location = New Point(RTB_Log.Location.X, DGV_Network_List.Location.Y + DGV_Network_List.Height + 6)
        RTB_Log.Size = New Size(CompleteWidth - L_Log.Width, RTB_Log.Height)

        L_Log.Location = New Point(L_Log.Location.X, DGV_Network_List.Location.Y + DGV_Network_List.Height + 6)
        CB_Clear.Location = New Point(CB_Clear.Location.X, L_Log.Location.Y + L_Log.Height + 5)

        ' The log controls are shown when B_Show_Log_state is False, matching the inverted meaning
        ' of that flag.
        RTB_Log.Visible = Not B_Show_Log_state
        L_Log.Visible = Not B_Show_Log_state
        CB_Clear.Visible = Not B_Show_Log_state

        CompleteWidth += 12
        ' The form height adds a 31-pixel top, the button row, the grid, the log and 5-pixel gaps.
        ' Example: buttons 23, grid 85, log 100 gives 31 + 23 + 5 + 85 + 5 + 100 + 5 = 254, or 154
        ' while the log is hidden.
        height = 31 + CB_Scan_List.Height + 5 + DGV_Network_List.Height + 5 + RTB_Log.Size.Height + 5
        If B_Show_Log_state Then height -= RTB_Log.Size.Height
        Size = New Size(CompleteWidth, height)
        MyForm_Size = Size
        Change_IP_width()
        B_IP_and_MAC.Location = New Point(CompleteWidth - 40, B_IP_and_MAC.Location.Y)
        ' Columns beyond MaxVol or MaxMute are hidden whatever the toggle says; columns within the
        ' count follow the Mute and Volume toggle.
        For i = 1 To 8
            If i <= MaxVol Then
                DGV_Network_List.Columns("C_Volume" & i).Visible = B_Mute_and_Volume_state
            Else
                DGV_Network_List.Columns("C_Volume" & i).Visible = False
            End If
        Next
        For i = 1 To 8
            If i <= MaxMute Then
                DGV_Network_List.Columns("C_Mute" & i).Visible = B_Mute_and_Volume_state
            Else
                DGV_Network_List.Columns("C_Mute" & i).Visible = False
            End If
        Next

        DGV_Network_List.Columns("C_IP").Visible = B_IP_and_MAC_state
        DGV_Network_List.Columns("C_MAC").Visible = B_IP_and_MAC_state

        ' A docked window is repositioned because its size has just changed.
        If L_Dock Then Position_Window()
        Invalidate()   'Form neu einfärben weil DGV Group_Nr weg ist

    End Sub


    Private Sub Init_Row_Colors(RowNr As Integer)
        ' The row index is stored as text in C_RENBELIXNr. ID and Name get the same selection
        ' color as their background, so a selected editable cell does not change color.
        DGV_Network_List.Rows(RowNr).Cells("C_RENBELIXNr").Value = Convert.ToString(RowNr)
        For i = 1 To 8
            DGV_Network_List.Rows(RowNr).Cells("C_Mute" & i).Style.BackColor = N_Color_Back
        Next
        For i = 1 To 8
            DGV_Network_List.Rows(RowNr).Cells("C_Volume" & i).Style.ForeColor = IIf(Is_Dark_Mode, Dark_220, Color.Black)
            DGV_Network_List.Rows(RowNr).Cells("C_Volume" & i).Style.BackColor = N_Color_Back
        Next
        DGV_Network_List.Rows(RowNr).Cells("C_USB").Style.BackColor = N_Color_Back
        DGV_Network_List.Rows(RowNr).Cells("C_LAN").Style.BackColor = N_Color_Back

        DGV_Network_List.Rows(RowNr).Cells("C_Group_Nr").Style.BackColor = N_Color_Back
        DGV_Network_List.Rows(RowNr).Cells("C_Group_Nr").Style.SelectionBackColor = Color.White

        DGV_Network_List.Rows(RowNr).Cells("C_ID").Style.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
        DGV_Network_List.Rows(RowNr).Cells("C_ID").Style.SelectionBackColor = Dark_59_Button_Back_Enabled_Mouse_Over

        DGV_Network_List.Rows(RowNr).Cells("C_Name").Style.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
        DGV_Network_List.Rows(RowNr).Cells("C_Name").Style.SelectionBackColor = Dark_59_Button_Back_Enabled_Mouse_Over
    End Sub

    Private Sub Columns_Mute_single(RowNr As Integer, ChNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        If ChNr <= RENBELIX_Status(RENBELIXNr).NrOfCh And Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
            DGV_Network_List.Rows(RowNr).Cells("C_Mute" & ChNr).Value = My.Resources.Blank_Image
        Else
            DGV_Network_List.Rows(RowNr).Cells("C_Mute" & ChNr).Value = My.Resources.Blank_Image
        End If
    End Sub

    Public Sub Set_Log(text As String)
        ' DateTime.Now is turned into text with the current culture's format. The new line is put
        ' in front, so the newest entry is at the top of the log, and the same line goes to the
        ' debug output.
        Dim datum As String = DateTime.Now
        RTB_Log.Text = datum & "   " & text & vbNewLine & RTB_Log.Text
        Debug.WriteLine(datum & "   " & text)
    End Sub


    Private Sub Set_USB_and_LAN_Image(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)

        Try
            If RowNr = -1 Then RowNr = get_RowNr_from_RENBELIXNr(RENBELIXNr)

            ' USB shows the On image when the device answers over USB, otherwise Off.
            If RENBELIX_Status(RENBELIXNr).USB_isAvailable Then
                DGV_Network_List.Rows(RowNr).Cells("C_USB").Value = My.Resources.New_USB_LAN_On
            Else
                DGV_Network_List.Rows(RowNr).Cells("C_USB").Value = My.Resources.New_USB_LAN_Off
            End If

            ' For a device on LAN, Link_Status 1 draws the Off image with a scan hint, and any
            ' other value the On image with a checkout hint. A device not on LAN but with LAN
            ' hardware shows Off; one without LAN hardware shows an empty image and no tooltip.
            ' Any exception is swallowed, which can leave the row's images only partly updated.
            If RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                If Not (RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status = 1) Then     'LAN ist verfügbar 
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").Value = My.Resources.New_USB_LAN_On
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").ToolTipText = "click to check out"
                Else
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").Value = My.Resources.New_USB_LAN_Off   'Abstecker
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").ToolTipText = "click to scan"

                End If

            Else
                If RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available Then
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").Value = My.Resources.New_USB_LAN_Off
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").ToolTipText = "click to scan"
                Else
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").Value = My.Resources.EmptyPicture
                    DGV_Network_List.Rows(RowNr).Cells("C_LAN").ToolTipText = ""
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Public Sub Set_Mutes(RENBELIXNr As Integer, Optional init As Boolean = False)
        ' Encoder devices show one mute per input (NrOfIn), other devices one per channel
        ' (NrOfCh); positions beyond that count get a blank image. A cell is redrawn when the
        ' device is reachable and its changed flag is set, or when init forces it, and the flag is
        ' cleared once drawn, so repeated calls redraw only new changes.
        Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(RENBELIXNr)
        If RENBELIX_Status(RENBELIXNr).d_bit_Encoder_Volume Then
            For i = 1 To 8
                If i <= RENBELIX_Status(RENBELIXNr).NrOfIn Then
                    If (Either_USB_or_LAN_isAvailable(RENBELIXNr) And RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(i)) Or init Then
                        RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(i) = False
                        Dim bmp_On, bmp_Off As Bitmap
                        ' Inputs whose encoder is locked use the gray icons, matching MouseMove,
                        ' which refuses to toggle them.
                        bmp_On = IIf(RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(i) = Combine_e.e_EncVol_locked, My.Resources.New_Mute_On_Gray_15, My.Resources.New_Mute_On_15)
                        bmp_Off = IIf(RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(i) = Combine_e.e_EncVol_locked, My.Resources.New_Mute_Off_Gray_15, My.Resources.New_Mute_Off_15)
                        DGV_Network_List.Rows(RowNr).Cells("C_Mute" & i).Value = IIf(RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(i), bmp_On, bmp_Off)
                        ' The first device a scan finds is formatted before it becomes the master.
                        If G_MasterRENBELIX > -1 Then RC1.UC_Overview1.Set_OnOff_Text_And_Check(RC1.UC_Overview1.In_MuteOnOff(i), RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(i), i, Detailed_Parameter_te.e_Detailed_Param_Nothing)
                    End If
                Else
                    DGV_Network_List.Rows(RowNr).Cells("C_Mute" & i).Value = My.Resources.Blank_Image
                End If
            Next
        Else
            For i = 1 To 8
                If i <= RENBELIX_Status(RENBELIXNr).NrOfCh Then
                    If (Either_USB_or_LAN_isAvailable(RENBELIXNr) And RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(i)) Or init Then
                        RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(i) = False
                        DGV_Network_List.Rows(RowNr).Cells("C_Mute" & i).Value = IIf(RENBELIX_Status(RENBELIXNr).Ch_Mute(i), My.Resources.New_Mute_On_15, My.Resources.New_Mute_Off_15)
                    End If
                Else
                    DGV_Network_List.Rows(RowNr).Cells("C_Mute" & i).Value = My.Resources.Blank_Image
                End If
            Next
        End If
    End Sub

    Public Sub Set_Volumes(RENBELIXNr As Integer, Optional init As Boolean = False)
        ' Same changed/init rule as Set_Mutes, for inputs 1 up to NrOfIn. "0.0" and "0" are shown
        ' as "0 dB", other values as Get_Volume_dB returns them. The text is bright only while the
        ' encoder is on and that input is not locked, so a device without an encoder volume always
        ' gets the disabled color.
        Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(RENBELIXNr)
        Dim Volume As String
        For i = 1 To 8
            If i <= RENBELIX_Status(RENBELIXNr).NrOfIn Then
                If (Either_USB_or_LAN_isAvailable(RENBELIXNr) And RENBELIX_Status(RENBELIXNr).RENBELIX_Volume_changed(i)) Or init Then
                    RENBELIX_Status(RENBELIXNr).RENBELIX_Volume_changed(i) = False
                    Volume = Get_Volume_dB(RENBELIXNr, i)
                    If Volume = "0.0" Or Volume = "0" Then
                        DGV_Network_List.Rows(RowNr).Cells("C_Volume" & i).Value = "0 dB"
                    Else
                        DGV_Network_List.Rows(RowNr).Cells("C_Volume" & i).Value = Volume
                    End If
                    DGV_Network_List.Rows(RowNr).Cells("C_Volume" & i).Style.ForeColor = IIf(RENBELIX_Status(RENBELIXNr).Volume_Encoder_OnOff And Not RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(i) = Combine_e.e_EncVol_locked, Dark_220, Dark_150_Button_Fore_Disabled)
                End If
            Else
                DGV_Network_List.Rows(RowNr).Cells("C_Volume" & i).Value = ""
            End If
        Next
    End Sub
    Public Function Get_Volume_dB(RENBELIXNr As Integer, InNr As Integer) As String
        ' Encoder devices with the encoder on report one decimal, for example -12.5 as "-12.5",
        ' and -100 as "off". With the encoder off, or without an encoder, a digital volume is
        ' shown as whole dB, so -12.4 becomes "-12". A device that has an encoder but no volume
        ' source gives "--"; a device with neither gives an empty string.
        Dim Volume As String = ""
        If RENBELIX_Status(RENBELIXNr).d_bit_Encoder_Volume Then
            If RENBELIX_Status(RENBELIXNr).Volume_Encoder_OnOff Then
                If RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(InNr) = -100 Then
                    Volume = "off"
                Else
                    Volume = RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(InNr).ToString("0.0")
                End If
            ElseIf RENBELIX_Status(RENBELIXNr).Digital_Volume_available Then
                Volume = RENBELIX_Status(RENBELIXNr).Volume_Poti_dB(InNr).ToString("0")
            Else
                Volume = "--"
            End If
        ElseIf RENBELIX_Status(RENBELIXNr).Digital_Volume_available Then
            If RENBELIX_Status(RENBELIXNr).Digital_Volume_available Then
                Volume = RENBELIX_Status(RENBELIXNr).Volume_Poti_dB(InNr).ToString("0")
            Else
                Volume = "--"
            End If
        End If
        Return Volume
    End Function

    Private Sub Set_Group_Nr(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        ' The only effect is hiding the group column, which Resize_Network_List then leaves out of
        ' the grid width.
        DGV_Network_List.Columns("C_Group_Nr").Visible = False
    End Sub

    Public Sub Set_ID(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        ' A device answering from its bootloader shows an empty, read-only ID. Otherwise the ID is
        ' editable only when the device is reachable and its password is unlocked. Format_Row
        ' locks every cell first, so this call is what reopens the ID cell.
        If RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then
            DGV_Network_List.Rows(RowNr).Cells("C_ID").Value = ""
        Else
            DGV_Network_List.Rows(RowNr).Cells("C_ID").Value = Convert.ToString(IIf(Not RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader, RENBELIX_Status(RENBELIXNr).RENBELIX_ID, "-"))
        End If
        If RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Or No_USB_and_LAN_isAvailable(RENBELIXNr) Then
            DGV_Network_List.Rows(RowNr).Cells("C_ID").ReadOnly = True
        Else
            DGV_Network_List.Rows(RowNr).Cells("C_ID").ReadOnly = Not RENBELIX_Status(RENBELIXNr).Password_is_unlocked
        End If
    End Sub

    Public Sub Set_Name2(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        ' Same rules as Set_ID for the name; an empty stored name is displayed as "-no name-".
        If RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then
            DGV_Network_List.Rows(RowNr).Cells("C_Name").Value = ""
        Else
            DGV_Network_List.Rows(RowNr).Cells("C_Name").Value = IIf(RENBELIX_Status(RENBELIXNr).RENBELIX_Name = "", "-no name-", RENBELIX_Status(RENBELIXNr).RENBELIX_Name)
        End If
        If RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Or No_USB_and_LAN_isAvailable(RENBELIXNr) Then
            DGV_Network_List.Rows(RowNr).Cells("C_Name").ReadOnly = True
        Else
            DGV_Network_List.Rows(RowNr).Cells("C_Name").ReadOnly = Not RENBELIX_Status(RENBELIXNr).Password_is_unlocked
        End If
    End Sub

    Private Sub Set_Model(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        DGV_Network_List.Rows(RowNr).Cells("C_Model").Value = HID_Get_RENBELIX_Model_String(RENBELIXNr)
        ' The mismatch tooltip is written only while a project is loaded and its model number
        ' differs from the device's model number.
        If Not Project_RENBELIX_Model = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr And G_Projectloaded_F Then DGV_Network_List.Rows(RowNr).Cells("C_Model").ToolTipText = "RENBELIX Model do not match Project" & vbNewLine & "Action: Close or change Project"
    End Sub

    Private Delegate Sub Delegate_Set_Status_Thread(RowNr As Integer, Status_text As String, refresh_window As Boolean)
    Public Sub Set_Status_from_Thread(RowNr As Integer, Status_text As String, refresh_window As Boolean)
        ' Same Invoke pattern as Resize_Network_List_from_Thread; the arguments are passed as an
        ' object array in delegate order.
        If DGV_Network_List.InvokeRequired Then
            Dim del As New Delegate_Set_Status_Thread(AddressOf Set_Status_Thread)
            Dim args() As Object = {RowNr, Status_text, refresh_window}
            DGV_Network_List.Invoke(del, args)
        Else
            Set_Status_Thread(RowNr, Status_text, refresh_window)
        End If
    End Sub

    Private Sub Set_Status_Thread(RowNr As Integer, Status_text As String, refresh_window As Boolean)
        Set_Status(RowNr, Status_text, refresh_window)
    End Sub

    Private Sub Set_Status(RowNr As Integer, Optional Status_text As String = Nothing, Optional refresh_window As Boolean = False)
        ' Row numbers beyond the grid are ignored, which covers calls from threads that arrive
        ' while the list is being rebuilt. A Nothing text keeps the stored status and only
        ' redisplays it. refresh_window pumps messages so the text paints during long loops on the
        ' UI thread.
        If RowNr >= DGV_Network_List.Rows.Count Then Exit Sub
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        If Not IsNothing(Status_text) Then Set_RENBELIX_Status(RENBELIXNr, Status_text)
        DGV_Network_List.Rows(RowNr).Cells("C_Member_Status").Value = Get_RENBELIX_Status(RENBELIXNr)
        If refresh_window Then Application.DoEvents()
    End Sub

    Public Sub Set_all_Info()
        For i = 0 To DGV_Network_List.Rows.Count - 1
            Set_Info(i)
        Next
    End Sub
    Public Sub Set_Info(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)

        Dim Text = ""
        Dim Warning_Bit = My.Resources.EmptyPicture
        Dim Network_Interface As IPAddress = IPAddress.Parse("0.0.0.0")
        Dim Network_mask As IPAddress = IPAddress.Parse(G_Subnet_Mask_string)
        Dim RENBELIX As IPAddress = IPAddress.Parse("0.0.0.0")
        Dim IP As String
        ' Without a local IP address the Info cell gets an empty picture and no tooltip, because
        ' the checks below are skipped.
        If IsNothing(G_IP_address_string) Or (G_IP_address_string = "") Then
            IP = "0.0.0.0"
        Else
            IP = G_IP_address_string
        End If
        Try
            Network_Interface = Get_Broadcast_Address(IPAddress.Parse(IP), Network_mask)
        Catch ex As Exception
        End Try
        Try
            RENBELIX = Get_Broadcast_Address(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX, Network_mask)
        Catch ex As Exception
        End Try
        Try
            If IsNothing(G_IP_address_string) Or (G_IP_address_string = "") Then
            Else
                If RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                    ' A port mismatch is reported against the fixed value 13669 for devices on
                    ' LAN; a later subnet or dialog message in this method replaces this text.
                    If RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter <> 13669 Then
                        Text = "RENBELIX Port (" & CStr(RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter) & ") does not match with RC1 Port (" & 13669 & ")"
                        Warning_Bit = My.Resources.Info_Warning_18
                    End If
                End If

                If Not (RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String = "") Then        'nur beim suchen eines Module ist die IP Adresse = Nothing
                    If Not (Network_Interface.ToString = RENBELIX.ToString) Then
                        Text = "IP address not in the same subnet. Try to 'Scan Network' or 'Auto Connect'"
                        Warning_Bit = My.Resources.Info_Warning_18
                        Set_RENBELIX_Status(RENBELIXNr, "IP not in same subnet")
                    Else
                        ' In the same subnet, the dialog's status text is shown as a warning only
                        ' while scanning is disabled.
                        If myDialog_Network.G_Scan_enabled Then
                        Else
                            Text = myDialog_Network.TB_Status.Text
                            Warning_Bit = My.Resources.Info_Warning_18
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
        DGV_Network_List.Rows(RowNr).Cells("C_Info").Value = Warning_Bit
        DGV_Network_List.Rows(RowNr).Cells("C_Info").ToolTipText = Text
    End Sub

    Public Sub Group_Format_Remote_Control()
        For i = 0 To G_NrOfConnectedDSCs - 1
            ' Every device except the master is refreshed through Set_RENBELIX_availability.
            If RENBELIX_Status(i).IsMaster = False Then
                Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(i)
                Set_RENBELIX_availability(RowNr)
            End If
        Next
    End Sub

    Public Sub Set_Selected_Row_Color(RowNr As Integer)
        If RowNr > -1 Then
            Dim BC, FC As Color
            Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
            ' The foreground is dimmed for unreachable devices and white for devices under remote
            ' control.
            FC = IIf(Either_USB_or_LAN_isAvailable(RENBELIXNr), N_Color_Fore, N_Color_Fore_Disabled)
            FC = IIf(RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on, Color.White, FC)

            ' In group control mode, reachable group members are green while under remote control
            ' (dark green for the master) and steel blue shades otherwise; non-members are white.
            ' Outside that mode only the master is highlighted, in LimeGreen while under remote
            ' control.
            If G_LAN_Group_Control Then
                If Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
                    If RENBELIX_Status(RENBELIXNr).Ethernet.Group_Control Then
                        If RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on Then
                            BC = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, Color.DarkGreen, Color.LimeGreen)
                        Else
                            BC = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, Color.SteelBlue, Color.LightSteelBlue)
                            FC = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, Color.White, Color.Black)
                        End If
                    Else
                        BC = Color.White
                    End If
                End If
            Else
                If Is_Dark_Mode Then
                    BC = IIf(RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on, Color.LimeGreen, Dark_Header_Color_DarkBlue)
                    BC = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, BC, Dark_48_Button_Back_Enabled)
                Else
                    BC = IIf(RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on, Color.LimeGreen, Color.LightSteelBlue)
                    BC = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, BC, Color.White)

                End If

            End If
            DGV_Network_List.Rows(RowNr).DefaultCellStyle.BackColor = BC
            DGV_Network_List.Rows(RowNr).DefaultCellStyle.ForeColor = FC
            DGV_Network_List.Rows(RowNr).Cells("C_Model").Style.ForeColor = FC
            DGV_Network_List.Rows(RowNr).Cells("C_Member_Status").Style.ForeColor = FC
            ' IP and MAC text turns gray when the device is not on LAN or Link_Status is 1,
            ' matching the Off image in Set_USB_and_LAN_Image.
            FC = IIf(RENBELIX_Status(RENBELIXNr).LAN_isAvailable, FC, Color.Gray)
            FC = IIf(RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status <> 1, FC, Color.Gray)

            DGV_Network_List.Rows(RowNr).Cells("C_IP").Style.ForeColor = FC
            DGV_Network_List.Rows(RowNr).Cells("C_MAC").Style.ForeColor = FC
        End If
    End Sub

    Public Sub Set_RENBELIX_availability(RowNr As Integer)
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)

        ' Refreshes everything that depends on reachability for one row; rows beyond the grid are
        ' skipped. The group number is grayed when the device belongs to another group.
        If DGV_Network_List.Rows.Count > RowNr Then
            Dim FC1, FC2 As Color

            If Is_Dark_Mode Then
                FC1 = IIf(Either_USB_or_LAN_isAvailable(RENBELIXNr), N_Color_Fore, N_Color_Fore_Disabled)
            Else
                FC1 = IIf(Either_USB_or_LAN_isAvailable(RENBELIXNr), Color.Black, Color.Gray)
            End If
            If Is_Dark_Mode Then
                DGV_Network_List.Rows(RowNr).Cells("C_Group_Nr").Style.ForeColor = IIf(G_Group_Nr = RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr, FC1, N_Color_Fore_Disabled)
            Else
                DGV_Network_List.Rows(RowNr).Cells("C_Group_Nr").Style.ForeColor = IIf(G_Group_Nr = RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr, FC1, Color.Gray)
            End If

            DGV_Network_List.Rows(RowNr).Cells("C_ID").Style.ForeColor = FC1
            DGV_Network_List.Rows(RowNr).Cells("C_ID").Style.SelectionForeColor = FC1

            DGV_Network_List.Rows(RowNr).Cells("C_Name").Style.ForeColor = FC1
            DGV_Network_List.Rows(RowNr).Cells("C_Name").Style.SelectionForeColor = FC1

            Set_RENBELIX_Status(RENBELIXNr)
            Set_Selected_Row_Color(RowNr)
            Set_USB_and_LAN_Image(RowNr)
            ' init = True forces every mute and volume cell to be redrawn, whatever the changed
            ' flags say.
            Set_Mutes(RENBELIXNr, True)
            Set_Volumes(RENBELIXNr, True)

            Invalidate_Volume_Mute_changed(RENBELIXNr)
            DGV_Network_List.Rows(RowNr).Cells("C_Member_Status").Value = Get_RENBELIX_Status(RENBELIXNr)
        End If
    End Sub

    Private Delegate Sub Delegate_Row_add_Thread()
    Public Sub Format_Row_add_Thread()
        ' Same Invoke pattern as the other _from_Thread wrappers, so a worker thread can append a
        ' row.
        If DGV_Network_List.InvokeRequired Then
            Dim del As New Delegate_Row_add_Thread(AddressOf Row_add_Thread)
            DGV_Network_List.Invoke(del)
        Else
            Row_Add()
        End If
    End Sub

    Private Sub Row_add_Thread()
        Row_Add()
    End Sub

    Public Sub Row_Add()
        ' The new row is the last one. Its mute, USB, LAN and Info image cells get an empty
        ' picture so they show nothing before device data arrives.
        DGV_Network_List.Rows.Add()
        Dim RowNr As Integer = DGV_Network_List.Rows.Count - 1
        Init_Row_Colors(RowNr)
        For i As Integer = 1 To 8
            DGV_Network_List.Rows(RowNr).Cells("C_Mute" & i).Value = My.Resources.EmptyPicture
        Next
        DGV_Network_List.Rows(RowNr).Cells("C_USB").Value = My.Resources.EmptyPicture
        DGV_Network_List.Rows(RowNr).Cells("C_LAN").Value = My.Resources.EmptyPicture
        DGV_Network_List.Rows(RowNr).Cells("C_Info").Value = My.Resources.EmptyPicture
    End Sub

    Private Delegate Sub Delegate_Timer_Checkout_LAN_enable_from_Thread()
    Public Sub Timer_Checkout_LAN_enable_from_Thread()
        ' Marshals the start of the Windows Forms timer to the UI thread, where its ticks are
        ' raised.
        If DGV_Network_List.InvokeRequired Then
            Dim del As New Delegate_Timer_Checkout_LAN_enable_from_Thread(AddressOf Timer_Checkout_LAN_enable_Thread)
            DGV_Network_List.Invoke(del)
        Else
            Timer_Checkout_LAN_enable_Thread()
        End If
    End Sub
    Private Sub Timer_Checkout_LAN_enable_Thread()
        Timer_Checkout_LAN_enable()
    End Sub

    Private Delegate Sub Delegate_Format_Row_Thread(RowNr As Integer)
    Public Sub Format_Row_from_Thread(RowNr As Integer)
        ' Same Invoke pattern; the single row number is passed in the argument array.
        If DGV_Network_List.InvokeRequired Then
            Dim del As New Delegate_Format_Row_Thread(AddressOf Format_Row_Thread)
            Dim args() As Object = {RowNr}
            DGV_Network_List.Invoke(del, args)
        Else
            Format_Row_Thread(RowNr)
        End If
    End Sub
    Private Sub Format_Row_Thread(RowNr As Integer)
        Format_Row(RowNr)
    End Sub

    Public Sub Format_Row(RowNr As Integer)
        ' Rows beyond the grid are ignored. The steps run in order: lock every cell, then let
        ' Set_ID and Set_Name2 reopen ID and Name, fill Model, Info and Status, and let
        ' Set_RENBELIX_availability color the row last.
        If RowNr >= DGV_Network_List.Rows.Count Then Exit Sub
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        For Each Cell As DataGridViewCell In DGV_Network_List.Rows(RowNr).Cells : Cell.ReadOnly = True : Next   ' not the row: under Mono a read-only row keeps ID and Name from editing
        Set_Group_Nr(RowNr)
        Set_ID(RowNr)
        Set_Name2(RowNr)
        Set_Model(RowNr)
        Set_Info(RowNr)
        Set_Status(RowNr)
        Dim Temp = RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String
        ' Link_Status 2 shows "waiting for IP..." in place of the address; any other value shows
        ' the stored IP string.
        Select Case RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status
            Case Is <> 2
            Case Else
                Temp = "waiting for IP..."
        End Select
        DGV_Network_List.Rows(RowNr).Cells("C_IP").Value = Temp
        ' The IP cell is unlocked after the blanket lock above, so it stays editable.
        DGV_Network_List.Rows(RowNr).Cells("C_IP").ReadOnly = False
        DGV_Network_List.Rows(RowNr).Cells("C_MAC").Value = RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String

        Set_RENBELIX_availability(RowNr)
    End Sub

    Public Sub Create_Network_List_from_Scratch(Optional KeepRow As Boolean = False)
        Try
            ' The LAN-only buttons are shown or hidden on every rebuild.
            Dim LAN_Mode As Boolean = RC1.G_LAN_Version
            L_Group.Visible = LAN_Mode
            CBox_Group_Nr.Visible = LAN_Mode
            B_IP_and_MAC.Visible = LAN_Mode
            CB_Auto_Connect.Visible = LAN_Mode
            CB_Scan_List.Visible = LAN_Mode
            CB_Scan_Network.Visible = LAN_Mode
            CB_Checkout_LAN.Visible = LAN_Mode
            CB_CleanList.Visible = LAN_Mode
            CB_Show_Log.Visible = LAN_Mode

            Get_Number_of_Group_Members()

            ' The scroll position is read before the rows are cleared, so KeepRow can restore it
            ' afterwards.
            Dim First_Row As Integer = DGV_Network_List.FirstDisplayedScrollingRowIndex
            ' A new ID is committed from the cell: Windows refuses to clear the rows then (the Catch takes it),
            ' Mono clears them and fails in its EndEdit.
            If DGV_Network_List.IsCurrentCellInEditMode Then Exit Try
            DGV_Network_List.Rows.Clear()

            If G_NrOfConnectedDSCs >= 1 Then
                For i = 0 To G_NrOfConnectedDSCs - 1
                    Handle_CellValueChanged_Event = False   'da in der init ein 'Format_Status' gemacht wird, bei Achivierung über Handle_CellValueChanged_Event
                    ' muss das Handle_CellValueChanged_Event = True deaktiviert werden wenn es in dieser Init auf True gesetzt wird
                    DGV_Network_List.Rows.Add()
                    Init_Row_Colors(i)
                    Format_Row(i)
                    Handle_CellValueChanged_Event = True
                Next
                ' Selecting a cell and then clearing the selection and current cell leaves the
                ' rebuilt grid with no highlighted or editing cell.
                DGV_Network_List.Rows(0).Cells("C_Member_Status").Selected = True
                If KeepRow Then DGV_Network_List.FirstDisplayedScrollingRowIndex = First_Row
                DGV_Network_List.ClearSelection()
                DGV_Network_List.CurrentCell = Nothing
            End If
            ' The resize runs after the rebuild because the column and height rules depend on the
            ' new device counts.
            Resize_Network_List()
            Invalidate()

        Catch ex As Exception
            ' Any exception during the rebuild is only written to the debug output, so the grid
            ' may be left partly filled.
            Debug.WriteLine("ERROR: 'Create_Network_List_from_Scratch': " & ex.Message)
        End Try
    End Sub

    Public Sub ShowMe()
        ' The selection is cleared before the form appears, so no cell is shown as highlighted or
        ' in edit mode.
        If Not Me.Visible Then
            DGV_Network_List.ClearSelection()
            DGV_Network_List.CurrentCell = Nothing
            Show(True)
        End If
    End Sub

    Public Overrides Sub Handle_Show()
        ' Placement happens only when the form is hidden. Docked, it follows the dock form and
        ' remembers the position in MyForm_Location; otherwise it is placed at the top right.
        If Not Me.Visible Then
            If L_Dock Then
                Position_Window()
                Me.Location = New Point(Me.Location.X, Me.Location.Y)
                MyForm_Location = New Point(Me.Location.X, Me.Location.Y)
            Else
                Dock_Top_Right()        'Wäre besser die Details in der Funktion zu vergraben aber ich will die POSITION beim Laden eines Projektes sichern
            End If
            DGV_Network_List.ClearSelection()
            DGV_Network_List.CurrentCell = Nothing
        End If
        MyBase.Handle_Show()
    End Sub


    Private Sub DGV_Network_List_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Network_List.SelectionChanged
        ' Only ID and Name cells may stay selected; any other current cell has its highlight
        ' cleared at once.
        If Not IsNothing(DGV_Network_List.CurrentCell) Then
            If DGV_Network_List.CurrentCell.ColumnIndex <> Column_Name And DGV_Network_List.CurrentCell.ColumnIndex <> Column_ID Then
                DGV_Network_List.ClearSelection()
            End If
        End If
    End Sub


    Private Sub Timer_Scan_List_Start()
        ' DoEvents paints the gold button and "scanning..." text before the scan thread starts
        ' working.
        CB_Scan_List.BackColor = Color.Gold
        Timer_Scan_List.Start()
        CB_Scan_List.Text = "scanning..."
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Timer_Scan_List_Stop()
        ' Restores the idle look; called from the Scan_List tick once the thread has finished.
        CB_Scan_List.BackColor = Color.WhiteSmoke
        Timer_Scan_List.Stop()
        CB_Scan_List.Text = "Scan List"
        System.Windows.Forms.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Four timers share this handler and are told apart by sender.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer_Scan_List.Tick, Timer_Flag_watching.Tick, Timer_available_IPs.Tick, Timer_Checkout_LAN.Tick
        Dim RENBELIXNr As Integer, RowNr As Integer
        Dim Status As String

        If sender Is Timer_available_IPs Then
            ' Started when the mouse hovers over L_IP. The first tick shows the IP menu at the
            ' cursor, offset by the form location, and only if addresses were found in the LAN
            ' version. Later ticks hide the menu and stop the timer once the mouse has left the
            ' menu's bounds.
            If Not CMS_avialable_IPs.Visible Then
                Dim Menu_Point As Point = Cursor.Position
                Menu_Point.X -= Me.Location.X  'gefudle aber wollte keine Waste iweil das nicht stimmt
                Menu_Point.Y -= Me.Location.Y
                If myDialog_Network.Get_IP_Addresses(CMS_avialable_IPs) And RC1.G_LAN_Version Then
                    CMS_avialable_IPs.Show(Me, Menu_Point)
                End If
            Else
                Dim Menu_Pos_Mouse As Point = CMS_avialable_IPs.PointToClient(Cursor.Position)
                Dim Rec As New Rectangle(0, 0, CMS_avialable_IPs.Width, CMS_avialable_IPs.Height)
                If Rec.Contains(Menu_Pos_Mouse) = False Then
                    CMS_avialable_IPs.Hide()
                    Timer_available_IPs.Stop()
                End If
            End If
        ElseIf sender Is Timer_Scan_List Then
            ' While the thread runs, each tick swaps the button between gold and white so it
            ' blinks. When the thread sets Scan_List_request_Stop, the UI is restored here on the
            ' UI thread. After a cancel, rows still showing "scanning..." are set to "not
            ' available". The master is then chosen again and the checkout timer is started.
            If Scan_List_request_Stop Then
                Scan_List_request_Stop = False
                Timer_Scan_List_Stop()
                CBox_Group_Nr.Enabled = True
                If Scan_List_cancel_ongoing Then
                    Scan_List_cancel_ongoing = False
                    For RowNr = 0 To G_NrOfConnectedDSCs - 1
                        RENBELIXNr = get_RENBELIXNr_from_RowNr(RowNr)
                        If Get_RENBELIX_Status(RENBELIXNr) = "scanning..." Then Set_Status(RowNr, "not available", True)
                    Next
                End If
                Handle_the_Master()  ' Suche nach Master
                Timer_Checkout_LAN_enable()
            Else
                CB_Scan_List.BackColor = IIf(CB_Scan_List.BackColor = Color.WhiteSmoke, Color.Gold, Color.WhiteSmoke)

            End If
        ElseIf sender Is Timer_Flag_watching Then
            ' The timer is stopped while this tick runs and restarted after the removal and the IP
            ' check.
            Timer_Flag_watching.Stop()

            ' The UDP thread stores a device number here after a CKOT message; the removal happens
            ' on the UI thread, and -1 means nothing is pending.
            If Not (L_TCP_Listener.F_Remove_RENBELIXNr_after_TCP_Server_stop = -1) Then
                RENBELIX_Device_LAN_has_been_lost(L_TCP_Listener.F_Remove_RENBELIXNr_after_TCP_Server_stop)
                L_TCP_Listener.F_Remove_RENBELIXNr_after_TCP_Server_stop = -1
            End If

            One_Second += 1
            ' One_Second counts ticks, so Check_Used_IP runs on every third tick.
            If One_Second = 3 Then
                One_Second = 0
                myDialog_Network.Check_Used_IP()
            End If

            Timer_Flag_watching.Start()

            If G_MasterRENBELIX > -1 Then
                If Not IsNothing(RENBELIX_Status(G_MasterRENBELIX).Ethernet.RC1_TCP_Client) Then
                    Dim MyMessage(10) As Byte
                    If RENBELIX_Status(G_MasterRENBELIX).Ethernet.RC1_TCP_Client.Client.Connected = False Then
                        Dim YYY = 1
                    End If
                End If
            End If
        ElseIf sender Is Timer_Checkout_LAN Then
            ' One-shot pass: the timer disables itself, so several Timer_Checkout_LAN_enable calls
            ' before the tick still lead to a single pass. Transient texts on reachable devices
            ' become "connected", "Remote On" or "- FW Update -". The match is exact and
            ' case-sensitive, so a listed text must be written elsewhere in exactly this form.
            Timer_Checkout_LAN.Enabled = False
            For RENBELIXNr = 0 To G_NrOfConnectedDSCs - 1
                RowNr = get_RowNr_from_RENBELIXNr(RENBELIXNr)
                Status = Get_RENBELIX_Status(RENBELIXNr)
                If Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
                    If Status = "LAN not found" Or Status = "LAN checked out" Or Status = "LAN device found" Or
                       Status = "not in same Group" Or Status = "connected" Or Status = "ID & Group Control not possible" Then
                        If RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then
                            Set_RENBELIX_Status(RENBELIXNr, "- FW Update -")
                        Else
                            Set_RENBELIX_Status(RENBELIXNr, IIf(RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on, "Remote On", "connected"))
                        End If

                        DGV_Network_List.Rows(RowNr).Cells("C_Member_Status").Value = Get_RENBELIX_Status(RENBELIXNr)
                    End If
                Else
                    ' Unreachable devices that are still on LAN keep their text. Texts containing
                    ' "to other RC1" stay, and any other status is cleared.
                    If RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                        Continue For
                    ElseIf Status.Contains("to other RC1") Then
                    Else
                        Set_RENBELIX_Status(RENBELIXNr, "")
                    End If
                    DGV_Network_List.Rows(RowNr).Cells("C_Member_Status").Value = Get_RENBELIX_Status(RENBELIXNr)
                End If
            Next
        End If
    End Sub

    Public Sub Timer_Checkout_LAN_enable()
        ' Schedules one run of the Timer_Checkout_LAN branch of Timer_Tick.
        Timer_Checkout_LAN.Start()
    End Sub

    Public Function Is_RENBELIX_in_the_Group_and_set_Status_if_not(RENBELIXNr As Integer)
        Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(RENBELIXNr)
        ' A device counts as outside the group only when its group number differs, it has an IP
        ' string and the user has not changed the group in this session. Its status is then
        ' written through the thread-safe wrapper, because the scan thread calls this method.
        If Not (RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr = G_Group_Nr) And (RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String <> "") And Not RC1_Group_has_changed Then
            Set_Status_from_Thread(RowNr, "not in same Group", True)
            Return False
        Else
            Return True
        End If
    End Function

    Public Function Check_for_single_LAN_Connection_via_IP_Address(RENBELIXNr As Integer) As Boolean
        Dim result As Boolean
        Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(RENBELIXNr)

        ' The request is "GTIP" followed by the group index as a fifth byte; ReDim Preserve grows
        ' the array to indices 0..4. Example: group index 1 sends 'G','T','I','P',1.
        Dim MSG As String = "GTIP"
        Dim Send_Request_Buffer() As Byte = System.Text.Encoding.ASCII.GetBytes(MSG)
        ReDim Preserve Send_Request_Buffer(4)
        Send_Request_Buffer(4) = G_Group_Nr
        UPD_Client_Send_Message_and_Receive(RENBELIXNr, MSG, Send_Request_Buffer, eIsReceive.withReceive)    'Port wird in UPD_Client_Send_Message_and_Receive bestimmt
        ' The reply buffer filled by the send-and-receive call is handed to
        ' Integrage_RENBELIX_into_LAN_List, whose result is returned. The status and row are then
        ' refreshed through the _from_Thread wrappers, so this works from the scan thread and from
        ' the UI thread.
        result = Integrage_RENBELIX_into_LAN_List(RENBELIXNr, RC1_UDP_Client_receive_buffer)
        If RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
            If RENBELIX_Status(RENBELIXNr).Ethernet.RENBELIX_connected_to_other_RC1 Then
                Dim XXX = True
            End If
        End If
        Set_Status_from_Thread(RowNr, Nothing, True)
        Format_Row_from_Thread(RowNr)
        Return result
    End Function

#Region "Scan List Thread"

    Private Sub Scan_List_Thread_Function()
        Dim RENBELIXNr As Integer
        Dim RowNr As Integer
        Dim Status As String
        Dim result As Boolean
        ' First pass: devices in the group that have an IP and lack a TCP connection or LAN are
        ' marked "scanning..." or, outside the local subnet, "IP not the same subnet".
        For RowNr = 0 To G_NrOfConnectedDSCs - 1
            RENBELIXNr = get_RENBELIXNr_from_RowNr(RowNr)
            If Is_RENBELIX_in_the_Group_and_set_Status_if_not(RENBELIXNr) Then
                If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX) And (Not RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client_IsConnected Or Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable) Then
                    Status = IIf(is_my_IP_in_RC1_IP(RENBELIXNr), "scanning...", "IP not the same subnet")
                    Set_Status_from_Thread(RowNr, Status, True)
                End If
            End If
        Next

        ' A short pause lets the UI show the marks before the slow queries start.
        Thread.Sleep(300)

        ' Second pass: the same candidates inside the subnet are queried one at a time. Cancel is
        ' checked after each query, so a cancel takes effect once the current query has finished.
        For RowNr = 0 To G_NrOfConnectedDSCs - 1
            RENBELIXNr = get_RENBELIXNr_from_RowNr(RowNr)
            If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX) And (Not RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client_IsConnected Or Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable) Then
                If is_my_IP_in_RC1_IP(RENBELIXNr) Then
                    DS("Scan RENBELIX-Nr " & RENBELIXNr & ":")
                    result = Check_for_single_LAN_Connection_via_IP_Address(RENBELIXNr)
                    DE(result)
                    If Scan_List_cancel_ongoing Then Exit For
                End If
            End If
        Next
        ' Request_Stop hands the end of the scan to Timer_Scan_List, which restores the UI on its
        ' own thread.
        Scan_List_request_Stop = True
        Scan_List_ongoing = False
    End Sub

    Private Sub Start_Scan_List_Thread()
        ' While a cancel is pending, clicks are ignored. A click during a running scan requests a
        ' cancel instead of starting a second thread. The group box is disabled until the timer
        ' sees the thread finish.
        If Scan_List_cancel_ongoing Then Exit Sub
        CBox_Group_Nr.Enabled = False
        If Scan_List_ongoing Then
            Scan_List_cancel_ongoing = True
            CB_Scan_List.Text = "wait Scan cancelled..."
            System.Windows.Forms.Application.DoEvents()
        Else
            Scan_List_ongoing = True
            Timer_Scan_List_Start()
            Scan_List_Thread = New Thread(AddressOf Scan_List_Thread_Function)
            Scan_List_Thread.Name = "Scan_List_Thread"
            ' A background thread does not keep the process alive when the form closes.
            Scan_List_Thread.IsBackground = True
            Scan_List_Thread.Start()
        End If
    End Sub

#End Region

    Private Sub CB_Scan_Network_Click(sender As Object, e As EventArgs) Handles CB_Scan_Network.Click

        DS("Scan Network:")

        CB_Scan_Network.BackColor = Color.Gold
        System.Windows.Forms.Application.DoEvents()
        ' Without a local IP address nothing is broadcast and the button returns to its idle
        ' color.
        If String.IsNullOrEmpty(G_IP_address_string) Then
            CB_Scan_Network.BackColor = Color.WhiteSmoke
            DE(False)
            Exit Sub
        End If
        UPD_Send_Broadcast_GTIP(IPAddress.Parse(G_IP_address_string), IPAddress.Parse(G_Subnet_Mask_string))

        ' After the broadcast, devices with an IP whose RC1_UDP_Server__LACK flag was not set are
        ' marked LAN unavailable and "LAN not found". The flag is reset for each device so the
        ' next scan starts clean.
        For RENBELIXNr = 0 To G_NrOfConnectedDSCs - 1
            If Not RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String = "" Then
                If RENBELIX_Status(RENBELIXNr).Ethernet.RC1_UDP_Server__LACK Then
                Else
                    Set_Flag_LAN_isAvaialable(False, RENBELIXNr)
                    Set_Status_from_Thread(get_RowNr_from_RENBELIXNr(RENBELIXNr), "LAN not found", True)
                End If
                Format_Row(get_RowNr_from_RENBELIXNr(RENBELIXNr))
            End If
            RENBELIX_Status(RENBELIXNr).Ethernet.RC1_UDP_Server__LACK = False
        Next

        Timer_Checkout_LAN_enable()

        Create_Network_List_from_Scratch()
        CB_Scan_Network.BackColor = Color.WhiteSmoke
        DE(True)
    End Sub

    Private Sub Scan_Single_Lan(RowNr As Integer)
        Dim result As Boolean
        Dim RENBELIXNr As Integer = get_RENBELIXNr_from_RowNr(RowNr)
        DS("Scan Single LAN (MAC: " & RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String & "):")

        ' Runs on the UI thread: only a device with an IP in the local subnet that is not yet on
        ' LAN is queried, after a 300 ms pause that lets "scanning..." paint. The list is rebuilt
        ' and the master chosen again afterwards. A device outside the subnet only gets a status
        ' text.
        If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX) Then
            If is_my_IP_in_RC1_IP(RENBELIXNr) Then
                If Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then       'RasPi suchen
                    If Not IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX) Then
                        Set_Status(RowNr, "scanning...", True)
                        Thread.Sleep(300)
                        Check_for_single_LAN_Connection_via_IP_Address(RENBELIXNr)
                        Create_Network_List_from_Scratch()
                        Handle_the_Master()
                        result = True
                    End If
                End If
            Else
                Set_RENBELIX_Status(RENBELIXNr, "IP not in same subnet")
                DGV_Network_List.Rows(RowNr).Cells("C_Member_Status").Value = Get_RENBELIX_Status(RENBELIXNr)
            End If
            Timer_Checkout_LAN_enable()
        End If
        DE(result)
    End Sub

    Private Sub Print_Show_or_Hide_Log()
        ' The caption names the action the next click performs, so "Hide Log" appears while the
        ' log is shown.
        CB_Show_Log.Text = IIf(Not B_Show_Log_state, "Hide Log", "Show Log")
    End Sub

    Private Sub Toggle_Show_Hide_Log()
        Dim XXXX = True
        ' Xor with True inverts the flag; the caption and the layout follow it.
        B_Show_Log_state = B_Show_Log_state Xor XXXX
        Print_Show_or_Hide_Log()
        Resize_Network_List()
    End Sub


    Public Sub Toggle_Auto_Connect()
        Dim XXXX = True
        ' While Auto Connect is on, the manual scan buttons are disabled; the UDP listener handles
        ' LIVE messages only while this flag is set.
        B_Auto_Connect = B_Auto_Connect Xor XXXX
        CB_Auto_Connect.BackColor = IIf(B_Auto_Connect, Color.DarkGoldenrod, Color.WhiteSmoke)
        CB_Auto_Connect.ForeColor = IIf(B_Auto_Connect, Color.White, Color.Black)
        CB_Scan_List.Enabled = Not B_Auto_Connect
        CB_Scan_Network.Enabled = Not B_Auto_Connect
    End Sub

    Public Sub CheckOut_LAN_Devices(GroupNr As Integer)
        Dim is_LAN As Boolean
        For i = 0 To G_NrOfConnectedDSCs - 1
            ' GroupNr -1 checks out every device; any other value checks out only the devices
            ' outside that group. DoEvents keeps the window responsive between devices.
            If GroupNr = -1 Or Not RENBELIX_Status(i).Ethernet.Group_Nr = GroupNr Then
                L_Ethernet.CheckOut_single_LAN_Device(i)
            End If
            System.Windows.Forms.Application.DoEvents()
        Next
        ' The master is chosen again after the checkouts; when Handle_the_Master returns True the
        ' main output is refreshed. A CKOT broadcast follows only when a local IP address is set.
        is_LAN = Handle_the_Master()
        Timer_Checkout_LAN_enable()
        If is_LAN Then RC1.Output_W_Main_all()
        If Not String.IsNullOrEmpty(G_IP_address_string) Then UPD_Send_Broadcast_CKOT(IPAddress.Parse(G_IP_address_string), IPAddress.Parse(G_Subnet_Mask_string))
    End Sub


    Private Sub MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_Mute_and_Volume.MouseUp, B_IP_and_MAC.MouseUp
        If sender Is B_Mute_and_Volume Then
            B_Mute_and_Volume_state = Not B_Mute_and_Volume_state
            Set_B_Mouse_and_Volume()
            Resize_Network_List()
            ' When undocked, the window moves by the added or removed width so its right edge
            ' stays in place; for example, showing 160 pixels of columns moves it 160 pixels to
            ' the left.
            If Not L_Dock Then  're position LANREVIO screen
                If B_Mute_and_Volume_state Then
                    Me.Location = New Point(Me.Location.X - G_Width_Mute_and_Volume, Me.Location.Y)
                Else
                    Me.Location = New Point(Me.Location.X + G_Width_Mute_and_Volume, Me.Location.Y)
                End If
            End If
        ElseIf sender Is B_IP_and_MAC Then
            B_IP_and_MAC_state = Not B_IP_and_MAC_state
            Set_B_IP_and_MAC()
            Resize_Network_List()
        End If

    End Sub

    Private Sub CB_ClearList_Click(sender As Object, e As EventArgs) Handles CB_Auto_Connect.Click, CB_Scan_List.Click, CB_Checkout_LAN.Click, CB_CleanList.Click, CB_Show_Log.Click, CB_Clear.Click, CB_Group_Control.Click
        ' The Checked state is inverted here and drawn steel blue when unchecked. After the
        ' rebuild, devices with an application version below 1.4 get the "not possible" status;
        ' the checkout timer later turns that exact text into "connected" or "Remote On" for
        ' reachable devices.
        If sender Is CB_Group_Control Then
            CB_Group_Control.Checked = Not CB_Group_Control.Checked
            If CB_Group_Control.Checked = False Then
                CB_Group_Control.BackColor = Color.SteelBlue
                CB_Group_Control.ForeColor = Color.White
            Else
                CB_Group_Control.BackColor = Color.WhiteSmoke
                CB_Group_Control.ForeColor = Color.Black

            End If
            Create_Network_List_from_Scratch()
            For i = 0 To G_NrOfConnectedDSCs - 1
                If RENBELIX_Status(i).Application_Version_double < 1.4 Then
                    Set_RENBELIX_Status(i, "ID & Group control not possible")
                    Set_Status_from_Thread(get_RowNr_from_RENBELIXNr(i), "ID & Group Control not possible", True)
                    Timer_Checkout_LAN_enable()
                End If
            Next
        ElseIf sender Is CB_CleanList Then
            ' Removes the entries that no longer exist, then rebuilds the grid from the remaining
            ' devices.
            Remove_not_existing_LANs()
            Create_Network_List_from_Scratch()
        ElseIf sender Is CB_Show_Log Then
            Toggle_Show_Hide_Log()
        ElseIf sender Is CB_Clear Then
            RTB_Log.Text = ""
        ElseIf sender Is CB_Auto_Connect Then
            Toggle_Auto_Connect()
        ElseIf sender Is CB_Checkout_LAN Then
            CheckOut_LAN_Devices(-1)
        ElseIf sender Is CB_Scan_List Then
            Start_Scan_List_Thread()
        End If

    End Sub
    Private Sub L_IP_MouseHover(sender As Object, e As EventArgs) Handles L_IP.MouseHover
        ' Only starts the timer; the menu is shown and hidden by the Timer_available_IPs branch of
        ' Timer_Tick.
        Timer_available_IPs.Start()
    End Sub

    Private Sub CMS_avialable_IPs_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles CMS_avialable_IPs.ItemClicked
        ' The clicked item's text is passed on as the newly selected address.
        Call myDialog_Network.New_IP_Selected(e.ClickedItem.ToString)
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        ' IsShown makes the tooltip appear once when the pointer enters a CheckBox rather than on
        ' every move; any other point hides it and re-arms it.
        Dim ctl = Me.GetChildAtPoint(e.Location)
        If TypeOf ctl Is CheckBox Then
            If IsShown = False Then
                IsShown = True
                ToolTip1.Show(ToolTip1.GetToolTip(ctl), Me, e.Location)
            End If
        Else
            IsShown = False
            ToolTip1.Hide(Me)
        End If
    End Sub

    Public Sub Start_RC1_UDP_Server_Listener()
        ' The socket binds to PORT_UDP_RENBELIX_to_RC1_3 as it is at this moment, so the ports
        ' must already be set for the current group. The group change handler stops the old
        ' listener before starting a new one on the new port.
        IPEP_any_PORT_UDP_RENBELIX_to_RC1_3 = New Net.IPEndPoint(IPAddress.Any, CInt(PORT_UDP_RENBELIX_to_RC1_3))
        RC1_UDP_Server = New System.Net.Sockets.UdpClient(CInt(PORT_UDP_RENBELIX_to_RC1_3))
        RC1_UDP_Server_Thread = New System.Threading.Thread(AddressOf Me.UDP_Server_Thread_Loop)
        RC1_UDP_Server_Thread.Name = "UDP Server Listener Loop " & CStr(PORT_UDP_RENBELIX_to_RC1_3)
        RC1_UDP_Server_Thread.Start()
    End Sub

    Public Sub Stop_RC1_UDP_Server_Listener()
        ' The thread is aborted first, then the socket is closed; either may still be Nothing if
        ' the listener was never started.
        If Not IsNothing(RC1_UDP_Server_Thread) Then RC1_UDP_Server_Thread.Abort()
        If Not IsNothing(RC1_UDP_Server) Then RC1_UDP_Server.Close()
    End Sub

    Private Sub UDP_Server_Thread_Loop()
        Dim IPAddr As IPAddress
        Dim IpBuff(3) As Byte
        Dim RENBELIXNr As Integer
        Debug.WriteLine("Group " & G_Group_Nr + 1 & ": UDP_Server_Thread_Loop started: " & IPEP_any_PORT_UDP_RENBELIX_to_RC1_3.ToString)

        ' Runs until the thread is ended. Each exception is written to the debug output and the
        ' loop waits for the next datagram.
        While True
            Try
                Dim Flag As Boolean
                ' Receive blocks until a datagram arrives and writes the sender into the endpoint.
                ' The first four bytes, read as text, select the action.
                Dim Buff() As Byte = RC1_UDP_Server.Receive(IPEP_any_PORT_UDP_RENBELIX_to_RC1_3)
                Dim Flags As New Collections.BitArray(Buff)
                Dim this_Action As String = System.Text.Encoding.UTF8.GetString(Buff, 0, 4)
                If this_Action = "LIVE" Then
                    ' LIVE messages are handled only while Auto Connect is on. The device IP is
                    ' taken from bytes 10 to 13 and only logged; the whole datagram goes to
                    ' Integrage_RENBELIX_into_LAN_List, and RENBELIXNr is used afterwards only
                    ' when it is not negative.
                    If B_Auto_Connect Then
                        Array.Copy(Buff, 10, IpBuff, 0, 4)
                        IPAddr = New IPAddress(IpBuff)
                        Dim IP_String As String = IPAddr.ToString
                        Debug.WriteLine("Auto Connect (UDP Server) found: " & IP_String)
                        Flag = Integrage_RENBELIX_into_LAN_List(RENBELIXNr, Buff)
                        If Flag Then
                            If Not RENBELIXNr < 0 Then
                                Dim RowNr As Integer = get_RowNr_from_RENBELIXNr(RENBELIXNr)
                                ' A device not held by another RC1 is answered with "LACK".
                                If Not RENBELIX_Status(RENBELIXNr).Ethernet.RENBELIX_connected_to_other_RC1 Then

                                    Dim MSG As String = "LACK"
                                    Dim Send_Request_Buffer() As Byte = System.Text.Encoding.ASCII.GetBytes(MSG)
                                    UPD_Client_Send_Message_and_Receive(RENBELIXNr, MSG, Send_Request_Buffer, eIsReceive.withReceive)    'Port wird in UPD_Client_Send_Message_and_Receive bestimmt
                                End If
                                Set_Status_from_Thread(RowNr, Nothing, True)
                                ' With no master yet, the first device found on LAN becomes
                                ' master. If the current master is reported without LAN, the first
                                ' reachable device takes over, or G_MasterRENBELIX becomes -1 when
                                ' none is reachable.
                                If G_MasterRENBELIX = -1 Then
                                    If RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                                        G_MasterRENBELIX = RENBELIXNr
                                        Set_Flag_IsMaster(True, RENBELIXNr)
                                    End If
                                Else
                                    If RENBELIXNr = G_MasterRENBELIX Then
                                        Dim NewMaster As Integer = -1
                                        If Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                                            Set_Flag_IsMaster(False, RENBELIXNr)
                                            For i = 0 To G_NrOfConnectedDSCs - 1
                                                If Either_USB_or_LAN_isAvailable(i) Then
                                                    NewMaster = i
                                                    Set_Flag_IsMaster(True, i)
                                                    Exit For
                                                End If
                                            Next
                                            G_MasterRENBELIX = NewMaster
                                        End If
                                    End If
                                End If
                                ' Grid, layout and timer are updated through the Invoke wrappers
                                ' because this loop runs on its own thread.
                                Format_Row_from_Thread(RowNr)
                                Resize_Network_List_from_Thread()
                                Timer_Checkout_LAN_enable_from_Thread()
                            End If
                        End If
                    End If
                ElseIf this_Action = "CKOT" Then
                    ' CKOT carries the device MAC in bytes 4 to 9; the sender address comes from
                    ' the endpoint. The TCP listener for that address is stopped, and the device
                    ' number found from the MAC is stored for Timer_Flag_watching, which removes
                    ' the device on the UI thread; 255 means no match.
                    Dim IP As IPAddress = IPEP_any_PORT_UDP_RENBELIX_to_RC1_3.Address
                    Dim MACA(6) As Byte
                    Array.Copy(Buff, 4, MACA, 0, 6)
                    Dim MAC_String As String = Convert_ByteArray_to_String(MACA, 0, 6, True)
                    Stop_TCP_Server_Listener(IP.ToString, False)
                    RENBELIXNr = Get_RENBELIXNr_from_MAC(Buff)
                    If Not RENBELIXNr = 255 Then
                        F_Remove_RENBELIXNr_after_TCP_Server_stop = RENBELIXNr    'Einschicken zur Suche im Stop_TCP_Server_Listener und somit bis TCP_Server beendet ist
                    End If
                    Dim xxx As Integer = 0
                End If

            Catch e As Exception
                Debug.WriteLine(e.Message & ": UDP Server Thread abgebrochen")
            End Try
        End While
    End Sub

End Class
