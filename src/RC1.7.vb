' Drives the main window's menus, its periodic timer cycle, window ordering and its custom-drawn
' frame. Output_Menu reads the master RENBELIX status and global flags, then sets which menu items
' are enabled, visible or captioned. The Timer1 tick runs each cycle in a fixed order: window
' ordering, pending sends, heartbeat and polling, curve redraws and a deferred full main-window
' update. SetHandles fills parallel handle and form tables, which Handle_Windows searches to keep
' docked windows in step with the foreground form, so it must run before the timer starts. WndProc
' supplies border resizing, dragging, device-change detection and the DWM frame, using
' aeroEnabled, which CreateParams refreshes first.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Runtime.InteropServices

Partial Public Class RC1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every menu state from scratch on each call, so it can be called after any status
    ''' change without tracking what changed.
    ''' </summary>
    Public Sub Output_Menu()

        ' A negative master index means no master device: the status block is skipped and the
        ' flags keep their defaults (unlocked, LCD display, encoder on, all others False), so
        ' every item that needs the K1/K2 listing ends up disabled.
        Dim MasterRenbelixNr As Integer = G_MasterRENBELIX
        Dim Firmware_Bootloader As Boolean
        Dim Renbelix_Model_Nr As RENBELIX_Model_Nr_e
        Dim Menu_Expert_Enabled_F As Boolean = Menu_Utilities_ExpertMenu.Checked
        Dim RemoteControlOn_F As Boolean = G_RemoteControlOn_F
        Dim PW_Is_Unlocked As Boolean = True
        Dim Display_Type As LED_Display_types_e = LED_Display_types_e.e_LCD_Display
        Dim FW_Version As Double
        Dim PW_Is_Requested As Boolean = False
        Dim Factory_Preset_can_be_stored_F As Boolean
        Dim PCB_is_K1_K2_listed_F As Boolean
        Dim Hardware_PCB_NOT_defined_F As Boolean
        Dim Firmware_is_older_RC1_Version_F As Boolean
        Dim RENBELIX_is_connected_by_LAN_F As Boolean
        Dim RENBELIX_is_connected_by_Serial_Cable_F As Boolean
        Dim PowerOnPreset_is_selected_F As Boolean
        Dim d_Bit_d_Preset_Access_User As Boolean
        Dim Volume_Encoder_F As Boolean = True
        Dim PW_UnLock_F As Boolean

        If MasterRenbelixNr >= 0 Then

            PW_Is_Requested = RENBELIX_Status(MasterRenbelixNr).Password_is_requested

            Set_Global_Flags()

            FW_Version = RENBELIX_Status(MasterRenbelixNr).Application_Version_double

            ' Firmware older than RC1 is treated like a bootloader reply, which disables nearly
            ' every device item below, while Firmware Update stays enabled through the final Or.
            Firmware_Bootloader = RENBELIX_Status(MasterRenbelixNr).Reply_from_Bootloader Or RENBELIX_Status(MasterRenbelixNr).RENBELIX_FW_is_older_than_RC1_Version

            Renbelix_Model_Nr = RENBELIX_Status(MasterRenbelixNr).RENBELIX_Model_Nr

            PW_Is_Unlocked = RENBELIX_Status(MasterRenbelixNr).Password_is_unlocked
            Display_Type = RENBELIX_Status(G_MasterRENBELIX).Display_Type

            ' When this status is True, the Firmware Update item is hidden further down.
            Factory_Preset_can_be_stored_F = RENBELIX_Status(MasterRenbelixNr).FW_Update_is_no_more_possible

            Hardware_PCB_NOT_defined_F = Convert.ToBoolean(RENBELIX_Status(MasterRenbelixNr).Hardware_PCB = Hardware_Nr_e.HW_not_defined)

            ' True when device and RC1 are of the same age, or when the application version is
            ' exactly 1.3, even if the ages differ.
            PCB_is_K1_K2_listed_F = Convert.ToBoolean(RENBELIX_Status(MasterRenbelixNr).RENBELIX_and_RC1_Version = age_Version.same_age) Or (RENBELIX_Status(MasterRenbelixNr).Application_Version_double = 1.3)

            Firmware_is_older_RC1_Version_F = Convert.ToBoolean(RENBELIX_Status(MasterRenbelixNr).RENBELIX_and_RC1_Version = age_Version.RENBELIX_older_than_RC1)

            RENBELIX_is_connected_by_LAN_F = RENBELIX_Status(MasterRenbelixNr).LAN_isAvailable

            RENBELIX_is_connected_by_Serial_Cable_F = (RENBELIX_Status(MasterRenbelixNr).USB_isAvailable)

            ' Power-on preset 0 means none is set; any other number allows Clear Power-On Preset.
            PowerOnPreset_is_selected_F = IIf(G_PresetNr_PowerOn_Preset = 0, False, True)
            d_Bit_d_Preset_Access_User = RENBELIX_Status(G_MasterRENBELIX).d_bit_d_Preset_Access_User
            Volume_Encoder_F = RENBELIX_Status(MasterRenbelixNr).d_bit_Encoder_Volume
            PW_UnLock_F = RENBELIX_Status(MasterRenbelixNr).Password_is_unlocked

        End If

        Dim RENBELIX_connected_and_Project_matches_F As Boolean = G_Project_and_RENBELIX_matches_F And G_HID_Handle_valid



        ' Gate for the four whole/single preset transfers: a connected device with a valid HID
        ' handle and matching project, no remote control, no bootloader, a loaded project, a
        ' listed PCB and defined hardware.
        Dim Menu_RENBELIX_and_Project_available_and_in_Operation_F As Boolean = G_NrOfConnectedDSCs_F And RENBELIX_connected_and_Project_matches_F And Not RemoteControlOn_F And Not Firmware_Bootloader And G_Projectloaded_F And G_Project_and_RENBELIX_matches_F And PCB_is_K1_K2_listed_F And Not Hardware_PCB_NOT_defined_F


        'Menu: Project
        Menu_Project_Factory_Setup.Enabled = G_Manufacturer_Edition_F
        Menu_Project_Factory_Setup.Visible = G_Manufacturer_Edition_F

        ' Storing to the project preset list works offline (no device connected) or when the
        ' connected device matches the project.
        Menu_Project_StoreSettingsToPresetList.Enabled = G_Projectloaded_F And (G_Project_and_RENBELIX_matches_F Or Not G_NrOfConnectedDSCs_F)

        Menu_Project_LoadAllPresetFromRENBELIX.Enabled = Menu_RENBELIX_and_Project_available_and_in_Operation_F
        Menu_Project_StoreAllPresetToRENBELIX.Enabled = Menu_RENBELIX_and_Project_available_and_in_Operation_F
        Menu_Project_LoadSinglePresetFromRENBELIX.Enabled = Menu_RENBELIX_and_Project_available_and_in_Operation_F
        Menu_Project_StoreSinglePresetToRENBELIX.Enabled = Menu_RENBELIX_and_Project_available_and_in_Operation_F

        ToolStripSeparator6.Visible = G_Projectloaded_F


        ' Reused with a looser meaning for the 20 project preset entries. Example: project loaded
        ' and nothing connected gives IIf True, so they are enabled; with a device connected, they
        ' also need the HID handle and a matching project.
        Menu_RENBELIX_and_Project_available_and_in_Operation_F = G_Projectloaded_F And IIf(G_NrOfConnectedDSCs_F, RENBELIX_connected_and_Project_matches_F, True)

        For Preset_Nr As Integer = 1 To 20
            MenuItem_Project_Set_Enable(Preset_Nr, Menu_RENBELIX_and_Project_available_and_in_Operation_F)

            MenuItem_Project_Set_Visible(Preset_Nr, G_Projectloaded_F)
        Next

        ToolStripSeparator5.Visible = G_Manufacturer_Edition_F Or G_Group_Control_Edition_F

        'Menu:RENBELIX
        Dim Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F As Boolean
        Dim Menu_Renbelix_Selected_6_Segment_Pure_Delay As Boolean
        If G_RENBELIX11_pure_Delay_with_single_Preset = True Then
            Menu_Renbelix_Selected_6_Segment_Pure_Delay = Convert.ToBoolean(Display_Type = LED_Display_types_e.e_7_Segments_Delay)
        End If
        ' Remote control is not part of this first value; Info only needs a connected device
        ' outside the bootloader on defined hardware.
        Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F = G_NrOfConnectedDSCs_F And Not Firmware_Bootloader And Not Hardware_PCB_NOT_defined_F
        Menu_RENBELIX_Info.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F

        ' Adds the K1/K2 listing; the device preset list and Clear Power-On Preset use this
        ' stricter value.
        Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F = G_NrOfConnectedDSCs_F And Not Firmware_Bootloader And PCB_is_K1_K2_listed_F And Not Hardware_PCB_NOT_defined_F
        Menu_RENBELIX_StoreSettingsToPresetList.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F

        Menu_RENBELIX_ClearPowerOnPreset.Visible = True
        Menu_RENBELIX_ClearPowerOnPreset.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F And PowerOnPreset_is_selected_F

        Menu_RENBELIX_SeparatorToPresetList.Visible = G_NrOfConnectedDSCs_F


        For Preset_Nr As Integer = 1 To 20
            MenuItem_RENBELIX_Set_Visible(Preset_Nr, Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F)

        Next

        ' From here on, active remote control also disables the device items.
        Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F = G_NrOfConnectedDSCs_F And Not Firmware_Bootloader And PCB_is_K1_K2_listed_F And Not Hardware_PCB_NOT_defined_F And Not RemoteControlOn_F
        Menu_RENBELIX_Password.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F

        ' A pure-delay unit with a 7-segment display can still read settings when the general
        ' conditions fail.
        Menu_RENBELIX_ReadSettings.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F Or Menu_Renbelix_Selected_6_Segment_Pure_Delay

        Menu_RENBELIX_WriteSettings.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F
        Menu_RENBELIX_FactoryDefault.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F
        Menu_RENBELIX_UserSetup.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F
        ' Preset Access also needs the user preset access bit of the master.
        Menu_RENBELIX_Preset_Access.Enabled = Menu_Renbelix_Selected_Available_And_Not_in_RemoteMode_F And d_Bit_d_Preset_Access_User


        Dim MenuItem_RENBELIX_FW_Update_enabled_F As Boolean
        ' Unlike the other items, firmware update is also offered when the firmware is older than
        ' RC1, even if the PCB is not K1/K2-listed.
        MenuItem_RENBELIX_FW_Update_enabled_F = G_NrOfConnectedDSCs_F And Not Firmware_Bootloader And (PCB_is_K1_K2_listed_F Or Firmware_is_older_RC1_Version_F) And Not Hardware_PCB_NOT_defined_F And Not RemoteControlOn_F
        Menu_RENBELIX_FirmwareUpdate.Enabled = MenuItem_RENBELIX_FW_Update_enabled_F Or Firmware_Bootloader
        Menu_RENBELIX_FirmwareUpdate.Visible = Not Factory_Preset_can_be_stored_F


        'Prüfen ob neue RENBELIX_FW im Netz vorhanden sind 
        Dim FW_status As Integer
        Dim FW_new_Version_Available_F As Boolean = False
        Dim tmp As String
        ' Only status 1 changes the caption; the other listed values leave tmp unassigned.
        FW_status = myDialog_RENBELIX_FW_Update_v2.FWU__Status()
        Select Case FW_status
            Case 0
            Case 1
                tmp = " (available)"
                FW_new_Version_Available_F = True
            Case 2
            Case 3
        End Select
        ' The & operator treats the unassigned tmp as empty, so any status other than 1 gives the
        ' plain "Firmware Update" caption.
        Menu_RENBELIX_FirmwareUpdate.Text = "Firmware Update" & tmp

        ' Example: requested and unlocked gives "Password (unlocked)"; not requested gives
        ' "Password", whatever the lock state.
        Menu_RENBELIX_Password.Text = IIf(PW_Is_Requested, "Password (" & IIf(PW_UnLock_F, "unlocked", "protected") & ")", "Password")
        Menu_RENBELIX_Generator.Enabled = G_Generator


        'Menu: Help
        Menu_H_Factory.Visible = G_Factory_stored_in_Flash_Presets_F Or G_Manufacturer_Edition_F
        Menu_H_Factory.Enabled = G_Factory_stored_in_Flash_Presets_F

        Menu_Utilities_Start_With_Group_Control.Visible = G_Group_Control_Edition_F

        Count_Anzahl_Project_Presets_Prom_Prest_Array()


        ' These factory items are hidden on every call; only the 20 factory preset entries follow
        ' the flash flag.
        ToolStripSeparator17.Visible = False
        Menu_Factory_ProgramFactoryPresets.Visible = False
        Menu_Factory_EraseSettings.Visible = False
        Menu_Factory_ProgramSettings.Visible = False

        For Preset_Nr As Integer = 1 To 20
            MenuItem_Factory_Set_Visible(Preset_Nr, G_Factory_stored_in_Flash_Presets_F)
        Next

        Dim ShowPanel As Boolean


        '-----------------------
        'RC1, level indication
        ShowPanel = RemoteControlOn_F

        ' The volume panel is shown only during remote control, and the volume window only when
        ' the encoder is also switched on.
        If G_Level_Indicator_F Then
            UC_Volume1.With_Volume()
            UC_Volume1.Model_has_changed()

            UC_Volume1.Visible = ShowPanel


            If Not RemoteControlOn_F Then
                W_Volume.HideMe()

            Else

                CB_std_RV_OnOff.Checked = RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff

                If RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff = True Then
                    W_Volume.Handle_Show()
                Else
                    W_Volume.HideMe()

                End If

            End If
        End If

        ' The remote-control checkboxes need a real LAN or serial link in addition to a listed,
        ' non-bootloader device.
        ShowPanel = G_NrOfConnectedDSCs_F And Not Firmware_Bootloader And PCB_is_K1_K2_listed_F _
                    And (RENBELIX_is_connected_by_LAN_F Or RENBELIX_is_connected_by_Serial_Cable_F)

        ' Remote control cannot be toggled while group control is on.
        CB_std_RC_OnOff.Enabled = ShowPanel And Not (W_Group_Control_Funktionen.G_Group_Control_OnOff = RC_OnOff_e._on)
        CB_std_RC_Direction.Enabled = ShowPanel


        A_Filterkurven.DoNotDrawFilterCourves_F = True
        If ShowPanel = False Then
            CB_std_RC_OnOff.Enabled = False

        End If

        A_Filterkurven.DoNotDrawFilterCourves_F = False

        CB_std_RC_OnOff.Checked = G_RemoteControlOn_F
        'GroupControl  
        GC.CB_std_GC_OnOff.Checked = Convert.ToBoolean(W_Group_Control_Funktionen.G_Group_Control_OnOff = RC_OnOff_e._on)


        ' Pumps pending messages so the menu changes above are processed before continuing; any
        ' Timer1 tick dispatched here is kept out by its ongoing flag.
        Application.DoEvents()


        ' Exactly one of the two mute checkboxes is meant to show: the plain one without an
        ' encoder (with a device connected), the volume one with an encoder during remote control.
        CB_std_MasterMute.Visible = Not Volume_Encoder_F And G_NrOfConnectedDSCs > 0
        CB_std_MasterMute_Volume.Visible = Volume_Encoder_F And RemoteControlOn_F

        If CB_std_MasterMute.Visible And CB_std_MasterMute_Volume.Visible Then
            Dim aaa As Integer = 1
        End If


        ' Write Settings is visible only with the expert menu checked and not in the 7-segment or
        ' single-input variant.
        Menu_RENBELIX_WriteSettings.Visible = Menu_Expert_Enabled_F And Not W_RC1_Funktionen.G_7_Seg_Version_or_single_Input

        ' Uses the index copied at the start, so these flags match the status read above.
        If G_MasterRENBELIX > (-1) Then
            Menu_RENBELIX_UserSetup.Visible = RENBELIX_Status(MasterRenbelixNr).d_Bit_Input_and_Channel_Names
            Menu_RENBELIX_Preset_Access.Visible = Convert.ToBoolean(RENBELIX_Status(MasterRenbelixNr).Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_User_can_decide)
        End If


        A_File.Enable_Items_in_RecentProjectList()

        NU_Menu_Presets_Load_Factory_Delays.Visible = False


    End Sub
    ''' <summary>
    ''' Visibility depends only on G_Winkel_Parameter; Invalidate forces a repaint so the control
    ''' shows the current parameter.
    ''' </summary>
    Public Sub Direct_FreqAndAmp2(freq As Double, amp As Double)

        Ctrl_FilterParameter.Visible = (G_Winkel_Parameter <> 0)

        Ctrl_FilterParameter.Invalidate()

    End Sub

    Private Sub UC_Graph1_FreqAndAmp2(freq As Double, amp As Double) Handles UC_Graph1.FreqAndAmp2
        Direct_FreqAndAmp2(freq, amp)

    End Sub
    Private Sub L_Filter_Values_A1_MouseLeave(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Fills MyHandle and My_Form in the same order, so one index names the same window in both
    ''' tables: 0 is the main form, 1 is GC, and 2 onward are the docked sub-windows.
    ''' </summary>
    Public Sub SetHandles()
        Dim i As Integer = -1
        i += 1 : MyHandle(i) = Handle
        i += 1 : MyHandle(i) = GC.Handle
        i += 1 : MyHandle(i) = W_Network.Handle
        i += 1 : MyHandle(i) = SW_Ch_Delay.Handle
        i += 1 : MyHandle(i) = SW_Ch_EQ_Bank.Handle
        i += 1 : MyHandle(i) = SW_Ch_Gain_Mute_Phase.Handle
        i += 1 : MyHandle(i) = SW_Ch_HPF.Handle
        i += 1 : MyHandle(i) = SW_Ch_LPF.Handle
        i += 1 : MyHandle(i) = SW_Ch_Limiter.Handle
        i += 1 : MyHandle(i) = SW_Ch_Routing.Handle
        i += 1 : MyHandle(i) = SW_In_Delay.Handle
        i += 1 : MyHandle(i) = SW_In_EQ_Bank.Handle
        i += 1 : MyHandle(i) = W_Generator.Handle
        i += 1 : MyHandle(i) = W_Volume.Handle
        i += 1 : MyHandle(i) = W_Group_Overview.Handle

        ' Holds the last valid index (14 for the 15 entries), not a count; loops over the tables
        ' run 0 To Nr_Of_Handles inclusive.
        Nr_Of_Handles = i

        i = -1
        i += 1 : My_Form(i) = Me
        i += 1 : My_Form(i) = GC
        i += 1 : My_Form(i) = W_Network
        i += 1 : My_Form(i) = SW_Ch_Delay
        i += 1 : My_Form(i) = SW_Ch_EQ_Bank
        i += 1 : My_Form(i) = SW_Ch_Gain_Mute_Phase
        i += 1 : My_Form(i) = SW_Ch_HPF
        i += 1 : My_Form(i) = SW_Ch_LPF
        i += 1 : My_Form(i) = SW_Ch_Limiter
        i += 1 : My_Form(i) = SW_Ch_Routing
        i += 1 : My_Form(i) = SW_In_Delay
        i += 1 : My_Form(i) = SW_In_EQ_Bank
        i += 1 : My_Form(i) = W_Generator
        i += 1 : My_Form(i) = W_Volume
        i += 1 : My_Form(i) = W_Group_Overview

    End Sub

    ''' <summary>
    ''' Set once one of this program's windows has been ordered and cleared only when the foreground
    ''' window is none of them, so the ordering runs once each time the program gains focus.
    ''' </summary>
    Private G_Is_Active_F As Boolean
    Private Last_Window_Nr As Integer

    ''' <summary>
    ''' Stand-in for the user32 calls (Mono has no user32 entry points): Form.ActiveForm is the foreground window
    ''' when it is one of this program's forms, else Nothing, which gives IntPtr.Zero.
    ''' </summary>
    Private Function GetForegroundWindow() As IntPtr
        Return If(ActiveForm Is Nothing, IntPtr.Zero, ActiveForm.Handle)
    End Function
    Private Function GetActiveWindow() As IntPtr
        Return GetForegroundWindow()
    End Function

    ''' <summary>
    ''' Linear search of the handle table; returns -1 for IntPtr.Zero or any foreign window.
    ''' </summary>
    Private Function Get_Nr_from_Handle(Handle As IntPtr) As Integer
        Dim Nr_Of_Handels As Integer = Nr_Of_Handles

        For i As Integer = 0 To Nr_Of_Handels
            If Handle = MyHandle(i) Then
                Return i
            End If
        Next
        Return (-1)

    End Function

    ''' <summary>
    ''' Called from each Timer1 tick: when one of this program's forms becomes foreground, it
    ''' activates the other visible sub-windows and copies the foreground form's window state to
    ''' those docked to it.
    ''' </summary>
    Private Sub Handle_Windows()
        Dim y As Integer
        Dim Foreground_Handle As IntPtr = GetForegroundWindow()
        Dim Nr As Integer = Get_Nr_from_Handle(Foreground_Handle)
        Dim Handle_Count As Integer

        If Nr > (-1) Then


            Try
                If My_Form(Nr).Visible = False Then Exit Sub
                ' Already handled since the program gained focus; nothing is redone until focus
                ' leaves.
                If G_Is_Active_F Then Exit Sub

                If Last_Window_Nr <> Nr Then
                    Last_Window_Nr = Nr
                End If

                Dim myWindowStatus As FormWindowState
                myWindowStatus = My_Form(Nr).WindowState
                G_Is_Active_F = True

                Handle_Count = Nr_Of_Handles
                ' Starts at 2 because only the sub-windows are cast to MyForm and have a dock
                ' form; the main form and GC are skipped.
                For y = 2 To Handle_Count
                    If y = Nr Then Continue For


                    If My_Form(y).Visible Then
                        My_Form(y).Activate()
                    End If
                    With CType(My_Form(y), MyForm)

                        If Not IsNothing(.My_Dock_Form) Then


                            ' A sub-window docked to the foreground form follows it, so minimizing
                            ' or restoring one carries the others along.
                            If .My_Dock_Form.Handle = My_Form(Nr).Handle Then
                                My_Form(y).WindowState = myWindowStatus
                            End If


                        End If
                    End With
                Next

                ' Forms 0 and 1 have no dock form; a sub-window brings its dock form forward
                ' first, so the sub-window is activated last and ends up on top.
                If Nr < 2 Then
                ' Mainform dont need .My_Dock_Form

                Else
                    'Set form in Front 
                    With CType(My_Form(Nr), MyForm)
                        .My_Dock_Form.Activate()
                        .My_Dock_Form.WindowState = myWindowStatus

                    End With

                End If
                ' bring form to front
                My_Form(Nr).Activate()
                My_Form(Nr).WindowState = myWindowStatus

                ' Index 9 is SW_Ch_Routing, which is kept hidden in the 7-segment version even
                ' after being activated above.
                If G_7_Seg_Version Then
                    My_Form(9).Visible = False
                End If


            Catch ex As Exception
                Dim Dummy As Integer = 1
            End Try


        Else
            ' Focus has left the program, so the next foreground change to one of its forms is
            ' handled again.
            If G_Is_Active_F = True Then
                G_Is_Active_F = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set to ask the next Timer1 tick to stop the timer; the tick clears it.
    ''' </summary>
    Private Timer1_Request_to_Stop_F As Boolean
    ''' <summary>
    ''' Interval statistics for Check_TimeStamp; ms_min starts and resets at a large value so the
    ''' first sample of each block replaces it.
    ''' </summary>
    Private Timer1_time_stamp As DateTime
    Private ms_min As Double = 100000000
    Private ms_max As Double
    Private ms_sum As Double
    Private TS_cnt As Integer

    ''' <summary>
    ''' Returns True if the timer was running, after the next tick has cleared the request and
    ''' stopped it; returns False at once otherwise.
    ''' </summary>
    Public Function Wait_Timer1_finished_and_Stop() As Boolean

        If T_Timer1_Send.Enabled Then
            Timer1_Request_to_Stop_F = True
            ' Pumps messages so the tick can run; the loop ends only when the tick handler clears
            ' the flag.
            While Timer1_Request_to_Stop_F
                Application.DoEvents()
            End While

            Return True 'Timer was running 
        Else
            Return False 'Timer was not running
        End If

    End Function

    Public Sub T_Timer1_Send_Stop()

        T_Timer1_Send.Stop()

    End Sub

    Public Sub T_Timer1_Send_Start()

        T_Timer1_Send.Start()

    End Sub

    ''' <summary>
    ''' Measures the time between successive calls and, every 10 calls, prints the average, min and
    ''' max. Example: ten intervals summing to 1000 ms print an average of 100.
    ''' </summary>
    Private Sub Check_TimeStamp()
        Static Timer1_time_stamp_old As DateTime
        Timer1_time_stamp_old = Timer1_time_stamp
        Timer1_time_stamp = DateTime.Now
        ms = DateTime.Now.Subtract(Timer1_time_stamp_old).TotalMilliseconds
        If ms_min > ms Then ms_min = ms
        If ms_max < ms Then ms_max = ms
        ms_sum += ms
        TS_cnt += 1
        If TS_cnt = 10 Then
            Debug.WriteLine("Average TimeStamp [ms]: " & ms_sum / 10 & "(min/max: " & ms_min & "/" & ms_max & ")")
            TS_cnt = 0
            ms_sum = 0
            ms_min = 100000000
            ms_max = 0
        End If

    End Sub

    Private Poll_Volume_cnt As Integer

    ''' <summary>
    ''' On every tenth call, like the link status, the encoder volume and mute of each connected RENBELIX are read for
    ''' the network list.
    ''' </summary>
    Private Sub Call_from_Timer__Poll_Volume_from_all_connected_DSCs()
        ' The counter cycles 1..9, 0, so the poll runs on one call in ten.
        Poll_Volume_cnt = (Poll_Volume_cnt + 1) Mod 10
        If Poll_Volume_cnt <> 0 Then Exit Sub
        For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1
            ' Only devices with a live link and a fully received status are polled, so
            ' half-connected units are skipped.
            If Either_USB_or_LAN_isAvailable(RENBELIXNr) And RENBELIX_Status(RENBELIXNr).Status_fully_received Then
                Get_Digital_Volume(RENBELIXNr)
                Get_Mute(RENBELIXNr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' One timer cycle. The timer is stopped during the work and restarted at the end, so slow work
    ''' stretches the interval instead of queuing ticks.
    ''' </summary>
    Private Sub T_Timer1_Send_Tick(sender As Object, e As EventArgs) Handles T_Timer1_Send.Tick

        If G_Timer1_ongoing_F = True Then
            Debug.WriteLine("Timer1 warning: G_Timer1_ongoing_F = true!")
        End If


        ' Reentry guard: a tick dispatched while another is still running (for example through
        ' DoEvents) leaves at once.
        If G_Timer1_ongoing_F Then
            A_Debug_Funktionen.Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Timer1 is ongoing!")

            Exit Sub
        End If

        Dim Restart_Timer_F As Boolean = False
        Try
            Try

                A_Debug_Funktionen.Delta_Time_Take(3, 0)

                ' Stop request from Wait_Timer1_finished_and_Stop: clearing the flag releases its
                ' wait loop, and the timer is not restarted.
                If Timer1_Request_to_Stop_F Then

                    Timer1_Request_to_Stop_F = False 'Reset flag: Timer is now stopped.
                    T_Timer1_Send_Stop()

                Else
                    ' Restart_Timer_F records that this tick stopped the timer, so the Catch can
                    ' restart it if the work throws.
                    T_Timer1_Send_Stop()
                    Restart_Timer_F = True

                    HID_rebuild_from_Scratch()

                    W_Group_Overview.Call_From_Timer__SW_Group_Overview()

                    ' Set only here, after the HID rebuild and group overview, so the guard covers
                    ' window handling, sending and polling.
                    G_Timer1_ongoing_F = True
                    Handle_Windows()
                    Sync3()
                    If Sync2_ongoing_F Then

                        Dim wwwwww As Integer = 1
                    End If
                    Dim handled As Boolean
                    handled = Timer1_Send_if_SendRequest()
                    ' The results of both sends are combined here. If either one sent, heartbeat,
                    ' polling and the deferred main-window update are
                    ' skipped.
                    handled = Timer1_Send_if_SendRequest_Group() Or handled

                    If handled = False Then
                        ' While LAN mute/volume polling is active, heartbeat, group control and
                        ' generator are all skipped.
                        If L_LAN.F_LAN_Mute_Volume_Polling = False Then

                            ' The Stop Heartbeat checkbox skips only the level, heartbeat, link
                            ' and volume polls; group control and the generator still run.
                            If EVAL_WINDOW.CB_Stop_Heartbeat.Checked = False Then

                                A_Debug_Funktionen.Delta_Time_Take(2, 0)


                                'Heartbeat is also used to poll volume in GC mode 
                                If G_Group_Control_OnOff = RC_OnOff_e._on Then
                                    UC_Volume1.Call_from_Timer__Get_Level_for_Group_Control()
                                Else
                                    UC_Volume1.Call_from_Timer__Get_Level()
                                End If

                                Call_From_Timer__Heart_Beat_Group()

                                W_Network_Funktionen.Call_from_Timer__Link_Status()

                                Call_from_Timer__Poll_Volume_from_all_connected_DSCs()

                                A_Debug_Funktionen.Delta_Time_Take(2, 1)
                                A_Debug_Funktionen.Delta_Time_Print_EVAL_WINDOW(2, EVAL_WINDOW.TB_HeartBeat_Single, EVAL_WINDOW.TB_HeartBeat_min, EVAL_WINDOW.TB_HeartBeat_max)
                                A_Debug_Funktionen.Print_Delta_Time_Average_EVAL_WINDOW(2, 1, EVAL_WINDOW.TB_HeartBeat_average)

                            End If

                            Call_From_Timer__Group_Control()


                            Call_from_Timer__Generator()
                        End If
                    Else
                        Dim Ppppp As Integer = 1

                    End If

                    ' Encoder volume and curve redraws run on every cycle, whether or not a send
                    ' happened.
                    Call_From_Timer__Send_Command_e_CMD_Encoder_Volume()

                    A_Filterkurven.Call_From_Timer__Draw_Affected_Input_Channel_and_Sum_Courves_and_Show()

                    A_Filterkurven.Call_From_Timer__Refresh_Overview_from_Timer()

                    ' The full main-window update waits for a cycle without sends and runs once,
                    ' because the request flag is cleared first.
                    If handled = False And W_Network.Output_W_Main_all_F Then
                        W_Network.Output_W_Main_all_F = False

                        RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)

                        ChangeModel_Set_Input_Channel_Ms_Threshold("")

                        Output_W_Main_all()
                    End If

                    handled = False
                    T_Timer1_Send_Start()


                End If
                A_Debug_Funktionen.Delta_Time_Take(3, 1)
                A_Debug_Funktionen.Delta_Time_Print_EVAL_WINDOW(3, EVAL_WINDOW.TB_Timer1_Single, EVAL_WINDOW.TB_Timer1_min, EVAL_WINDOW.TB_Timer1_max)
                A_Debug_Funktionen.Print_Delta_Time_Average_EVAL_WINDOW(3, 1, EVAL_WINDOW.TB_Timer1_average)

            Catch ex As Exception
                Debug.WriteLine("ERROR: 'T_Timer1_Send': " & ex.Message)
                ' Restarts only if this tick had stopped the timer, so a stop request is still
                ' honored.
                If Restart_Timer_F Then T_Timer1_Send_Start()
            End Try
        Finally

            ' Cleared in Finally so an exception cannot leave later ticks locked out.
            G_Timer1_ongoing_F = False
        End Try

        G_Timer1_ongoing_F = False

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

        HID_Send_Command_OLDcom(Commands.eCMD_GotoBootloader, 0)


    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub CB_Level_OnOff_Click(sender As Object, e As EventArgs)

    End Sub
#Region "User Code"
    Private aeroEnabled As Boolean
    Private MyMenu As ToolStripMenuItem

    ''' <summary>
    ''' Win32 WM_NCHITTEST results for the border and the grip.
    ''' </summary>
    Private Enum HITTEST
        LEFT = 10
        RIGHT = 11
        TOPLEFT = 13
        TOPRIGHT = 14
        BOTTOM = 15
        BOTTOMLEFT = 16
        BOTTOMRIGHT = 17
    End Enum

    ''' <summary>
    ''' Each read refreshes aeroEnabled, so WndProc sees the composition state that was current when
    ''' the window was created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get


            CheckAeroEnabled()


            Dim cp As CreateParams = MyBase.CreateParams

            If Not aeroEnabled Then

                cp.ClassStyle = cp.ClassStyle Or &H20000 ' CS_DROPSHADOW


                Return cp

            Else

                Return cp
            End If
        End Get
    End Property
    ''' <summary>
    ''' Messages handled with an early Return skip MyBase.WndProc so the custom hit-test result is
    ''' kept; all others still reach the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg

            Case &H85 ' WM_NCPAINT

                Dim v As Integer = 2
                If aeroEnabled Then


                    ' Passes v by reference with size 4, the byte size of an Integer, as the
                    ' native call expects.
                    NativeMethods.DwmSetWindowAttribute(Me.Handle, 2, v, 4)
                    ' Extends the DWM frame one pixel into the top of the client area; the other
                    ' margins stay at zero.
                    Dim margins As New NativeStructs.MARGINS() With { _
                     .bottomHeight = 0, _
                     .leftWidth = 0, _
                     .rightWidth = 0, _
                     .topHeight = 1 _
                    }
                    NativeMethods.DwmExtendFrameIntoClientArea(Me.Handle, margins)

                End If

            Case &H203 ' WM_LBUTTONDBLCLK

                Toggle_WindowState()

            Case &H219 ' WM_DEVICECHANGE


                ' Only these two wParam values set the scan flag; other device notifications are
                ' ignored.
                If m.WParam.ToInt32() = 32768 Or m.WParam.ToInt32() = 32772 Then

                    HID_set_Scan_Flag() 'set flag to scan for new HIDs

                End If

            Case &H20A ' WM_MOUSEWHEEL

                Dim asgfad As Integer = 1

            Case &H84 ' WM_NCHITTEST

                ' lParam packs screen coordinates; shifting left then right by 16 sign-extends the
                ' low word. Example: lParam &H00C80064 gives x 100, y 200; a low word of &HFFF6
                ' gives x -10 on a monitor left of the primary.
                Dim pos As New Point((m.LParam.ToInt32() << 16) >> 16, m.LParam.ToInt32() >> 16)
                pos = PointToClient(pos)

                Dim onTopEdge As Boolean = pos.Y < ClientRectangle.Y + 4
                Dim onLeftEdge As Boolean = pos.X < ClientRectangle.X + 4
                Dim onRightEdge As Boolean = pos.X > Width - 4
                Dim onBottomEdge As Boolean = pos.Y > Height - 4

                ' The 25 by 25 pixel grip at the bottom-right is tested first, so it wins over the
                ' 4-pixel edges; corners come before single edges.
                Dim InGrip As Boolean = pos.Y > Height - 25 And pos.X > Width - 25


                If InGrip Then
                    m.Result = CType(HITTEST.BOTTOMRIGHT, IntPtr)
                    Return
                End If


                If onTopEdge And onLeftEdge Then
                    m.Result = CType(HITTEST.TOPLEFT, IntPtr)
                    Return
                End If

                If onTopEdge And onRightEdge Then
                    m.Result = CType(HITTEST.TOPRIGHT, IntPtr)
                    Return
                End If

                If onBottomEdge And onLeftEdge Then
                    m.Result = CType(HITTEST.BOTTOMLEFT, IntPtr)
                    Return
                End If


                If onBottomEdge And onRightEdge Then
                    m.Result = CType(HITTEST.BOTTOMRIGHT, IntPtr)
                    Return

                End If

                ' Example: Width 800 and pos.X 797 is past 800 - 4 and gives RIGHT; a point on no
                ' edge falls through to the default hit test.
                If onLeftEdge Then
                    m.Result = CType(HITTEST.LEFT, IntPtr)
                    Return
                End If


                If onRightEdge Then
                    m.Result = CType(HITTEST.RIGHT, IntPtr)
                    Return
                End If

                If onBottomEdge Then
                    m.Result = CType(HITTEST.BOTTOM, IntPtr)
                    Return
                End If

            ' Stores the cursor-to-window offset for dragging; in any other state the zero offset
            ' disables the move below.
            Case &H201 ' WM_LBUTTONDOWN

                If WindowState = FormWindowState.Normal Then
                    OffSet = New Point(MousePosition.X - Location.X, MousePosition.Y - Location.Y)
                Else
                    OffSet = New Point(0, 0)
                End If

            ' The case value is &H200 only while wParam is exactly 1 (True converts to -1, and
            ' &H200 And -1 is &H200); otherwise it evaluates to 0 and ordinary mouse moves do not
            ' drag.
            Case &H200 And m.WParam.ToInt32() = 1 ' WM_MOUSEMOVE
                If WindowState = FormWindowState.Normal And OffSet <> New Point(0, 0) Then
                    Location = New Point(MousePosition.X - OffSet.X, MousePosition.Y - OffSet.Y)

                End If

        End Select

        MyBase.WndProc(m)

    End Sub
    ''' <summary>
    ''' The result of DwmIsCompositionEnabled is ignored; only the out value decides, with 1 meaning
    ''' composition is on.
    ''' </summary>
    Private Sub CheckAeroEnabled()
        ' DwmIsCompositionEnabled exists only on Windows from major version 6 on, so older and
        ' other systems are treated as having no composition.
        If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6 Then
            Dim enabled As Integer = 0
            Dim response As Integer = NativeMethods.DwmIsCompositionEnabled(enabled)
            aeroEnabled = (enabled = 1)
        Else
            aeroEnabled = False
        End If

    End Sub

    ''' <summary>
    ''' Undo and Redo share one pattern: the password check may refuse, and G_UserAction_ongoing_F
    ''' blocks a second user action until this one finishes.
    ''' </summary>
    Private Sub Menu2_Undo_Click(sender As Object, e As EventArgs) Handles Menu2_Undo.Click


        If A_Password.Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then

        ElseIf Not G_UserAction_ongoing_F Then


            G_UserAction_ongoing_F = True


            Exe_Undo()

            MenuStrip2.Invalidate()

            ' With remote control on, the changed settings are sent to the device as preset 0
            ' without touching the power-on preset.
            If_RCon_SendPreset0toDSCandCallPCH("", W_RC1_Funktionen.e_SetPowerOnPreset.e_DoNotSet_PowerOn)
            G_UserAction_ongoing_F = False



        End If
    End Sub

    Private Sub Menu2_Redo_Click(sender As Object, e As EventArgs) Handles Menu2_Redo.Click
        If A_Password.Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then

        ElseIf G_UserAction_ongoing_F = False Then
            G_UserAction_ongoing_F = True
            Exe_Redo()
            MenuStrip2.Invalidate()
            If_RCon_SendPreset0toDSCandCallPCH("", W_RC1_Funktionen.e_SetPowerOnPreset.e_DoNotSet_PowerOn)
            G_UserAction_ongoing_F = False


        End If

    End Sub

    Private Sub B_DVolume_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Menu_Multiple_Input_Routing_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_MultipleInputRouting.Click
        UC_Overview1.My_Refresh_Overview(False)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Init_Color_Main()


    End Sub


    Private Sub Main_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Dim Active_Handle As Long = CType(GetActiveWindow(), Long)


    End Sub

    ''' <summary>
    ''' Opens the drop-down on a plain click; calling ShowDropDown on the Object sender is
    ''' late-bound and compiles only with Option Strict Off.
    ''' </summary>
    Private Sub Menu_Utilities_Click(sender As Object, e As EventArgs) Handles Menu_File.Click, Menu_H_Project.Click, Menu_Utilities.Click


        MyMenu = CType(sender, ToolStripMenuItem)
        sender.ShowDropDown()
    End Sub

    Private Sub TSS_Global_Status_Click(sender As Object, e As EventArgs) Handles TSS_Global_Status.Click


    End Sub
    ''' <summary>
    ''' Message filter that sends wheel messages to the window under the cursor; returning True
    ''' consumes the original.
    ''' </summary>
    Public Class myFilter
        Implements IMessageFilter
        ''' <summary>
        ''' Last window found under the cursor for a wheel message, set even when the message is not
        ''' forwarded.
        ''' </summary>
        Public G_Handle As IntPtr
        <DllImport("user32.dll", EntryPoint:="WindowFromPoint")>
        Private Shared Function WindowFromPoint(ByVal p As Point) As IntPtr
        End Function


        Public Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As IntPtr, ByVal msg As Int32, ByVal wParam As Int32, ByVal lParam As IntPtr) As IntPtr

        Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean _
        Implements System.Windows.Forms.IMessageFilter.PreFilterMessage

            ' The wheel message is sent to the control under the cursor instead of the focused
            ' one. Only windows that Windows Forms knows in this process get it. user32 exists only on
            ' Windows; elsewhere the wheel stays with the focused control.
            If m.Msg = &H20A And Environment.OSVersion.Platform = PlatformID.Win32NT Then ' WM_MOUSEWHEEL
                Dim pos As New Point((m.LParam.ToInt32() << 16) >> 16, m.LParam.ToInt32() >> 16)
                Dim wnd As IntPtr = WindowFromPoint(pos)
                G_Handle = wnd

                If Not wnd = IntPtr.Zero And Not IsNothing(Control.FromHandle(wnd)) Then
                    ' Keeps only the low 32 bits of wParam, sign-extended, because a 64-bit value
                    ' can exceed Int32. Example: wheel delta -120 gives &HFF880000, which as Int64
                    ' is 4287102976; the shifts turn it into -7864320.
                    SendMessage(wnd, m.Msg, CInt((m.WParam.ToInt64 << 32) >> 32), m.LParam)
                    Return True
                End If
            End If
            ' Returning False lets the original message go on to the focused control when it was not forwarded.
            Return False
        End Function 'PreFilterMessage

    End Class


    Private Sub Main_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged

        Main_Location_changed()
    End Sub


    Private Sub RC1_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

    End Sub
    Public Structure MyMenuButton
        Public Hover As Boolean
        Public Enabled As Boolean
        Public Selected As Boolean
    End Structure


#End Region



End Class

#Region "NativeStructs"
''' <summary>
''' MARGINS uses sequential layout so its fields reach DwmExtendFrameIntoClientArea in the native
''' order: left, right, top, bottom.
''' </summary>
Public Class NativeStructs
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure MARGINS
        Public leftWidth As Integer
        Public rightWidth As Integer
        Public topHeight As Integer
        Public bottomHeight As Integer
    End Structure

End Class
#End Region
