' Menu handlers on the RC1 form that act on the RENBELIX device picked by G_MasterRENBELIX:
' reading or writing its settings, switching on remote control with a read or a write, loading and
' storing presets in its preset list, and handling power-on preset, user setup, preset access,
' factory default, password and firmware update. Most transfers go through Preset(0), whose input
' and channel counts are first copied from RENBELIX_Status so each transfer matches the device.
' Handlers put their result in G_StatusText and then copy it to TSS_Global_Status. A Ctrl press is
' recorded when the RENBELIX menu opens, and Firmware_Update later combines it with a second Ctrl
' check.
Imports System.IO
Imports LANREVIO.A_HID
Imports LANREVIO.A_File
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.W_RC1_Funktionen
Imports LANREVIO.A_Seuerelemente
Imports LANREVIO.A_User_Flash
Imports LANREVIO.A_Communication
Imports LANREVIO.A_Password

Partial Public Class RC1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set every time the RENBELIX menu opens, from whether Ctrl was the only modifier held.
    ''' Firmware_Update reads it as the first half of its two-step Ctrl condition.
    ''' </summary>
    Private RENBELIX_G_Strg_pressed As Boolean
    ''' <summary>
    ''' Public flag that is True while Firmware_Update runs. It goes back to False at the end of
    ''' that method on every path that returns normally.
    ''' </summary>
    Public G_Firmware_Update_ongoing As Boolean

    ''' <summary>
    ''' Has no Handles clause. Sender is late bound, so whichever control raised the event is
    ''' invalidated and repainted.
    ''' </summary>
    Private Sub Menu_Project_Click(sender As Object, e As EventArgs)
        sender.invalidate()
    End Sub

    Private Sub Menu_RENBELIX_Click(sender As Object, e As EventArgs) Handles Menu_H_RENBELIX.Click
        ' Compares the whole modifier set, so Ctrl+Shift gives False and only a plain Ctrl press
        ' counts.
        RENBELIX_G_Strg_pressed = IIf(ModifierKeys = Keys.Control, True, False)
        ' Names are refreshed only when remote control is off, a master device is selected (index
        ' above -1) and its application replies. Otherwise the dropdown opens with the names it
        ' already has.
        If G_RemoteControlOn_F = False And G_MasterRENBELIX > -1 Then '--- RENBELIX Preset Menu handling
            If RENBELIX_Status(G_MasterRENBELIX).Reply_from_Application Then
                RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)
            End If
        End If
        Menu_H_RENBELIX.ShowDropDown() 'Open the dropdown menu
    End Sub

    Private Sub Menu_RENBELIX_ReadSettings_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_ReadSettings.Click
        GlobalSubject = sender.text
        ' Any result other than OK from the unsaved-changes check counts as cancel, and no device
        ' traffic happens.
        If CurrentSetupModified_FlagHandle() = DialogResult.OK Then
            TSS_Global_Status.Text = "Read Settings ..."
            ' Lets the status text paint before the blocking transfer.
            Application.DoEvents()
            Preset(0).NrofIn = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
            Preset(0).NrofCh = RENBELIX_Status(G_MasterRENBELIX).NrOfCh
            If ReadOrWriteAllInputsAndChannels(Preset(0), G_MasterRENBELIX, 0, System_e.RC) Then
                Output_Statusbar_PresetName(Preset(0).Preset_Name)
                G_StatusText = "Read Settings done"
                ' After a successful read Preset(0) matches the device, so the modified flag is
                ' cleared and the undo history is reset.
                Clear_SettingsModified_F()
                Reset_Undo()
            End If
        Else
            G_StatusText = "Read Settings cancelled"
        End If
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_RENBELIX_WriteSettings_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_WriteSettings.Click
        ' If password verification fails, nothing is written and the status bar is left untouched.
        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            If myDialog_Info.MyMsgBox("Settings on RENBELIX will be overwritten! Continue?", MsgBoxStyle.OkCancel, "Write Settings", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px") = DialogResult.OK Then
                GlobalSubject = sender.text
                TSS_Global_Status.Text = "Write Settings ..."
                Application.DoEvents()
                Preset(0).NrofIn = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
                Preset(0).NrofCh = RENBELIX_Status(G_MasterRENBELIX).NrOfCh
                ' Mode 1 writes Preset(0) to the device. Only after a successful write is the
                ' parameter-change broadcast sent.
                If ReadOrWriteAllInputsAndChannels(Preset(0), G_MasterRENBELIX, 1, System_e.RC) Then
                    Send_ParameterChangeHandler_Broadcast(G_MasterRENBELIX, False)
                    G_StatusText = "Write Settings done"
                End If
            Else
                G_StatusText = "Write Settings cancelled"
            End If
            TSS_Global_Status.Text = G_StatusText
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if the RC-on command succeeds, the reply check passes and all inputs and
    ''' channels are read. It returns False without updating the status bar when neither USB nor LAN
    ''' is available.
    ''' </summary>
    Public Function Read_Settings_and_RC_on() As Boolean
        Dim RCon_ok As Boolean

        If Either_USB_or_LAN_isAvailable(G_MasterRENBELIX) Then
            If CurrentSetupModified_FlagHandle() = DialogResult.OK Then
                ' RCon.Show_Message is passed through. The success of this call alone is not
                ' enough, because the reply byte below is also checked.
                RCon_ok = Send_eCMD_RCon_and_Set_RENBELIX_Status(G_MasterRENBELIX, RC_OnOff_e._on, RCon.Show_Message)
                If RCon_ok Then
                    ' Byte 1 of the input report must equal 85 after the RC-on command. Any other
                    ' value is treated as a failed switch-on, and RCon_ok is forced to False.
                    If MyInputReportBuffer(1) = 85 Then
                        W_Network.Set_Selected_Row_Color(Get_RowNr_from_RENBELIXNr(G_MasterRENBELIX))
                        Preset(0).NrofIn = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
                        Preset(0).NrofCh = RENBELIX_Status(G_MasterRENBELIX).NrOfCh
                        ' RCon_ok is reused, so a failed read makes the function return False even
                        ' though remote control was switched on.
                        RCon_ok = ReadOrWriteAllInputsAndChannels(Preset(0), G_MasterRENBELIX, 0, System_e.RC)
                        If RCon_ok Then
                            Output_Statusbar_PresetName(Preset(0).Preset_Name)
                            RC_on__Flag_Button_Volume(G_MasterRENBELIX)

                            Handle_RENBELIX_and_FP_Preset_Menu()
                            Clear_SettingsModified_F()
                            Output_W_Main_all()
                            UC_Graph1.Output_Graph_Password()
                            G_StatusText = "Read from RENBELIX and Remote Control activated"
                        End If
                    Else
                        G_StatusText = "Remote Control switch on failed!"
                        RCon_ok = False
                    End If
                Else
                    G_StatusText = "Remote Control switch on failed!"
                End If
            Else
                ' On cancel the remote-control checkbox is unchecked again.
                CB_std_RC_OnOff.Checked = False
                G_StatusText = "Read from RENBELIX and Remote Control On cancelled"
            End If
            TSS_Global_Status.Text = G_StatusText
        End If
        Return RCon_ok
    End Function

    ''' <summary>
    ''' Writes Preset(0) to the device right after switching remote control on. RCon_ok starts True,
    ''' but the RC-on result overwrites it at once.
    ''' </summary>
    Private Function Write_Settings_and_RC_on() As Boolean
        Dim id As Integer = G_MasterRENBELIX
        Dim RCon_ok As Boolean = True

        If myDialog_Info.MyMsgBox("Settings on RENBELIX will be overwritten! Continue?", MsgBoxStyle.OkCancel, "Remote Control On", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px") = DialogResult.OK Then
            ' The output report buffer is cleared and byte 5 is set to G_Supplier_ID just before
            ' the RC-on command. The read path does not prepare the buffer this way.
            HID_Clear_OutputReport_Buffer()
            MyOutputReportBuffer(5) = G_Supplier_ID
            RCon_ok = Send_eCMD_RCon_and_Set_RENBELIX_Status(id, RC_OnOff_e._on, RCon.Show_Message)
            If RCon_ok Then
                TSS_Global_Status.Text = ""

                Application.DoEvents()
                Preset(0).NrofIn = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
                Preset(0).NrofCh = RENBELIX_Status(G_MasterRENBELIX).NrOfCh
                If ReadOrWriteAllInputsAndChannels(Preset(0), G_MasterRENBELIX, 1, System_e.RC) Then
                    RC_on__Flag_Button_Volume(id)
                    Send_ParameterChangeHandler_Broadcast(id, False)
                    Output_W_Main_all()
                    ' The read path calls Set_Selected_Row_Color for the network row. This path
                    ' calls Set_RENBELIX_availability instead.
                    W_Network.Set_RENBELIX_availability(Get_RowNr_from_RENBELIXNr(G_MasterRENBELIX))
                    G_StatusText = "Write Settings and Remote Control activated"
                    RCon_ok = True
                Else
                    RCon_ok = False
                End If
            End If
        Else
            CB_std_RC_OnOff.Checked = False
            G_StatusText = "Write Settings and Remote Control On cancelled"
            RCon_ok = False
        End If
        TSS_Global_Status.Text = G_StatusText

        Return RCon_ok
    End Function

    Private Sub Menu_RENBELIX_ClearPowerOnPreset_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_ClearPowerOnPreset.Click
        ' Clearing means setting power-on preset number 0. After success the global number is 0,
        ' which the message describes as "no preset at next power-on".
        If JustSetPowerOnPresetNr(0, False, G_MasterRENBELIX) Then
            G_PresetNr_PowerOn_Preset = 0
            myDialog_Info.MyMsgBox("PowerOn Preset successfully cleared" + vbNewLine + vbNewLine + "No Preset will be loaded at the next PowerOn!", MsgBoxStyle.OkOnly, "Clear PowerOn Preset", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
            ' Names are reread for device index 0 here, not for G_MasterRENBELIX.
            RENBELIX_Read_All_U_and_F_Preset_Names(0)
            Output_Menu()
            G_StatusText = "PowerOn Preset cleared"
        Else
            G_StatusText = "Clear Power On Preset error"
        End If
        TSS_Global_Status.Text = G_StatusText
    End Sub

    ''' <summary>
    ''' Loads the user preset whose number GetPresetNr takes from the sender's Name. Returns 0 on
    ''' success, and -1 if the password check, the unsaved-changes prompt or Load_Preset fails. It
    ''' sets G_StatusText only on success.
    ''' </summary>
    Private Function Menu_RENBELIX_Click2(ByVal sender As Object) As Integer

        If Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then
            Return -1
        End If

        If CurrentSetupModified_FlagHandle() = DialogResult.OK Then
            Dim PresetNr As Byte = GetPresetNr(sender.name)

            If Load_Preset(PresetNr, 0, False, G_MasterRENBELIX, PresetType.UserPreset) Then
                G_PresetNr_LastUsed_Preset = PresetNr  'save for new Start of RC1
                Preset_to_Array__fix_to_Main_Graph(0)
                ' The loaded preset becomes a new undo step, so undo can return to the settings
                ' from before the load.
                AddPresetToUndo(eUndoPosition.eNext)
                Output_Statusbar_PresetName(Preset(0).Preset_Name)
                TSS_PresetName.ToolTipText = ""
                Clear_SettingsModified_F()
                If_RCon_SendPreset0toDSCandCallPCH("", e_SetPowerOnPreset.e_Set_PowerOn)
                LastUsedPreset_LoadPresetFromRENBELIXPresetList = PresetNr
                UC_Graph1.Set_EQ_Line_and_Lable_Attributes(-1, UserC_Graph.IsSelected_e.is_nothing)

                ' With remote control on, the loaded preset also becomes the device's power-on
                ' preset, and the menu is rebuilt from freshly read names.
                If G_RemoteControlOn_F Then '--- RENBELIX Preset Menu handling
                    G_PresetNr_PowerOn_Preset = PresetNr
                    JustSetPowerOnPresetNr(PresetNr, False, G_MasterRENBELIX)
                    RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)
                    Output_Menu()
                End If

                G_StatusText = "Read RENBELIX Preset '" + Preset(0).Preset_Name + "' done"
                Return 0
            End If
        End If
        Return -1
    End Function

    Private Sub Menu_RENBELIX_StoreSettingsToPresetList_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_StoreSettingsToPresetList.Click
        Dim id As Integer = G_MasterRENBELIX

        GlobalSubject = sender.text
        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            ' The user preset names are loaded before the dialog opens; if loading fails, the
            ' dialog is not shown.
            If Load_All_User_or_Factory_PresetNames(G_MasterRENBELIX, False, False, PresetType.UserPreset) Then
                myDialog_Select1Preset.InitItems(LastUsedPreset_StoreCurrentSetuptoRENBELIXPresetList, "Store Settings to RENBELIX")
                If myDialog_Select1Preset.ShowDialog(Me) = DialogResult.OK Then
                    ' SelectedIndex is zero-based but RENBELIX preset numbers start at 1, so index
                    ' 0 becomes preset 1. With nothing selected, SelectedIndex is -1 and indx
                    ' becomes 0.
                    Dim indx = myDialog_Select1Preset.PresetNr.SelectedIndex + 1

                    Preset(0).Preset_Name = myDialog_Select1Preset.NewPresetName.Text
                    ' The new name goes into the local list before the store, so the list holds it
                    ' even if Store_Preset fails.
                    Preset_Names_from_RENBELIX(indx) = Preset(0).Preset_Name
                    TSS_PresetName.Text = "RENBELIX Preset " & indx & ": " & myDialog_Select1Preset.NewPresetName.Text

                    Dim rtn As Boolean = True

                    ' rtn starts True, so Store_Preset always runs. Timer1 is waited for and
                    ' stopped before the store, and restarted afterwards whatever the result.
                    Wait_Timer1_finished_and_Stop()
                    If rtn Then
                        rtn = Store_Preset(Preset(0), indx, id, True)
                    End If

                    T_Timer1_Send_Start()
                    If rtn Then
                        MenuItem_RENBELIX_Set_Name_and_Enable(indx, Preset(0).Preset_Name)
                        Preset_Names_from_RENBELIX(indx) = Preset(0).Preset_Name
                        ' As when loading a preset, with remote control on the stored slot becomes
                        ' the device's power-on preset.
                        If G_RemoteControlOn_F Then '--- RENBELIX Preset Menu handling
                            G_PresetNr_PowerOn_Preset = indx
                            JustSetPowerOnPresetNr(indx, False, G_MasterRENBELIX)
                            RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)
                            Output_Menu()
                        End If
                        G_StatusText = "Store Settings to RENBELIX Preset List done"
                    End If

                    ' Runs whether or not the store succeeded.
                    Clear_SettingsModified_F()

                    ' The next suggested slot is the one after the slot just used, wrapping past
                    ' 20: storing to 5 suggests 6, and storing to 20 gives 21, which becomes 1.
                    LastUsedPreset_StoreCurrentSetuptoRENBELIXPresetList = indx + 1
                    If LastUsedPreset_StoreCurrentSetuptoRENBELIXPresetList > 20 Then
                        LastUsedPreset_StoreCurrentSetuptoRENBELIXPresetList = 1
                    End If
                End If
            End If
        End If
        TSS_Global_Status.Text = G_StatusText

    End Sub

    Private Sub Menu_RENBELIX_Generator_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_Generator.Click
        W_Generator.Open_Generator_Window(Me)
    End Sub

    Private Sub Menu_RENBELIX_UserSetup_click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_UserSetup.Click
        ' passed starts True, and each store runs only if the earlier ones passed. A store runs
        ' only if the device status allows the feature and the dialog reports that item changed.
        ' With no changes, the status reads "Store Data done".
        Dim passed As Boolean = True
        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            myDialog_RENBELIX_User_Setup.InitItems()
            If myDialog_RENBELIX_User_Setup.ShowDialog() = DialogResult.OK Then 'set Input and Channel names for  selctedID
                If passed And RENBELIX_Status(G_MasterRENBELIX).d_Bit_Input_and_Channel_Names And myDialog_RENBELIX_User_Setup.IoC_Names_changed_F Then
                    ' Call_Members_Changed and the group overview refresh run only after the names
                    ' were stored successfully.
                    passed = User_Flash_Store_Input_and_Channel_Names(G_MasterRENBELIX)
                    If passed Then
                        Call_Members_Changed()
                        If W_Group_Overview.Visible Then
                            W_Group_Overview.Refresh_SW_Group_Overview(True, True)
                        End If
                    End If
                End If

                If passed And RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User_allowed And myDialog_RENBELIX_User_Setup.Welcome_Text_changed_F Then
                    passed = User_Flash_Store_User_Welcome_Text()
                End If

                TSS_Global_Status.Text = IIf(passed, "Store Data done", "Store Data error")
                UC_Overview1.My_Refresh_Overview(True)
            End If
        End If
    End Sub

    Private Sub Menu_RENBELIX_Preset_Access_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_Preset_Access.Click
        ' Same pattern as user setup: the flash store runs only if the device allows user preset
        ' access and the dialog reports a change of preset style.
        Dim passed As Boolean = True

        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            myDialog_RENBELIX_Preset_Access.InitItems()
            If myDialog_RENBELIX_Preset_Access.ShowDialog() = DialogResult.OK Then
                If passed And RENBELIX_Status(G_MasterRENBELIX).d_bit_d_Preset_Access_User And myDialog_RENBELIX_Preset_Access.Preset_Style_changed_F Then
                    passed = User_Flash_Store_Preset_Access()
                End If

                TSS_Global_Status.Text = IIf(passed, "Store Data done", "Store Data error")

                UC_Overview1.My_Refresh_Overview(True)
            End If
        End If
    End Sub

    Private Sub Menu_RENBELIX_FactoryDefault_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_FactoryDefault.Click
        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            If myDialog_Info.MyMsgBox("All data on RENBELIX will be erased." + vbNewLine + vbNewLine + "Continue?", MsgBoxStyle.OkCancel, "Factory Default", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px") = DialogResult.OK Then
                ' The reconnect expectation and the device path are recorded before the command is
                ' sent, because the message expects the device to reconnect after a factory
                ' default.
                RENBELIX_Reconnect_expected = True
                RENBELIX_Reconnect_DevicePathName = RENBELIX_Status(G_MasterRENBELIX).Device_PathName
                If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_FactoryDefault, G_MasterRENBELIX, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                    ' Byte 1 of the reply must equal 8 to count as success. Any other value goes
                    ' to ShowErrorEE, and a failed send shows no message here.
                    If MyInputReportBuffer(1) = 8 Then
                        myDialog_Info.ShowMsgBoxAndStatus("Factory default successfully done." + vbNewLine + "Device will be reconnected.", myDialog_Info.MsgBox_e.Show, "Factory Default")
                        ' The global power-on preset number is reset only when G_PresetNr_FP is
                        ' False.
                        If G_PresetNr_FP = False Then
                            G_PresetNr_PowerOn_Preset = 0
                        End If
                    Else
                        ShowErrorEE()
                    End If
                End If
            End If
            TSS_Global_Status.Text = G_StatusText
        End If
    End Sub

    Private Sub Menu_RENBELIX_Password_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_Password.Click
        Dim id As Integer = G_MasterRENBELIX
        Dim OKtext As String = ""

        ' Holding Shift alone sets the stored Password_Name to "0000" before the dialog opens.
        If ModifierKeys = Keys.Shift Then RENBELIX_Status(id).Password_Name = "0000"

        myDialog_Password_Set_Change_Erase.Form_Header_Text = "Password"
        myDialog_Password_Set_Change_Erase.L_PW1.Text = "Enter Password " + "(" + Get_RENBELIX__ID_Name__String(id) + ")"

        Dim ret As Integer

        If Handle_Password(e_Password.Change, id, True) Then
            ' Set_Password returns its status through ret. Only ret = 0 gives an OK text. A
            ' nonzero ret shows ShowErrorEE and leaves OKtext empty, so the status bar is cleared.
            If Set_Password(id, ret) Then
                If ret = 0 Then
                    ' A request outside the three cases also leaves OKtext empty.
                    Select Case myDialog_Password_Set_Change_Erase.Request
                        Case ePW.SetPW
                            OKtext = "Password set"
                        Case ePW.ChangePW
                            OKtext = "Password changed"
                        Case ePW.ErasePW
                            OKtext = "Password erased"
                    End Select
                Else
                    ShowErrorEE()
                End If
            Else
                OKtext = G_StatusText
            End If
            ' Once the password step was allowed, the device status is reread and the main window,
            ' network list and GC list are rebuilt, whether or not the change succeeded.
            Set_RENBELIX_Status(id)
            Output_W_Main_all()
            W_Network.Create_Network_List_from_Scratch(False)
            GC.Rebuild_RENBELIX_List_from_Scratch()
        Else
            OKtext = G_StatusText
        End If

        TSS_Global_Status.Text = OKtext
    End Sub

    ''' <summary>
    ''' A chain of stages, each run only if all earlier ones passed: password check, opening the
    ''' firmware source, reading model and firmware, dialog setup, then the dialog itself. The menu
    ''' item stays disabled until the method ends.
    ''' </summary>
    Private Sub Firmware_Update(G_Strg_pressed As Boolean)
        Dim passed As Boolean
        Dim id As Integer = G_MasterRENBELIX

        G_Firmware_Update_ongoing = True
        Menu_RENBELIX_FirmwareUpdate.Enabled = False

        passed = Handle_Password(e_Password.Verify, G_MasterRENBELIX, True)

        If passed Then
            Debug.WriteLine("FW Update: select Firmware")

            ' The file-selection path needs Ctrl held both when the RENBELIX menu was opened
            ' (captured in RENBELIX_G_Strg_pressed) and when this item was clicked. Otherwise the
            ' firmware comes from the built-in resource.
            myDialog_RENBELIX_FW_Update_v2.G_Strg_pressed = G_Strg_pressed And RENBELIX_G_Strg_pressed
            If myDialog_RENBELIX_FW_Update_v2.G_Strg_pressed Then
                Debug.WriteLine("FW Update: Shift Key pressed. Open Dialog to select FW File.")
                ' Both branches load the firmware source into the dialog. The matching read step
                ' below must use the same branch, which is why the same flag is tested again.
                passed = myDialog_RENBELIX_FW_Update_v2.FWU__Firmware_Open_File
            Else
                passed = myDialog_RENBELIX_FW_Update_v2.FWU__Firmware_Open_Resource
            End If
        End If

        If passed Then
            If myDialog_RENBELIX_FW_Update_v2.G_Strg_pressed Then
                Debug.WriteLine("FW Update: Model und Firmware aus dem File lesen...")
                passed = myDialog_RENBELIX_FW_Update_v2.FWU__Read_Model_And_Firmware_from_file
            Else
                Debug.WriteLine("FW Update: Model und Firmware aus dem Buffer lesen...")
                passed = myDialog_RENBELIX_FW_Update_v2.FWU__Read_Model_And_Firmware_from_buffer
            End If
        End If

        If passed Then
            myDialog_RENBELIX_FW_Update_v2.Form_Header_Text = "Firmware Update"
            myDialog_RENBELIX_FW_Update_v2.FWU__Init_Dialog()
        End If

        If passed Then
            Debug.WriteLine("FW Update: Show Firmware Update Dialog")
            If myDialog_RENBELIX_FW_Update_v2.ShowDialog(Me) = DialogResult.OK Then
                ' After an OK dialog, preset state is refreshed only if the device application
                ' replies.
                If RENBELIX_Status(id).Reply_from_Application Then
                    '--- RENBELIX Preset Menu handling
                    If G_PresetNr_FP = False Then
                        G_PresetNr_PowerOn_Preset = 0
                    End If
                    RENBELIX_Read_All_U_and_F_Preset_Names(0) 'set menu name "RENBELIX Preset 1" bis "RENBELIX Preset 20" and read global Power On Preset
                End If
            Else
                ' Failures in earlier stages do not set this text, so the status bar then shows
                ' whatever text those stages left.
                G_StatusText = "Firmware Update cancelled"
            End If
        End If

        G_Firmware_Update_ongoing = False
        Menu_RENBELIX_FirmwareUpdate.Enabled = True
    End Sub

    Private Sub Menu_RENBELIX_FirmwareUpdate_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_FirmwareUpdate.Click
        ' This is the second half of the Ctrl condition: Ctrl must be the only modifier at click
        ' time.
        Firmware_Update(IIf(ModifierKeys = Keys.Control, True, False))
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_RENBELIX_Info_Click(sender As Object, e As EventArgs) Handles Menu_RENBELIX_Info.Click
        ' Passes True to Menu_RENBELIX_Info_show.
        Menu_RENBELIX_Info_show(True)
    End Sub

End Class
