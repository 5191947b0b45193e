' Runs the preset menus of the main form. Project presets live in Preset(1) to Preset(20), and
' Preset(0) holds the live settings. User presets on the master RENBELIX are reached through HID
' commands, and factory presets are loaded from the same master. Mouse-down handlers record the
' pressed buttons in MB and keep the drop-down open. Mouse-up handlers then act on the clicked
' item according to whichever of MMB_Clear, MMB_Protected, MMB_Copy or MMB_Rename is selected, or
' load the item when none is. Handlers gather their result in G_StatusText and copy it to
' TSS_Global_Status at the end. Several handlers save UC_Volume1.ReleaseBargraph, switch it off
' while dialogs and transfers run, and restore it afterwards.
Imports System.Windows
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Media

Partial Public Class RC1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to the text of the menu item that started a single-preset load, a single-preset store or
    ''' a store of all presets, just before the transfer runs.
    ''' </summary>
    Public GlobalSubject As String

    ''' <summary>
    ''' Mode buttons of the preset menus. The mouse-up handlers test their Selected flags in the
    ''' order Clear, Protected, Copy, Rename, and the first one found selected decides the action
    ''' for the clicked preset.
    ''' </summary>
    Public MMB_Clear As MyMenuButton
    Public MMB_Copy As MyMenuButton
    Public MMB_Rename As MyMenuButton
    Public MMB_Protected As MyMenuButton
    ''' <summary>
    ''' Tested only by the project mouse-up handler. When it is true and no mode button is selected,
    ''' a left mouse-up loads the clicked project preset into the settings.
    ''' </summary>
    Public myItemSelected As Boolean

    ''' <summary>
    ''' Buttons captured from Control.MouseButtons in the mouse-down handlers. Both mouse-up
    ''' handlers act only when this equals MouseButtons.Left, so the test depends on the matching
    ''' mouse-down having run first.
    ''' </summary>
    Private MB As MouseButtons

#Region "to be translated"

    ''' <summary>
    ''' Shows or hides factory preset Item in the menu returned by GetItem(4), whose preset entries
    ''' start at position Item + 5. Example: with 12 factory presets and a display type other than
    ''' e_7_Segments_Preset, item 10 is hidden and item 9 follows state. With e_7_Segments_Preset,
    ''' items 10 to 12 follow state and item 13 is hidden.
    ''' </summary>
    Public Sub MenuItem_Factory_Set_Visible(ByVal Item As Integer, ByVal state As Boolean)
        Dim FactoryPresets_Count As Integer
        Dim Hide_Item As Boolean

        ' With no master RENBELIX (-1), FactoryPresets_Count stays 0, so every Item above 0 is hidden.
        If G_MasterRENBELIX > -1 Then
            If RENBELIX_Status(G_MasterRENBELIX).Display_Type <> LED_Display_types_e.e_7_Segments_Preset Then
                If Item > 9 Then
                    Hide_Item = True
                End If
            End If
            FactoryPresets_Count = RENBELIX_Status(G_MasterRENBELIX).FactoryPresets_Anzahl
        End If

        ' Either condition hides the item whatever state is, so state True can only show an item
        ' that passes both checks.
        If Hide_Item Or (Item > FactoryPresets_Count) Then
            GetItem(4)(Item + 5).Visible = False
        Else
            GetItem(4)(Item + 5).Visible = state
        End If
    End Sub


#End Region

#Region "Events called if Menu_Project_xxxx selected"

    ''' <summary>
    ''' Stores the current settings, Preset(0), into the project slot picked in the dialog, under
    ''' the name and description typed there. The dialog's list is zero-based, so the slot is the
    ''' selected index plus one.
    ''' </summary>
    Private Sub Menu_Project_StoreSettingsToProjectList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Project_StoreSettingsToPresetList.Click
        Dim PresetNr As Integer

        myDialog_StoreRenamePreset.InitItems(G_LastPresetFrom, 0)
        myDialog_StoreRenamePreset.Label6.Text = "The Description will not be stored on the RENBELIX!"
        If myDialog_StoreRenamePreset.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            PresetNr = myDialog_StoreRenamePreset.PresetList.SelectedIndex + 1
            ' Name and description are written into Preset(0) before ClonePreset copies Preset(0)
            ' into the target slot. The live settings therefore keep the new name as well.
            Preset(0).Preset_Name = myDialog_StoreRenamePreset.NewPresetName.Text
            Preset(0).Description = myDialog_StoreRenamePreset.TB_Description.Text
            TSS_PresetName.Text = "Project Preset " & PresetNr & ": " & Preset(0).Preset_Name
            TSS_PresetName.ToolTipText = Preset(0).Description
            MenuItem_Project_Set_Name(PresetNr, PresetNr & ": " & Preset(0).Preset_Name, Preset(0).Description)
            ClonePreset(Preset(0), Preset(PresetNr))
            Set_Project_modified_F()
            ' Suggests the slot after the one just stored as the next default, wrapping past 20.
            ' Example: storing to slot 7 sets G_LastPresetFrom to 8, and storing to slot 20 gives
            ' 21, which becomes 1.
            G_LastPresetFrom = (myDialog_StoreRenamePreset.PresetList.SelectedIndex + 1) + 1
            If G_LastPresetFrom > 20 Then
                G_LastPresetFrom = 1
            End If
            TSS_Global_Status.Text = "Store Settings to Preset done"
            ' The settings now match a stored preset, so the modified flag is cleared. The project
            ' menu names and the preset count are then rebuilt from the Preset array.
            Clear_SettingsModified_F()
            Count_Anzahl_Project_Presets_and_set_Name_to_Project_Menu()


            ' An open factory setup dialog is refreshed so that it reflects the changed project
            ' slot.
            If myDialog_Project_Factory_Setup.Visible Then
                myDialog_Project_Factory_Setup.Project_Factory_Setup()
            End If

        Else
        End If

    End Sub

    ''' <summary>
    ''' The factory setup dialog is filled from the current project before it is shown modally.
    ''' </summary>
    Private Sub Menu_Project_Factory_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Project_Factory_Setup.Click
        myDialog_Project_Factory_Setup.Project_Factory_Setup()
        myDialog_Project_Factory_Setup.ShowDialog()
    End Sub


    ''' <summary>
    ''' Resets project slot PresetNr with Default_Preset for the current input and channel counts.
    ''' Its menu entry is labelled "n: -empty-" with no description, the slot is recorded in
    ''' LastUsedPreset_ClearPreset, and the project is marked modified.
    ''' </summary>
    Private Sub ClearPreset(ByVal PresetNr As Byte)
        MenuItem_Project_Set_Name(PresetNr, (CType(PresetNr, String)) & ": " & "-empty-", "")
        Default_Preset(Preset(PresetNr), G_NrOfAvailableInputs, G_NrOfAvailableChannels)
        TSS_Global_Status.Text = "Preset " & PresetNr & " cleared"
        LastUsedPreset_ClearPreset = PresetNr
        Set_Project_modified_F()
    End Sub


    Private Sub Menu_Project_LoadFactorySettingsfromRENBELIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NU_Menu_Project_LoadSingleFactoryPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NU_Menu_Project_LoadSingleFactoryPreset.Click

    End Sub

    ''' <summary>
    ''' The menu item is disabled while the load runs, so it cannot be clicked again until
    ''' LoadAllPresetFromRENBELIX returns. The loader also writes the status bar itself.
    ''' </summary>
    Private Sub Menu_Project_LoadAllPresetFromRENBELIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Project_LoadAllPresetFromRENBELIX.Click
        Menu_Project_LoadAllPresetFromRENBELIX.Enabled = False

        LoadAllPresetFromRENBELIX(PresetType.UserPreset, True)

        Menu_Project_LoadAllPresetFromRENBELIX.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes every project preset to the master RENBELIX once Handle_Password passes. If the check
    ''' fails, nothing runs and the status bar is left unchanged. When all project presets are
    ''' empty, only a message box is shown. After a successful store, the user and factory preset
    ''' names are re-read with the argument 0.
    ''' </summary>
    Private Sub Menu_Project_StoreAllPresetToRENBELIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Project_StoreAllPresetToRENBELIX.Click
        Dim myDialogResult As DialogResult

        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            Menu_Project_StoreAllPresetToRENBELIX.Enabled = False
            ' ReleaseBargraph is saved in ReleaseBargraph_Backup_F and switched off for the dialog
            ' and the transfer. It is restored from the backup at the end of this branch, whatever
            ' the outcome.
            UC_Volume1.ReleaseBargraph_Backup_F = UC_Volume1.ReleaseBargraph
            UC_Volume1.ReleaseBargraph = False

            myDialogResult = DialogResult.OK
            If Not Check_if_all_Project_Presets_empty() Then
                myDialog_StoreAllPresetsToRENBELIX.InitItems(1, "Store all Presets to RENBELIX", 2)
                If myDialog_StoreAllPresetsToRENBELIX.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    GlobalSubject = sender.text
                    If StoreAllPresetsToRENBELIX() Then
                        RENBELIX_Read_All_U_and_F_Preset_Names(0)
                        G_StatusText = "Store all Presets to RENBELIX done"
                    End If
                Else
                    G_StatusText = "Store all Presets to RENBELIX cancelled"
                End If
            Else
                G_StatusText = "Store all Presets: no Presets available"
                myDialog_Info.MyMsgBox("No Presets available!", MsgBoxStyle.OkCancel, "Store all Presets to RENBELIX", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
            End If
            ' Each of the three outcomes above sets G_StatusText, except a failed
            ' StoreAllPresetsToRENBELIX. In that case the earlier status text is shown again.
            TSS_Global_Status.Text = G_StatusText

            UC_Volume1.ReleaseBargraph = UC_Volume1.ReleaseBargraph_Backup_F
            Menu_Project_StoreAllPresetToRENBELIX.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies one user preset of the master RENBELIX into a chosen project slot, under the name
    ''' typed in the dialog. Unlike the store handlers, this handler makes no password check.
    ''' PresetNrTo starts at 1, which is passed to the dialog as the default target.
    ''' </summary>
    Private Sub Menu_Project_LoadSinglePresetFromRENBELIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Project_LoadSinglePresetFromRENBELIX.Click
        Dim PresetNr As Integer
        Dim PresetNrTo As Integer
        Dim newPresetName As String
        Dim myDialogResult As DialogResult


        PresetNrTo = 1

        UC_Volume1.ReleaseBargraph_Backup_F = UC_Volume1.ReleaseBargraph
        UC_Volume1.ReleaseBargraph = False
        GlobalSubject = sender.text

        If G_MasterRENBELIX > -1 Then
            ' All user preset names are fetched from the RENBELIX before the dialog is filled.
            If Load_All_User_or_Factory_PresetNames(G_MasterRENBELIX, True, True, PresetType.UserPreset) Then ' Get ALL Preset-Names from RENBELIX
                myDialog_Select2Preset.Label2.Visible = True
                myDialog_Select2Preset.PresetNrTo.Visible = True
                myDialog_Select2Preset.InitItems(G_LastPresetFrom, PresetNrTo, "Load single Preset from RENBELIX", 2)
                myDialogResult = myDialog_Select2Preset.ShowDialog(Me)
                If myDialogResult = DialogResult.OK Then
                    ' The source number comes from the dialog's GetPresetNr. The target is the
                    ' zero-based index of the PresetNrTo list plus one.
                    PresetNr = myDialog_Select2Preset.GetPresetNr
                    PresetNrTo = myDialog_Select2Preset.PresetNrTo.SelectedIndex + 1
                    newPresetName = myDialog_Select2Preset.NewPresetName.Text
                    ' Only when Load_Preset succeeds are the new name and menu entry applied and
                    ' the project marked modified. The menu entry is given an empty description.
                    If Load_Preset(PresetNr, PresetNrTo, True, G_MasterRENBELIX, PresetType.UserPreset) Then
                        Preset(PresetNrTo).Preset_Name = newPresetName
                        MenuItem_Project_Set_Name(PresetNrTo, PresetNrTo & ": " & Preset(PresetNrTo).Preset_Name, "")
                        G_StatusText = "Load single Preset from RENBELIX (" & PresetNr & " to " & PresetNrTo & ") done"
                        Set_Project_modified_F()
                    End If
                    ' The project preset count is refreshed whether or not the load succeeded.
                    Count_Anzahl_Project_Presets_Prom_Prest_Array()
                Else
                    G_StatusText = "Read single Preset from RENBELIX cancelled"
                End If
            End If
        End If

        ' If no master RENBELIX exists or the names could not be read, the status bar shows the
        ' previous G_StatusText.
        TSS_Global_Status.Text = G_StatusText
        UC_Volume1.ReleaseBargraph = UC_Volume1.ReleaseBargraph_Backup_F
    End Sub


    ''' <summary>
    ''' Writes one project preset to a chosen slot of the master RENBELIX under a new name, after
    ''' the password check. If InitItems returns False, the dialog is not shown, and a "No Presets
    ''' available" message and status are given instead.
    ''' </summary>
    Private Sub Menu_Project_StoreSinglePresetToRENBELIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Project_StoreSinglePresetToRENBELIX.Click
        Dim RENBELIXNr As Integer
        Dim myDialogResult As DialogResult
        Dim PresetNewName As String
        Dim PresetOldName As String
        Dim PresetNr As Integer
        Dim PresetNrTo As Integer
        Dim StoreOk As Boolean

        If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
            RENBELIXNr = G_MasterRENBELIX
            UC_Volume1.ReleaseBargraph_Backup_F = UC_Volume1.ReleaseBargraph
            UC_Volume1.ReleaseBargraph = False
            GlobalSubject = sender.text
            ' This call passes False as the second argument. That is the position
            ' LoadAllPresetFromRENBELIX fills with its CheckPresets flag, and the single-load
            ' handler passes True there.
            If Load_All_User_or_Factory_PresetNames(G_MasterRENBELIX, False, True, PresetType.UserPreset) Then
                myDialog_Select2Preset.Label2.Visible = True
                myDialog_Select2Preset.PresetNrTo.Visible = True
                If myDialog_Select2Preset.InitItems(G_LastPresetFrom, 1, "Store Single Preset to RENBELIX", 3) Then
                    myDialogResult = myDialog_Select2Preset.ShowDialog(Me)
                    If myDialogResult = DialogResult.OK Then
                        PresetNr = myDialog_Select2Preset.GetPresetNr
                        PresetNrTo = myDialog_Select2Preset.PresetNrTo.SelectedIndex + 1
                        PresetNewName = myDialog_Select2Preset.NewPresetName.Text
                        ' The new name is placed on the project preset only for the duration of
                        ' Store_Preset and is put back afterwards, whether storing worked or not.
                        ' Only the RENBELIX copy keeps the new name.
                        PresetOldName = Preset(PresetNr).Preset_Name
                        Preset(PresetNr).Preset_Name = PresetNewName
                        Wait_Timer1_finished_and_Stop()
                        ' Store_Preset runs between Wait_Timer1_finished_and_Stop and
                        ' T_Timer1_Send_Start, so T_Timer1_Send_Start is reached whether or not
                        ' the store succeeds.
                        StoreOk = Store_Preset(Preset(PresetNr), PresetNrTo, RENBELIXNr, True)
                        T_Timer1_Send_Start()
                        If StoreOk Then
                            ' After a successful store, the cached RENBELIX protection flag for the
                            ' target follows the project preset.
                            Preset_Protected_from_RENBELIX(PresetNrTo) = Preset(PresetNr).PresetProtected
                            ' After a successful store, the RENBELIX menu entry for the target
                            ' takes the new name and is enabled. The project count is refreshed
                            ' and Output_Menu redraws the menus.
                            MenuItem_RENBELIX_Set_Name_and_Enable(PresetNrTo, Preset(PresetNr).Preset_Name)
                            MenuItem_RENBELIX_Set_Enable(PresetNrTo, True)
                            G_StatusText = "Store single Preset to RENBELIX" & " (" & PresetNr & " to " & PresetNrTo & ") done"
                            Count_Anzahl_Project_Presets_Prom_Prest_Array()
                            Output_Menu()
                        End If
                        Preset(PresetNr).Preset_Name = PresetOldName
                    Else
                        G_StatusText = "Store single Preset to RENBELIX cancelled"
                    End If
                Else
                    myDialog_Info.MyMsgBox("No Presets available!            ", MsgBoxStyle.OkOnly, "Store Single Preset to RENBELIX", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
                    G_StatusText = "Store single Preset: no Presets available!"
                End If
            End If
            TSS_Global_Status.Text = G_StatusText

            UC_Volume1.ReleaseBargraph = UC_Volume1.ReleaseBargraph_Backup_F
        End If
    End Sub

#End Region

#Region "Events called by Menu_Project_MouseUp MMB/MB_Clear/Protected/Copy -> G_LastPresetFrom. Menu_H_Project_Project/RENBELIX_Click"

    ''' <summary>
    ''' Handles a mouse-up on a project preset item, with PresetNr parsed from the item text by
    ''' GetPresetNr. Only a left press recorded at mouse-down acts. A selected mode button clears,
    ''' protects or unprotects, copies or renames the slot. Otherwise, when myItemSelected is set,
    ''' the slot is loaded and the view is reset to the inputs and channel Ch_01.
    ''' </summary>
    Private Sub Menu_Project_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim PresetNr As Byte

        PresetNr = GetPresetNr(sender.text)
        ' Cleared first, so that the final check changes the status bar only when a branch has set
        ' a new message.
        G_StatusText = ""
        If (MB = MouseButtons.Left) Then
            If MMB_Clear.Selected Then
                If myDialog_Info.MyMsgBox("Do you want to clear the Preset?", MsgBoxStyle.OkCancel, "Clear Preset", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px") = System.Windows.Forms.DialogResult.OK Then
                    ClearPreset(PresetNr)
                End If
                ' The count and an open factory setup dialog are refreshed even when the clear is
                ' cancelled.
                Count_Anzahl_Project_Presets_Prom_Prest_Array()

                If myDialog_Project_Factory_Setup.Visible Then
                    myDialog_Project_Factory_Setup.Project_Factory_Setup()
                End If
            ElseIf MMB_Protected.Selected Then
                ' A slot whose name contains "-empty-" keeps its protection flag unchanged. The
                ' project drop-down is reopened in both cases so that the user can go on choosing.
                If Not Preset(PresetNr).Preset_Name.Contains("-empty-") Then
                    Preset(PresetNr).PresetProtected = Not Preset(PresetNr).PresetProtected
                    Set_Project_modified_F()
                    If Preset(PresetNr).PresetProtected Then
                        G_StatusText = "Protect Project Preset " & PresetNr & " done"
                    Else
                        G_StatusText = "Unprotect Project Preset " & PresetNr & " done"
                    End If
                End If
                Menu_H_Project.ShowDropDown()
            ElseIf MMB_Copy.Selected Then
                ' Menu_Presets_Copy reads its source from G_LastPresetFrom, so the clicked slot
                ' must be stored there before the call.
                G_LastPresetFrom = PresetNr
                Menu_Presets_Copy()
                ' Menu_Presets_Copy leaves its result in G_StatusText. It is shown here, and the
                ' final check shows it again.
                TSS_Global_Status.Text = G_StatusText
                Count_Anzahl_Project_Presets_and_set_Name_to_Project_Menu()
            ElseIf MMB_Rename.Selected Then
                ' The dialog starts with the slot's current name and description. On OK both
                ' replace the slot's values, and its menu entry is rebuilt.
                myDialog_RenameProjectPreset.NewPresetName.Text = Preset(PresetNr).Preset_Name
                myDialog_RenameProjectPreset.TB_Description.Text = Preset(PresetNr).Description
                myDialog_RenameProjectPreset.Label6.Text = "The Description will not be stored on the RENBELIX!"
                myDialog_RenameProjectPreset.Form_Header_Text = "Rename Project Preset"
                If myDialog_RenameProjectPreset.ShowDialog(Me) = DialogResult.OK Then
                    Preset(PresetNr).Preset_Name = myDialog_RenameProjectPreset.NewPresetName.Text
                    Preset(PresetNr).Description = myDialog_RenameProjectPreset.TB_Description.Text
                    MenuItem_Project_Set_Name(PresetNr, PresetNr & ": " & Preset(PresetNr).Preset_Name, Preset(PresetNr).Description)
                    TSS_Global_Status.Text = "Rename Project Preset " & PresetNr & " done"
                    Set_Project_modified_F()
                End If
            ElseIf myItemSelected Then
                ' Menu_Project_Click2 can return without loading when the password check fails or
                ' the unsaved-changes prompt is not confirmed. The view reset below runs in either
                ' case.
                Menu_Project_Click2(sender)
                CB_std_View_IoC.Checked = True
                Ini_View_Inputs = True
                CB_std_View_IoC_All.Checked = True
                Ini_View_All_Channels_with_same_Input = True
                UC_Overview1.SetInCh( _
                               "Ch_01", _
                               False _
                               )
            End If
        End If

        If G_StatusText <> "" Then
            TSS_Global_Status.Text = G_StatusText
        End If

    End Sub


    ''' <summary>
    ''' Handles a mouse-up on a preset item of the master RENBELIX, acting only on a left press.
    ''' Nothing runs while A_SendCommandAndReceiveWithTimeout_ongoing_F is set. Clear, protect, copy
    ''' and rename each need the password check first. With no mode selected, the preset is loaded
    ''' through Menu_RENBELIX_Click2. Local caches of the device's names and protection flags are
    ''' kept in Preset_Names_from_RENBELIX and Preset_Protected_from_RENBELIX.
    ''' </summary>
    Private Sub Menu_RENBELIX_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim PresetNr As Byte
        Dim myRENBELIXNr As Integer
        Dim ack As Boolean
        Dim a_ret As Integer

        PresetNr = GetPresetNr(sender.text)
        myRENBELIXNr = G_MasterRENBELIX

        If MB = MouseButtons.Left Then

            ' If no other action (like Command sending) is ongoing
            If Not A_SendCommandAndReceiveWithTimeout_ongoing_F Then
                If MMB_Clear.Selected Then
                    If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
                        If myDialog_Info.MyMsgBox("Do you want to clear the Preset?", MsgBoxStyle.OkCancel, "Clear Preset", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px") = System.Windows.Forms.DialogResult.OK Then
                            ' The menu entry and both caches are set to empty before anything is
                            ' sent, and they stay that way even if the commands below fail.
                            MenuItem_RENBELIX_Set_Name_and_Enable(PresetNr, "-empty-")
                            MenuItem_RENBELIX_Set_Enable(PresetNr, False)

                            Preset_Names_from_RENBELIX(PresetNr) = "-empty-"
                            Preset_Protected_from_RENBELIX(PresetNr) = False

                            Write_Preset_Name_To_OutBuf("-empty-", False, 0)
                            ' Byte 17 carries the zero-based slot for eCMD_SetPresetName. Example:
                            ' clearing RENBELIX preset 5 sends 4.
                            MyOutputReportBuffer(17) = PresetNr - 1

                            ack = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetPresetName, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                            ' Store_PresetNrUsed runs only after the name command was
                            ' acknowledged. Its result is kept in ack but is not used further
                            ' here.
                            If ack Then
                                ack = Store_PresetNrUsed(G_MasterRENBELIX, Get_UsedBits, PresetNr)
                            End If
                        End If
                    End If
                ElseIf MMB_Protected.Selected Then
                    If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
                        ' The cached flag is toggled before the exchange and is not reverted if
                        ' the exchange fails. For an empty slot the exchange still runs and sends
                        ' the unchanged flag.
                        If Not Preset_Names_from_RENBELIX(PresetNr).Contains("-empty-") Then
                            Preset_Protected_from_RENBELIX(PresetNr) = Not Preset_Protected_from_RENBELIX(PresetNr)
                        End If

                        ' The RENBELIX protect, copy and rename actions share one exchange: a first
                        ' command carrying the preset number in byte 5, then
                        ' Send_PresetName_to_DC_Shadow, then a second command carrying the number
                        ' plus 128. For example, preset 3 is sent as 3 and then as 131. A reply
                        ' byte 1 of 0 counts as success.
                        MyOutputReportBuffer(5) = PresetNr
                        MyOutputReportBuffer(6) = 0 'Low_Byte_free
                        If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCPreset, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                            If MyInputReportBuffer(1) = 0 Then
                                If Send_PresetName_to_DC_Shadow(Preset(PresetNr), Preset_Names_from_RENBELIX(PresetNr), Preset_Protected_from_RENBELIX(PresetNr), DC_or_Preset.eLocal_Preset, myRENBELIXNr) Then
                                    ' The output buffer is cleared between the two commands, and
                                    ' then only byte 5 is set for eCMD_SetDCPreset.
                                    HID_Clear_OutputReport_Buffer()
                                    MyOutputReportBuffer(5) = PresetNr + 128
                                    If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCPreset, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                                        If MyInputReportBuffer(1) = 0 Then
                                            If Preset_Protected_from_RENBELIX(PresetNr) Then
                                                G_StatusText = "Protect RENBELIX Preset " & PresetNr & " done"
                                            Else
                                                G_StatusText = "Unprotect RENBELIX Preset " & PresetNr & " done"
                                            End If
                                        Else
                                            ShowErrorEE()
                                        End If
                                    Else
                                    End If
                                Else
                                End If
                            Else
                                ShowErrorEE()
                            End If
                        Else
                        End If
                        ' The RENBELIX drop-down is reopened after protecting, whether or not the
                        ' exchange succeeded.
                        Menu_H_RENBELIX.ShowDropDown()
                    End If
                ElseIf MMB_Copy.Selected Then
                    If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
                        myDialog_CopyPreset.PresetNrTo.Visible = True
                        myDialog_CopyPreset.TB_NewPresetName.Text = Preset_Names_from_RENBELIX(PresetNr)
                        myDialog_CopyPreset.L_From_Preset.Text = PresetNr & ": " & Preset_Names_from_RENBELIX(PresetNr)
                        ' The copy target defaults to 1 each time the dialog opens. The dialog's
                        ' list starts with a "(select)" entry, so SelectedIndex below is the slot
                        ' number itself.
                        G_LastPresetTo = 1
                        myDialog_CopyPreset.InitItems(PresetNr, G_LastPresetTo, "Copy RENBELIX Preset", 4)
                        If myDialog_CopyPreset.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                            Dim PresetNrFrom As Byte
                            Dim PresetNrTo As Byte
                            Dim Source_Name As String
                            PresetNrFrom = PresetNr
                            PresetNrTo = myDialog_CopyPreset.PresetNrTo.SelectedIndex
                            Source_Name = myDialog_CopyPreset.TB_NewPresetName.Text
                            ' Slot 0 is never a copy source or target on the RENBELIX. When the check
                            ' fails nothing is sent.
                            If (PresetNrFrom > 0) And (PresetNrTo > 0) Then
                                MyOutputReportBuffer(5) = PresetNrFrom
                                MyOutputReportBuffer(6) = 0   'Low_Byte_free

                                If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCPreset, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                                    ' Send_PresetName_to_DC_Shadow receives the project preset
                                    ' numbered like the target slot, the name from the dialog and
                                    ' the source slot's cached protection flag.
                                    If Send_PresetName_to_DC_Shadow(Preset(PresetNrTo), Source_Name, Preset_Protected_from_RENBELIX(PresetNrFrom), DC_or_Preset.eLocal_Preset, myRENBELIXNr) Then
                                        HID_Clear_OutputReport_Buffer()
                                        MyOutputReportBuffer(5) = PresetNrTo + 128
                                        If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCPreset, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                                            If MyInputReportBuffer(1) = 0 Then
                                                MenuItem_RENBELIX_Set_Name_and_Enable(PresetNrTo, Source_Name)
                                                Preset_Names_from_RENBELIX(PresetNrTo) = Source_Name
                                                ' The protection flag is copied only for targets
                                                ' below 10. For targets 10 and above, the cached
                                                ' flag keeps its previous value.
                                                If PresetNrTo < 10 Then
                                                    Preset_Protected_from_RENBELIX(PresetNrTo) = Preset_Protected_from_RENBELIX(PresetNrFrom)
                                                End If
                                                G_StatusText = "Copy RENBELIX Preset from " & PresetNrFrom & " to " & PresetNrTo & " done"
                                                G_LastPresetTo = PresetNrTo
                                            Else
                                                ShowErrorEE()

                                            End If
                                        Else
                                        End If
                                    Else
                                    End If
                                End If
                            End If
                        End If
                    End If
                ElseIf MMB_Rename.Selected Then
                    ' Sends the typed name through the two-command exchange. The menu entry and
                    ' the cached name change only when both replies report 0 in byte 1.
                    If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) Then
                        myDialog_RenameRENBELIXPreset.NewPresetName.Text = Preset_Names_from_RENBELIX(PresetNr)
                        myDialog_RenameRENBELIXPreset.Form_Header_Text = "Rename RENBELIX Preset"
                        myDialog_RenameRENBELIXPreset.Label2.Text = "Enter Name"
                        If myDialog_RenameRENBELIXPreset.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                            Dim newName As String
                            newName = myDialog_RenameRENBELIXPreset.NewPresetName.Text
                            MyOutputReportBuffer(5) = PresetNr
                            MyOutputReportBuffer(6) = 0 'Low_Byte_free

                            If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCPreset, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                                If MyInputReportBuffer(1) = 0 Then
                                    If Send_PresetName_to_DC_Shadow(Preset(PresetNr), newName, Preset_Protected_from_RENBELIX(PresetNr), DC_or_Preset.eLocal_Preset, myRENBELIXNr) Then
                                        HID_Clear_OutputReport_Buffer()
                                        MyOutputReportBuffer(5) = PresetNr + 128
                                        If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCPreset, myRENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) Then
                                            If MyInputReportBuffer(1) = 0 Then
                                                G_StatusText = "Rename RENBELIX Preset " & PresetNr & " done"

                                                MenuItem_RENBELIX_Set_Name_and_Enable(PresetNr, newName)
                                                Preset_Names_from_RENBELIX(PresetNr) = newName
                                            Else
                                                ShowErrorEE()

                                            End If
                                        Else
                                        End If
                                    Else
                                    End If
                                Else
                                    ShowErrorEE()
                                End If
                            Else
                            End If
                        End If
                    End If
                Else  ' Load RENBELIX-Preset
                    ' Only a return of 0 from Menu_RENBELIX_Click2 resets the view to the inputs and
                    ' channel Ch_01.
                    a_ret = Menu_RENBELIX_Click2(sender)
                    If a_ret = 0 Then
                        CB_std_View_IoC.Checked = True
                        Ini_View_Inputs = True
                        CB_std_View_IoC_All.Checked = True
                        Ini_View_All_Channels_with_same_Input = True
                        UC_Overview1.SetInCh( _
                                           "Ch_01", _
                                           False _
                                           )
                    End If
                End If
            End If
            ' G_StatusText is not cleared in this handler, so a branch that sets no message shows
            ' the previous text again.
            TSS_Global_Status.Text = G_StatusText
        End If
    End Sub

#End Region

#Region "Events called by Menu_H_Factory_Click/ FP-Preset selected"

    Private Sub Menu_FactoryPresets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_H_Factory.Click
        ' Preset names are re-read only without remote control and when a master RENBELIX exists.
        If Not G_RemoteControlOn_F And G_MasterRENBELIX > -1 Then
            RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)
        End If
        ' The factory drop-down opens whether or not the names were re-read.
        Menu_H_Factory.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Loads a factory preset of the master RENBELIX into the settings, Preset(0), once
    ''' CurrentSetupModified_FlagHandle returns OK. The preset number is parsed from the item's
    ''' Name, whereas the project and RENBELIX menus parse the Text.
    ''' </summary>
    Private Sub Menu_FP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PresetNr As Byte
        Dim S_Delay1 As Single
        Dim myDialogResult As DialogResult

        ' The delay of input 1 is saved before loading and written back for the two 7-segment
        ' display types that include delay. Example: with 12.5 ms set and display type
        ' e_7_Segments_Delay, input 1 still has 12.5 ms after the factory preset is loaded.
        S_Delay1 = CType(Preset(0).In(1).Delay.ms_Value, Single)

        myDialogResult = CurrentSetupModified_FlagHandle()
        If myDialogResult = DialogResult.OK Then
            PresetNr = GetPresetNr(sender.name)
            If Load_Preset(PresetNr, 0, False, G_MasterRENBELIX, PresetType.FactoryPreset) Then
                If (RENBELIX_Status(G_MasterRENBELIX).Display_Type = LED_Display_types_e.e_7_Segments_Delay) Or (RENBELIX_Status(G_MasterRENBELIX).Display_Type = LED_Display_types_e.e_7_Segments_Preset_Delay) Then
                    Preset(0).In(1).Delay.ms_Value = S_Delay1
                End If
                ' The loaded settings are pushed to the main graph and added as the next undo
                ' step. The modified flag is cleared because the settings now match the loaded
                ' preset.
                Preset_to_Array__fix_to_Main_Graph(0)
                AddPresetToUndo(eUndoPosition.eNext)
                Output_Statusbar_PresetName(Preset(0).Preset_Name)
                TSS_PresetName.ToolTipText = ""
                Clear_SettingsModified_F()
                G_StatusText = "Load Factory Preset '" & Preset(0).Preset_Name & "' done"
                ' Passes e_Set_PowerOn, where loading a project preset passes e_DoNotSet_PowerOn.
                If_RCon_SendPreset0toDSCandCallPCH("", e_SetPowerOnPreset.e_Set_PowerOn)
                LastUsedPreset_LoadPresetFromRENBELIXPresetList = PresetNr
                UC_Graph1.Set_EQ_Line_and_Lable_Attributes(-1, UserC_Graph.IsSelected_e.is_nothing)
                ' With remote control on, the loaded factory preset is also recorded and set as
                ' the power-on preset, and the names and menus are refreshed.
                If G_RemoteControlOn_F Then
                    G_PresetNr_PowerOn_Preset = PresetNr
                    JustSetPowerOnPresetNr(PresetNr, True, G_MasterRENBELIX)
                    RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)
                    Output_Menu()
                End If
                CB_std_View_IoC.Checked = True
                Ini_View_Inputs = True
                CB_std_View_IoC_All.Checked = True
                Ini_View_All_Channels_with_same_Input = True
                UC_Overview1.SetInCh( _
                                   "Ch_01", _
                                   False _
                                   )
            End If
        End If

        TSS_Global_Status.Text = G_StatusText
    End Sub

#End Region

#Region "Events called by Menu_Project = MouseUp_Project_H, Menu_H_Project_Click"

    ''' <summary>
    ''' Records the pressed buttons for Menu_Project_MouseUp and keeps the project drop-down open.
    ''' </summary>
    Private Sub Menu_Project_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MB = Control.MouseButtons
        Menu_H_Project.ShowDropDown()
    End Sub

    Private Sub Menu_RENBELIX_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MB = Control.MouseButtons
        Menu_H_RENBELIX.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Cancels every closing request of a drop-down that uses this handler.
    ''' </summary>
    Private Sub Menu_Presets_Close(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs)
        e.Cancel = True
    End Sub

#End Region

    ''' <summary>
    ''' Invalidates the item under the mouse so that it is redrawn on each move.
    ''' </summary>
    Private Sub Menu_Project_RENBELIX_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.invalidate()
    End Sub

#Region "Project Presets"

    ''' <summary>
    ''' Counts the project presets 1 to 20 whose name is not "-empty-" into G_NrOfAvailableProjectPresets.
    ''' </summary>
    Public Sub Count_Anzahl_Project_Presets_Prom_Prest_Array()
        G_NrOfAvailableProjectPresets = 0
        For PresetNr As Integer = 1 To 20
            ' InStr returns 0 only when "-empty-" is absent, so such names are counted. Example: a
            ' name like "A-empty-B" also counts as empty, and 20 slots with 3 empty ones give 17.
            If InStr(Preset(PresetNr).Preset_Name, "-empty-") = 0 Then G_NrOfAvailableProjectPresets += 1
        Next
    End Sub

    ''' <summary>
    ''' Rewrites the menu text of all 20 project slots as "n: name" with the slot's description as
    ''' the extra text, then recounts the used slots.
    ''' </summary>
    Public Sub Count_Anzahl_Project_Presets_and_set_Name_to_Project_Menu()
        For PresetNr As Integer = 1 To 20
            MenuItem_Project_Set_Name(PresetNr, PresetNr & ": " & Preset(PresetNr).Preset_Name, Preset(PresetNr).Description)
        Next
        Count_Anzahl_Project_Presets_Prom_Prest_Array()
    End Sub

    Public Function Check_if_all_Project_Presets_empty() As Boolean
        ' Recounts before testing, so the result always reflects the current Preset array. The
        ' result is True only when every slot from 1 to 20 has "-empty-" in its name.
        Count_Anzahl_Project_Presets_Prom_Prest_Array()
        Return G_NrOfAvailableProjectPresets = 0
    End Function

    ''' <summary>
    ''' Copies project preset G_LastPresetFrom under the name from the dialog to the chosen project slot.
    ''' </summary>
    Private Sub Menu_Presets_Copy()
        Dim PresetNrTo As Integer
        myDialog_CopyPreset.PresetNrTo.Visible = True
        myDialog_CopyPreset.TB_NewPresetName.Text = Preset(G_LastPresetFrom).Preset_Name
        myDialog_CopyPreset.L_From_Preset.Text = G_LastPresetFrom & ": " & Preset(G_LastPresetFrom).Preset_Name
        myDialog_CopyPreset.InitItems(G_LastPresetFrom, 1, "Copy Project Preset", 0)
        If myDialog_CopyPreset.ShowDialog(Me) = DialogResult.OK Then
            ' Entry 0 is "(select)", so the index is the slot number.
            PresetNrTo = myDialog_CopyPreset.PresetNrTo.SelectedIndex
            ' The whole source slot is cloned into the target first, and the name from the dialog
            ' then replaces the cloned name.
            ClonePreset(Preset(G_LastPresetFrom), Preset(PresetNrTo))
            Preset(PresetNrTo).Preset_Name = myDialog_CopyPreset.TB_NewPresetName.Text
            Set_Project_modified_F()
            G_StatusText = "Copy Project Preset from " & G_LastPresetFrom & " to " & PresetNrTo & " done"
        Else
            G_StatusText = "Copy Project Preset cancelled"
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked project preset into the settings, Preset(0).
    ''' </summary>
    Private Sub Menu_Project_Click2(ByVal sender As Object)
        ' Exits at once when the Verify_if_RC_on password check fails. Nothing further happens
        ' unless CurrentSetupModified_FlagHandle returns OK.
        If Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then Exit Sub
        If CurrentSetupModified_FlagHandle() = DialogResult.OK Then
            Dim PresetNr As Byte = GetPresetNr(sender.text)
            ' After the slot is copied into Preset(0), the graph, undo list and status bar are
            ' updated. Then If_RCon_SendPreset0toDSCandCallPCH runs with e_DoNotSet_PowerOn.
            ClonePreset(Preset(PresetNr), Preset(0))
            Preset_to_Array__fix_to_Main_Graph(0)
            AddPresetToUndo(eUndoPosition.eNext)
            TSS_PresetName.Text = "Project Preset " & PresetNr & ": " & Preset(0).Preset_Name
            TSS_PresetName.ToolTipText = Preset(0).Description
            Clear_SettingsModified_F()
            If_RCon_SendPreset0toDSCandCallPCH("", e_SetPowerOnPreset.e_DoNotSet_PowerOn)
            UC_Graph1.Set_EQ_Line_and_Lable_Attributes(-1, UserC_Graph.IsSelected_e.is_nothing)
            G_StatusText = "Load Project Preset '" & Preset(0).Preset_Name & "' done"
        End If
    End Sub

    ''' <summary>
    ''' Reads presets 1 to 20 of the master RENBELIX into the project presets. CheckPresets: stop with a message when
    ''' the RENBELIX holds none.
    ''' </summary>
    Public Sub LoadAllPresetFromRENBELIX(ByVal UPorFP As PresetType, ByVal CheckPresets As Boolean)
        ' When the names cannot be read, neither the presets nor G_StatusText change, and the
        ' earlier status text is shown again below.
        If Load_All_User_or_Factory_PresetNames(G_MasterRENBELIX, CheckPresets, True, UPorFP) Then
            If ReadAllPresetsFromRENBELIX(UPorFP) Then
                Count_Anzahl_Project_Presets_and_set_Name_to_Project_Menu()
                Set_Project_modified_F()
                G_StatusText = "Load all Presets from RENBELIX done"
            Else
                G_StatusText = "Load all Presets from RENBELIX error"
            End If
        End If
        TSS_Global_Status.Text = G_StatusText
    End Sub

    ''' <summary>
    ''' Sets the program up for the project's model after New or Open (without a master RENBELIX the project's model
    ''' decides the inputs and channels, and ChangeModel compares the master with it); a new project's presets are
    ''' defaulted for its counts, the factory setup starts empty and the menus follow. RENBELIXNr is the master.
    ''' </summary>
    Public Sub SetRENBELIXModelAfterNewOrOpenProject(ByVal RENBELIXNr As Integer)
        ChangeModel_Set_Input_Channel_Ms_Threshold("")
        ' Preset defaults are applied only when Request_Default_Preset_0_All is set. After that,
        ' the factory setup is reset for the new project.
        If Request_Default_Preset_0_All Then Init__Default_Preset()
        myDialog_Project_Factory_Setup.Init_after_new_Project()
        ' The project menu is rebuilt after the factory setup is reset, so that names and count
        ' match the loaded or new project. The main window outputs and the main graph are then
        ' refreshed from Preset(0).
        Count_Anzahl_Project_Presets_and_set_Name_to_Project_Menu()
        Output_W_Main_all()
        Preset_to_Array__fix_to_Main_Graph(0)
    End Sub

#End Region

End Class
