' Handles the main form's File menu commands, the master mute, switching remote control on and
' off, docking the small parameter windows, the view check boxes, and the preset and project
' entries of the menu bar. Most handlers hand the work to shared routines and then copy
' G_StatusText into the status strip. Menu entries are reached by fixed index offsets into the
' dropdown lists of top-level menus 2, 3 and 4 through GetItem. CB_RC_OnOff_Enabled stops the
' remote-control toggle from running again while it is already running, and CB_std_Dock_Checked
' copies the dock check box so other code can read it.
Partial Public Class RC1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Put back into L_Header when a project is closed.
    ''' </summary>
    Public Const Header_Text As String = "Digital Sound Control"
    ''' <summary>
    ''' Re-entry guard for CB_RC_OnOff_ChangeCheck; True only while that routine runs.
    ''' </summary>
    Dim CB_RC_OnOff_Enabled As Boolean
    ''' <summary>
    ''' Copy of CB_std_Dock.Checked, updated only in CB_std_Dock_Click.
    ''' </summary>
    Public CB_std_Dock_Checked As Boolean
    ''' <summary>
    ''' Upper bound of the My_Form loop that repositions undocked windows; the loop starts at index
    ''' 1.
    ''' </summary>
    Public Nr_Of_Handles As Integer

#Region "File Main Menu"

    Private Sub Menu_File_CloseProject_Click(sender As System.Object, e As System.EventArgs) Handles Menu_File_CloseProject.Click
        ' Only OK or No from the save prompt lets the close go ahead; any other result leaves the
        ' project open.
        Dim tmp As DialogResult = ProjectModified_then_SaveProject()
        If tmp = DialogResult.OK Or tmp = DialogResult.No Then
            Clear_ProjectModified_F()
            G_Projectloaded_F = False
            Project_RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
            ' All 20 project entries are reset to "n: -empty-" and hidden; for example, entry 4
            ' becomes "4: -empty-".
            For n = 1 To 20
                MenuItem_Project_Set_Name(n, CStr(n) & ": -empty-", "")
                MenuItem_Project_Set_Visible(n, False)
            Next n
            ' Project flag and model are cleared first, so the device comparison runs with no
            ' project loaded.
            HID_Compare_ConnectedRENBELIX_to_ProjectRENBELIX(G_MasterRENBELIX)
            If myDialog_Project_Factory_Setup.Visible Then
                myDialog_Project_Factory_Setup.Project_Factory_Setup()
            End If
            Output_W_Main_all()
            MenuItems_forProject(False)
            L_Header.Text = Header_Text
            Set_Project_Name_Text(e_Project_Name_Status.e_no_Project_open, "")
            G_StatusText = "Close Project done"
        Else
            G_StatusText = "Close Project cancelled"
        End If
        ' These three calls run on both the close and the cancel path, so undo history is dropped
        ' even when the close is cancelled.
        UC_Overview1.My_Refresh_Overview(True)
        UC_Overview1.Link_Reset_All()
        Reset_Undo()
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_File_SaveProject_Click(sender As Object, e As EventArgs) Handles Menu_File_SaveProject.Click
        ' Save_Project leaves its result in G_StatusText, which is shown next.
        Save_Project(SaveStyle.Save)
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_File_SaveProjectAs_Click(sender As Object, e As EventArgs) Handles Menu_File_SaveProjectAs.Click
        Save_Project(SaveStyle.SaveAs)
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_File_ImportPreset_Click_1(sender As Object, e As EventArgs) Handles Menu_File_ImportPreset.Click
        ' The project is marked modified only when the preset import reports success.
        If Open_Preset(SettingsOrProject.Project) = True Then
            Set_Project_modified_F()
            If myDialog_Project_Factory_Setup.Visible Then
                myDialog_Project_Factory_Setup.Project_Factory_Setup()
            End If
        End If
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_File_ExportPreset_Click_1(sender As Object, e As EventArgs) Handles Menu_File_ExportPreset.Click
        Export_Preset_or_Settings(ExportStyle.ExportPreset)
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_File_ImportSettings_Click(sender As Object, e As EventArgs) Handles Menu_File_ImportSettings.Click
        ' The settings import needs the password check; the view flags set below are forced even
        ' when the check fails.
        If Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = True Then
            If Open_Preset(SettingsOrProject.Settings) = True Then
                ' The imported settings name is read from Preset(0).
                TSS_PresetName.Text = "Settings: " & Preset(0).Preset_Name
            End If
            TSS_Global_Status.Text = G_StatusText
            If myDialog_Project_Factory_Setup.Visible Then
                myDialog_Project_Factory_Setup.Project_Factory_Setup()
            End If
        End If
        ' View_InOrCh_CheckedChanged listens to Click, so setting Checked here does not raise it,
        ' and the matching Ini flags are set directly.
        CB_std_View_IoC.Checked = True
        Ini_View_Inputs = True
        CB_std_View_IoC_All.Checked = True
        Ini_View_All_Channels_with_same_Input = True
        UC_Overview1.SetInCh("Ch_01", False)
    End Sub

    Private Sub Menu_File_ExportSettings_Click(sender As Object, e As EventArgs) Handles Menu_File_ExportSettings.Click
        Export_Preset_or_Settings(ExportStyle.ExportSettings)
        TSS_Global_Status.Text = G_StatusText
    End Sub

    ''' <summary>
    ''' Has no Handles clause. The recent-project number comes from the first character of the
    ''' sender's name.
    ''' </summary>
    Public Sub Menu_RecentProjects_Click(sender As System.Object, e As System.EventArgs)
        Dim tmp As DialogResult
        Dim NewProject_Nr As Byte

        ' Late-bound name read: a name starting with "7" gives 7 and opens
        ' RecentProjectsFilename(7). Only one digit is read, and a non-digit first character makes
        ' Convert.ToByte throw.
        NewProject_Nr = Convert.ToByte(Microsoft.VisualBasic.Left(sender.name, 1))

        ' Preset as the status, so the cancelled text stays when the save prompt is cancelled.
        G_StatusText = "Open Project cancelled"

        tmp = ProjectModified_then_SaveProject()
        If tmp = DialogResult.OK Or tmp = DialogResult.No Then
            G_Filename_Project = RecentProjectsFilename(NewProject_Nr)
            ' Folder and file name are stored, and Menu_File_OpenProjectLocation uses the folder.
            Ini_LastUsedPath = System.IO.Path.GetDirectoryName(G_Filename_Project)
            Ini_LastUsedName = System.IO.Path.GetFileName(G_Filename_Project)
            Open_Project_and_Setup()
            UC_Overview1.My_Refresh_Overview(True)
            If myDialog_Project_Factory_Setup.Visible Then
                myDialog_Project_Factory_Setup.Project_Factory_Setup()
            End If
        End If
        TSS_Global_Status.Text = G_StatusText
    End Sub

    Private Sub Menu_File_OpenProjectLocation_Click(sender As System.Object, e As System.EventArgs) Handles Menu_File_OpenProjectLocation.Click
        ' Explorer is started only on a Windows NT platform; elsewhere the click does nothing.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Process.Start("explorer.exe", Ini_LastUsedPath)
    End Sub

    Private Sub Menu_File_Exit_Click(sender As System.Object, e As System.EventArgs) Handles Menu_File_Exit.Click
        DoClose()
    End Sub

#End Region
#Region "Mutes"

    Private Sub CB_MasterMute_Click(sender As System.Object, e As System.EventArgs) Handles CB_std_MasterMute.Click, CB_std_MasterMute_Volume.Click
        ' Both master-mute buttons share this handler; the plain button mutes directly.
        If sender Is CB_std_MasterMute Then
            Do_Master_Mute(G_MasterRENBELIX, CB_std_MasterMute.Checked)
        ElseIf sender Is CB_std_MasterMute_Volume Then
            ' The flag is set right before each Sync1 call, as in Do_Master_Mute.
            _Sync1_once_ = True
            ' The volume-bar mute is sent as the input-1 volume parameter with the encoder
            ' master-mute toggle detail.
            Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, IoC_Nr_te.e_IoC_Nr_1, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, Detailed_Parameter_te.e_In_EncVol_toggle_MasterMute)
        End If
    End Sub

    ''' <summary>
    ''' A RENBELIXNr of -1 means no device, and nothing happens. After the password check, every
    ''' channel's Channel_OnOff gets state. A single Sync1 call in channel scope then sends the mute
    ''' to all channels, with link bits widened for the call and restored after it.
    ''' Global_1_InputOrChannel is left at e_Ch afterwards.
    ''' </summary>
    Sub Do_Master_Mute(RENBELIXNr As Integer, state As Boolean)
        Dim tmp As eChLinkBits
        Dim CH_count As Integer
        If RENBELIXNr > -1 Then
            If Handle_Password(e_Password.Verify_if_RC_on, RENBELIXNr, True) = True Then
                CH_count = RENBELIX_Status(RENBELIXNr).NrOfCh
                For n = 1 To CH_count
                    Main_Graph_AoA.Array_Ch_GainPhase(n).Channel_OnOff = state
                Next n
                If RENBELIXNr > -1 Then
                    Global_1_InputOrChannel = IoC_te.e_Ch
                    tmp = Global_7_LinkBits
                    ' Mask with one bit per channel: 4 channels gives 2^4 - 1 = 15 (binary 1111),
                    ' 8 channels gives 255.
                    Global_7_LinkBits = Math.Pow(2, RENBELIX_Status(RENBELIXNr).NrOfCh) - 1
                    ' The link number depends on channel count and link order; a count not listed
                    ' leaves Global_Ch_LinkNr unchanged. For example, 6 channels with the new
                    ' order gives 6, and the old order handles only 2 and 4.
                    If RENBELIX_Status(RENBELIXNr).d_Bit_new_Link_Order Then
                        Select Case RENBELIX_Status(RENBELIXNr).NrOfCh
                            Case 1
                                Global_Ch_LinkNr = 0
                            Case 2
                                Global_Ch_LinkNr = 1
                            Case 4
                                Global_Ch_LinkNr = 2
                            Case 6
                                Global_Ch_LinkNr = 6
                            Case 8
                                Global_Ch_LinkNr = 4
                        End Select 'RENBELIX_Status(CInt(RENBELIXNr)).NrOfCh
                    Else
                        Select Case RENBELIX_Status(RENBELIXNr).NrOfCh
                            Case 2
                                Global_Ch_LinkNr = 1
                            Case 4
                                Global_Ch_LinkNr = 0
                        End Select 'RENBELIX_Status(CInt(RENBELIXNr)).NrOfCh
                    End If
                    _Sync1_once_ = True
                    Sync1(Param_Handler_te.e_Ch_Mute, IoC_te.e_Ch, G_Main_ChNr, OLD_RENBELIX_Parameter_13_te.eParamChMuteOnOff, 0, Detailed_Parameter_te.e_Ch_Mute_OnOff)
                    ' Restores the user's link bits so later edits are not applied to every
                    ' channel.
                    Global_7_LinkBits = tmp
                End If
                Set_MuteButton_Font_and_Color()
                UC_Overview1.Set_G_Refresh_Overview_F(True, False)
                ' Asks for an undo step after the mute.
                G_Make_Undo = eUndoPosition.eNext
            Else 'Handle_Password RC on
                ' Password refused: the button is unchecked and restyled, and no channel is
                ' changed.
                CB_std_MasterMute.Checked = False
                Set_MuteButton_Font_and_Color()
            End If 'Handle_Password RC on
        End If 'RENBELIXNr
    End Sub

    ''' <summary>
    ''' The master mute shows bold while checked; its colours follow the checked state.
    ''' </summary>
    Public Sub Set_MuteButton_Font_and_Color()
        ' IIf returns Object, which is converted to Font on assignment.
        CB_std_MasterMute.Font = IIf(CB_std_MasterMute.Checked, ChFont_selected, ChFont_deselected)
        CB_std_MasterMute.Set_Color()
    End Sub

#End Region
#Region "Button RC_On_Off"
    ''' <summary>
    ''' Called only through the guard in Buttons_CheckedChanged. If remote control is off, it
    ''' flushes the HID queue and then writes or reads settings before switching on, as
    ''' CB_std_RC_Direction selects. If it is on, it switches off and redraws the graph. Group
    ''' control is enabled only while the RC button is unchecked.
    ''' </summary>
    Sub CB_RC_OnOff_ChangeCheck()
        W_Network.CB_Group_Control.Enabled = Not CB_std_RC_OnOff.Checked
        If G_RemoteControlOn_F = False Then
            If G_MasterRENBELIX > -1 Then
                If IsNothing(RENBELIX_Status(G_MasterRENBELIX).HID_Handle) = False Then
                    ' Discards queued HID reports of the master device before the transfer, and
                    ' only when a handle exists.
                    RENBELIX_Status(CInt(G_MasterRENBELIX)).HID.FlushQueue(RENBELIX_Status(G_MasterRENBELIX).HID_Handle)
                End If
                If CB_std_RC_Direction.Checked = True Then
                    ' The write direction needs the full password check; on refusal the routine
                    ' exits early, so the group buttons and overview refresh below are skipped.
                    If Handle_Password(e_Password.Verify, G_MasterRENBELIX, True) = False Then
                        CB_std_RC_OnOff.Checked = False 'ausserhalb macht ein change
                        Exit Sub
                    Else
                        ' The write result is not acted on; either outcome continues below.
                        If Write_Settings_and_RC_on() = True Then
                            'OK
                        Else

                        End If
                    End If
                Else
                    ' The read direction needs no password here; on success it selects channel 1
                    ' and checks the mute state.
                    If Read_Settings_and_RC_on() = True Then
                        'OK
                        UC_Overview1.SetInCh("Ch_01", False)
                        CheckMute()
                    Else
                        'NOK
                    End If
                End If
            End If 'G_MasterRENBELIX > -1
        Else 'G_RemoteControlOn_F = 0
            ' Remote control is already on, so this click turns it off.
            RemoteControlOff_and_Status()
            ''Graph:
            UC_Graph1.Output_Graph_Password()
            UC_Graph1.Refresh()
            CB_std_RV_OnOff.Visible = False
        End If 'G_RemoteControlOn_F = 0
        If myDialog_Project_Factory_Setup.Visible Then
            myDialog_Project_Factory_Setup.Project_Factory_Setup()
        End If
        ' Runs after every path except the early password exit.
        Handle_Group_Control_Buttons()
        UC_Overview1.Set_G_Refresh_Overview_F(True, False)
    End Sub

    ''' <summary>
    ''' Shared Click handler for four buttons, told apart by sender.
    ''' </summary>
    Private Sub Buttons_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_std_RC_Direction.Click, CB_std_RC_OnOff.Click, B_Network_2.Click, CB_std_RV_OnOff.Click
        If sender Is CB_std_RV_OnOff Then
            ' The encoder state is switched before the volume window is shown or hidden.
            UC_Volume1.Swith_Volume_Encoder_OnOff()
            ' When checked, the volume window is filled for the master RENBELIX and shown. Otherwise it
            ' is hidden.
            If CB_std_RV_OnOff.Checked Then
                W_Volume.Handle_PU_In_Volume(G_MasterRENBELIX, -1)
                W_Volume.Handle_Show()
            Else
                W_Volume.HideMe()
            End If
            UC_Volume1.Handle_B_Volume_Control(G_MasterRENBELIX)
        ElseIf sender Is CB_std_RC_OnOff Then
            Try
                ' If the RC change leads to another Click on the same button, the nested call is
                ' skipped. An exception clears the flag and is swallowed, so the next click works
                ' again.
                If CB_RC_OnOff_Enabled = False Then
                    CB_RC_OnOff_Enabled = True
                    CB_RC_OnOff_ChangeCheck()
                    CB_RC_OnOff_Enabled = False
                End If
            Catch ex As Exception
                CB_RC_OnOff_Enabled = False
            End Try
        ElseIf sender Is CB_std_RC_Direction Then
            ' The label names the transfer the next switch-on performs: checked writes, unchecked
            ' reads, matching CB_RC_OnOff_ChangeCheck.
            If CB_std_RC_Direction.Checked = True Then
                CB_std_RC_Direction.Text = "Write before RC on"
            Else
                CB_std_RC_Direction.Text = "Read before RC on"
            End If
        ElseIf sender Is B_Network_2 Then
            ' The network window is passed this form.
            W_Network.Show_Network(Me)
        End If
    End Sub
#End Region
#Region "Dock"

    ''' <summary>
    ''' Pins or unpins all nine small windows. When docking, the row is placed first and then each
    ''' window is opened on channel 1 or input 1 data. When undocking, each window's L_Dock is
    ''' cleared.
    ''' </summary>
    Private Sub CB_std_Dock_Click()
        CB_std_Dock_Checked = CB_std_Dock.Checked
        SW_Ch_Gain_Mute_Phase.Set_Pin(CB_std_Dock_Checked)
        SW_Ch_Routing.Set_Pin(CB_std_Dock_Checked)
        SW_Ch_Limiter.Set_Pin(CB_std_Dock_Checked)
        SW_Ch_LPF.Set_Pin(CB_std_Dock_Checked)
        SW_Ch_HPF.Set_Pin(CB_std_Dock_Checked)
        SW_Ch_EQ_Bank.Set_Pin(CB_std_Dock_Checked)
        SW_Ch_Delay.Set_Pin(CB_std_Dock_Checked)
        SW_In_Delay.Set_Pin(CB_std_Dock_Checked)
        SW_In_EQ_Bank.Set_Pin(CB_std_Dock_Checked)
        If CB_std_Dock_Checked = True Then
            ' Positions are set before the windows are opened with their data.
            Position_Small_Windows()
            'updating smallwindows
            SW_Ch_Gain_Mute_Phase.Open(Main_Graph_AoA.Array_Ch_GainPhase(1))
            SW_Ch_Routing.Open(Main_Graph_AoA.Array_Ch_Routing__(1))
            SW_Ch_Limiter.Open(Main_Graph_AoA.Array_Ch_Limiter__(1))
            ' LPF and HPF are filters 6 and 7 of channel 1's EQ filter set.
            SW_Ch_LPF.Open(Main_Graph_AoA.Array_Ch_EQ_Filter(1).P_Class_Single_Filter(6))
            SW_Ch_HPF.Open(Main_Graph_AoA.Array_Ch_EQ_Filter(1).P_Class_Single_Filter(7))
            SW_Ch_EQ_Bank.Open_Ch_EQ(Main_Graph_AoA.Array_Ch_EQ_Filter(1))
            SW_Ch_Delay.Open(Main_Graph_AoA.Array_Ch_Delay____(1))
            SW_In_Delay.Open(Main_Graph_AoA.Array_In_Delay_(1))
            SW_In_EQ_Bank.Open(Main_Graph_AoA.Array_In_EQ____(1))
        Else
            ' With L_Dock cleared, the undocked branch of Position_Small_Windows skips these
            ' windows.
            SW_Ch_Gain_Mute_Phase.L_Dock = False
            SW_Ch_Routing.L_Dock = False
            SW_Ch_Limiter.L_Dock = False
            SW_Ch_LPF.L_Dock = False
            SW_Ch_HPF.L_Dock = False
            SW_Ch_EQ_Bank.L_Dock = False
            SW_Ch_Delay.L_Dock = False
            SW_In_Delay.L_Dock = False
            SW_In_EQ_Bank.L_Dock = False
        End If
    End Sub

#End Region
#Region "View"

    ''' <summary>
    ''' The IoC boxes mean different things by scope: in channel scope they show inputs, otherwise
    ''' channels. Only the label and IoC_All boxes redraw at once; every sender then redraws the
    ''' curves when Do_Fire_in_View_CheckChanged is True.
    ''' </summary>
    Private Sub View_InOrCh_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_std_View_IoC.Click, CB_std_View_IoC_All.Click, CB_std_Sum_Channels.Click, CB_std_Lable_Name.Click, CB_std_Dock.Click
        If sender Is CB_std_Lable_Name Then
            Ini_Label_Name = CB_std_Lable_Name.Checked
            Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
        ElseIf sender Is CB_std_View_IoC Then
            If Global_1_InputOrChannel = IoC_te.e_Ch Then
                Ini_View_Inputs = CB_std_View_IoC.Checked
            Else
                Ini_View_Channels = CB_std_View_IoC.Checked
            End If
        ElseIf sender Is CB_std_View_IoC_All Then
            If Global_1_InputOrChannel = IoC_te.e_Ch Then
                Ini_View_All_Channels_with_same_Input = CB_std_View_IoC_All.Checked
            Else
                Ini_View_All_Inputs = CB_std_View_IoC_All.Checked
            End If
            Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
        ElseIf sender Is CB_std_Sum_Channels Then
            Ini_Sum_Channels = CB_std_Sum_Channels.Checked
        ElseIf sender Is CB_std_Dock Then
            CB_std_Dock_Click()
        End If
        ' Gate for the final redraw; when False, only the immediate redraws above happen.
        If Do_Fire_in_View_CheckChanged = True Then
            ShowCourves(Main_Graph_AoA)
        End If
    End Sub
#End Region

#Region "Windows"

    ''' <summary>
    ''' When docked, the small windows are laid out in one centred row just below this form.
    ''' Otherwise each docked MyForm places itself.
    ''' </summary>
    Sub Position_Small_Windows()
        Dim X_Position As Integer
        Dim NextPosition As Integer
        Dim ShiftX As Integer
        If CB_std_Dock.Checked Then
            ' This is the total width of the docked row. The channel delay is counted only when it
            ' is visible, and routing only when it is visible and G_RENBELIX23_or_single_Input is
            ' False. Windows left out of the total still shift the row.
            ShiftX += IIf(SW_Ch_Delay.Visible = True, SW_Ch_Delay.Size.Width, 0) + SW_Ch_EQ_Bank.Size.Width + SW_Ch_Gain_Mute_Phase.Size.Width + SW_Ch_HPF.Size.Width + SW_Ch_LPF.Size.Width + SW_Ch_Limiter.Size.Width + IIf(SW_Ch_Routing.Visible = True And G_RENBELIX23_or_single_Input = False, SW_Ch_Routing.Size.Width, 0) + SW_In_Delay.Size.Width + SW_In_EQ_Bank.Size.Width
            ' Centres the row: a form at X 100, 1200 wide, with a 1000-wide row gives 100 + (1200
            ' - 1000) / 2 = 200. CInt rounds half to even.
            X_Position = CInt(Me.Location.X + (Me.Size.Width - ShiftX) / 2)
            ' The row's Y is the form's bottom edge. Each window stores MyForm_Location, then
            ' takes it as Location, and NextPosition adds its width for the next window.
            SW_In_Delay.MyForm_Location = New Point(X_Position, Me.Location.Y + Me.Size.Height)
            NextPosition = X_Position + SW_In_Delay.Width
            SW_In_Delay.Location = SW_In_Delay.MyForm_Location
            SW_In_EQ_Bank.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_In_EQ_Bank.Size.Width
            SW_In_EQ_Bank.Location = SW_In_EQ_Bank.MyForm_Location
            ' Routing gets no place in the row when G_RENBELIX23_or_single_Input is True.
            If G_RENBELIX23_or_single_Input = False Then
                SW_Ch_Routing.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
                NextPosition += SW_Ch_Routing.Size.Width
                SW_Ch_Routing.Location = SW_Ch_Routing.MyForm_Location
            End If

            SW_Ch_Gain_Mute_Phase.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_Ch_Gain_Mute_Phase.Size.Width
            SW_Ch_Gain_Mute_Phase.Location = SW_Ch_Gain_Mute_Phase.MyForm_Location

            SW_Ch_HPF.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_Ch_HPF.Size.Width
            SW_Ch_HPF.Location = SW_Ch_HPF.MyForm_Location

            SW_Ch_LPF.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_Ch_LPF.Size.Width
            SW_Ch_LPF.Location = SW_Ch_LPF.MyForm_Location

            SW_Ch_EQ_Bank.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_Ch_EQ_Bank.Size.Width
            SW_Ch_EQ_Bank.Location = SW_Ch_EQ_Bank.MyForm_Location

            SW_Ch_Limiter.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_Ch_Limiter.Size.Width
            SW_Ch_Limiter.Location = SW_Ch_Limiter.MyForm_Location

            ' Channel delay is placed last, whether visible or not.
            SW_Ch_Delay.MyForm_Location = New Point(NextPosition, Me.Location.Y + Me.Size.Height)
            NextPosition += SW_Ch_Delay.Width
            SW_Ch_Delay.Location = SW_Ch_Delay.MyForm_Location

        Else
            ' Only entries that are MyForm and have L_Dock set call Position_Window; other entries
            ' are skipped.
            For n = 1 To Nr_Of_Handles
                If TypeOf My_Form(n) Is MyForm Then
                    With DirectCast(My_Form(n), MyForm)
                        If .L_Dock Then
                            .Position_Window()
                        End If
                    End With
                End If
            Next
        End If
    End Sub


#End Region

#Region "MenuListe"

    ''' <summary>
    ''' Returns the dropdown items of top-level menu MenuNr. In this file, 2 holds projects, 3
    ''' device presets and 4 FP presets. DirectCast throws if that item is not a ToolStripMenuItem.
    ''' </summary>
    Private Function GetItem(MenuNr As Byte) As ToolStripItemCollection
        Dim i1 As ToolStripItemCollection = MenuStrip1.Items
        Dim i2 As ToolStripMenuItem = DirectCast(i1.Item(MenuNr), ToolStripMenuItem)
        Dim i3 As ToolStripItemCollection = i2.DropDownItems
        Return i3
    End Function

    Sub MenuItem_FP_Set_Name_and_Visible(Item As Integer, Text As String)
        ' Comparisons bind tighter than And: the preset is marked only if its number is the
        ' power-on number and G_PresetNr_FP is True.
        Dim PowerOnPreset As Boolean = G_PresetNr_PowerOn_Preset = Item And G_PresetNr_FP = True
        ' FP entries sit at Item + 5. Nothing hides the entry and leaves its text as it was;
        ' otherwise item 3, text "Rock", power-on gives "3: Rock (PowerOn)" in the selected font.
        GetItem(4).Item(Item + 5).Visible = Not IsNothing(Text)
        If Not IsNothing(Text) Then
            GetItem(4).Item(Item + 5).ToolTipText = CStr(IIf(PowerOnPreset, "PowerOn Preset", ""))
            GetItem(4).Item(Item + 5).Text = CStr(Item) & ": " & Text & CStr(IIf(PowerOnPreset, " (PowerOn)", ""))
            GetItem(4).Item(Item + 5).Font = CType(IIf(PowerOnPreset, A_Filterkurven.Font_12_Selected, A_Filterkurven.Font_12_Deselected), System.Drawing.Font)
        End If
    End Sub

    Sub MenuItem_FP_Font(ByVal Item As Integer, MyFont As System.Drawing.Font)
        GetItem(4).Item(Item + 5).Font = MyFont
    End Sub

    Function MenuItem_RENBELIX_Get_Name(Item As Integer) As String
        ' Device preset entries sit at Item + 21, so item 1 is dropdown index 22.
        MenuItem_RENBELIX_Get_Name = GetItem(3).Item(Item + 21).Text
    End Function

    Sub MenuItem_RENBELIX_Set_Name_and_Enable(ByVal Item As Integer, Text As String)
        ' The power-on mark here needs G_PresetNr_FP False, the opposite of the FP list.
        Dim PowerOnPreset As Boolean = G_PresetNr_PowerOn_Preset = Item And G_PresetNr_FP = False
        Dim NewText As String = ""
        ' Nothing gives "n: -empty-" and a disabled entry. Other text loses trailing spaces: item
        ' 2, "Live   " gives "2: Live".
        If IsNothing(Text) Then
            NewText = CStr(Item) & ": " & "-empty-"
        Else
            NewText = CStr(Item) & ": " & Text.TrimEnd(" ") & CStr(IIf(PowerOnPreset, " (PowerOn)", ""))
        End If
        GetItem(3).Item(Item + 21).ToolTipText = CStr(IIf(PowerOnPreset, "PowerOn Preset", ""))
        GetItem(3).Item(Item + 21).Enabled = CBool(IIf(IsNothing(Text), False, True))
        GetItem(3).Item(Item + 21).Font = CType(IIf(PowerOnPreset, A_Filterkurven.Font_12_Selected, A_Filterkurven.Font_12_Deselected), System.Drawing.Font)
        GetItem(3).Item(Item + 21).Text = NewText
    End Sub

    Sub MenuItem_RENBELIX_Font(ByVal Item As Integer, MyFont As System.Drawing.Font)
        GetItem(3).Item(Item + 21).Font = MyFont
    End Sub

    Sub MenuItem_RENBELIX_Set_Enable(ByVal Item As Integer, state As Boolean)
        GetItem(3).Item(Item + 21).Enabled = state
    End Sub

    Sub MenuItem_RENBELIX_Set_ToolTip(ByVal Item As Integer, TT As String)
        GetItem(3).Item(Item + 21).ToolTipText = TT
    End Sub

    Sub MenuItem_RENBELIX_Set_Visible(ByVal Item As Integer, state As Boolean)
        Dim tmp As Boolean
        If G_MasterRENBELIX > -1 Then
            ' Hiding applies when the master's Display_Type is anything other than e_LCD_Display;
            ' tmp starts False.
            If Not RENBELIX_Status(CInt(G_MasterRENBELIX)).Display_Type = LED_Display_types_e.e_LCD_Display Then
                tmp = True
            End If
            If G_RENBELIX11_pure_Delay_with_single_Preset Then
                ' Not binds tighter than And, so this means a non-LCD display and Item up to 9.
                If Not RENBELIX_Status(CInt(G_MasterRENBELIX)).Display_Type = LED_Display_types_e.e_LCD_Display And Item <= 9 Then
                    tmp = False
                    state = True
                End If
            End If
        End If
        ' When a master RENBELIX exists whose display is not disabled, every device preset entry is
        ' hidden, whatever state was passed. The one exception is single-preset delay mode, where
        ' items up to 9 are forced visible. Without a master RENBELIX, state applies as passed.
        If tmp Then
            GetItem(3).Item(Item + 21).Visible = False
        Else
            GetItem(3).Item(Item + 21).Visible = state
        End If
    End Sub

    Function MenuItem_Project_Get_Name(Item As Integer) As String
        ' Project entries sit at Item + 11, so item 1 is dropdown index 12.
        MenuItem_Project_Get_Name = GetItem(2).Item(Item + 11).Text
    End Function

    Sub MenuItem_Project_Set_Name(ByVal Item As Integer, Text As String, Description As String)
        Dim x As System.Windows.Forms.ToolStripItemCollection = GetItem(2)
        ' Shifts the caller's item number to the dropdown index; Item is ByVal, so the caller's
        ' value is unchanged.
        Item = Item + 11
        x.Item(Item).Text = Text
        x.Item(Item).ToolTipText = Description
        ' Both branches set 12-pixel Segoe UI regular, so every call leaves that font.
        If x.Item(Item).Text.Contains("-empty-") Then
            x(Item).Font = New Font("Segoe UI", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        Else
            x(Item).Font = New Font("Segoe UI", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        End If
    End Sub

    Sub MenuItem_Project_Set_Enable(ByVal Item As Integer, state As Boolean)
        Dim x As System.Windows.Forms.ToolStripItemCollection = GetItem(2)
        Item = Item + 11
        x.Item(Item).Enabled = state
        ' Enabling also resets the font, as in MenuItem_Project_Set_Name.
        If x.Item(Item).Text.Contains("-empty-") Then
            x(Item).Font = New Font("Segoe UI", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        Else
            x(Item).Font = New Font("Segoe UI", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        End If
    End Sub

    Sub MenuItem_Project_Set_Visible(ByVal Item As Integer, state As Boolean)
        Dim tmp As Boolean
        If G_MasterRENBELIX > -1 Then
            ' Items 1 to 9 are never forced hidden here; tmp stays False without a master device.
            If Not RENBELIX_Status(CInt(G_MasterRENBELIX)).Display_Type = LED_Display_types_e.e_LCD_Display And Item > 9 Then
                tmp = True
            End If
        End If
        ' When a master RENBELIX exists whose display is not disabled, project entries above 9 are
        ' hidden whatever state was passed.
        If tmp Then
            GetItem(2).Item(Item + 11).Visible = False
        Else
            GetItem(2).Item(Item + 11).Visible = state
        End If
    End Sub

#End Region
End Class
