' Part of the main RC1 window. It builds the text for the device info dialog and the About box,
' keeps the status bar and the remote-control button caption in line with the master unit chosen
' by A_HID, and handles several Utilities menu items. Every device value is read from
' RENBELIX_Status, indexed by the master number; a negative number is treated as no device.
' Edition activation encrypts the Id of the first Ethernet interface, shows it in a modal dialog,
' stores the key typed there and then reruns the splash screen's edition check before refreshing
' menus. Output_W_Main_all runs the menu, status bar, project menu and generator refreshes in a
' fixed order.
Partial Public Class RC1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The About text in Menu_Utilities_Info_Click has its own "V1.4" literal, so changing this
    ''' constant does not change what that dialog shows.
    ''' </summary>
    Public Const RC1_Version_double = 1.4

    Public Const DSCname As String = "RENBELIX"
    '    ===================================================================================================================================
    Private ms As Double
    '    ===================================================================================================================================

    ''' <summary>
    ''' CipherText is the encrypted interface ID the edition dialog shows. G_NetworkInterface_ID is the Id of this PC's
    ''' first Ethernet interface (on Windows "{GUID}"), "" when there is none.
    ''' </summary>
    Public CipherText As String
    ''' <summary>
    ''' A field initializer, so the interface list is read once, when the form instance is built; an
    ''' adapter added later is not picked up until restart.
    ''' </summary>
    Public G_NetworkInterface_ID As String = (From Nic In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                                             Where Nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet
                                             Select Nic.Id).FirstOrDefault() & ""

    Public Enum Factory_Flags_A_e As UInt32
        b_RC_Encoder = &H10 ' set: volume encoder not permanently on
    End Enum

    ''' <summary>
    ''' True while the device info window is shown, so a device change refreshes it.
    ''' </summary>
    Public ReadOnly Property Info_open As Boolean
        Get
            ' Reflects only the dialog's Visible state, so a minimized but shown dialog still
            ' counts as open.
            Return myDialog_RENBELIX_Info.Visible
        End Get
    End Property

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub Menu_RENBELIX_Info_show(Optional ByVal do_open As Boolean = False)
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim G_MasterRENBELIX As Integer
        Dim Info As String = ""
        ' The master index is read once into a local, so every line of the text describes the same
        ' unit even if the master changes while it is built.
        G_MasterRENBELIX = A_HID.G_MasterRENBELIX
        If G_MasterRENBELIX >= 0 Then
            ' DSCname is the constant "RENBELIX", so the label reads "RENBELIX Model:" unless the constant
            ' changes.
            Dim RENBELIX_or_SM As String = IIf(DSCname.Contains("RENBELIX"), "RENBELIX Model:", "SM Model: ")
            ' Model, firmware and ID are always listed for a connected master; the name line
            ' appears only when the unit reports that names are available, with "-no name-" for an
            ' empty name.
            Info = Info & RENBELIX_or_SM & "        " & vbTab & HID_Get_RENBELIX_Model_String(G_MasterRENBELIX) & vbNewLine
            Info = Info & "Firmware:         " & vbTab & RENBELIX_Status(G_MasterRENBELIX).Application_Firmware_String & vbNewLine & vbNewLine
            Info = Info & "ID:               " & vbTab & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_ID & vbNewLine
            If RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name_Available Then
                If RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name = "" Then
                    Info += "Name:             " & vbTab & "-no name-" & vbNewLine
                Else
                    Info = Info & "Name:             " & vbTab & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name & vbNewLine
                End If
            End If
            '==============================================================================================================================================================
            If RENBELIX_Status(G_MasterRENBELIX).e_Factory_Delays_Status = FD_Status_e.e_factory_delays_available_in_factory_flash Then
            Else
                ' The default per-input and per-channel delays are listed only when factory delays
                ' are not stored in factory flash; otherwise the factory section below lists the
                ' stored values.
                Info = Info & "Input Delay:      " & vbTab & Math.Round(RENBELIX_Status(G_MasterRENBELIX).Default_Delay_per_In_ms, 2) & " ms (per Input)" & vbNewLine
                Info = Info & "Driver Delay:     " & vbTab & Math.Round(RENBELIX_Status(G_MasterRENBELIX).Default_Delay_per_Ch_ms, 2) & " ms (per Channel)" & vbNewLine
            End If
            ' These counts come from the shared globals, not from the status record, and they also
            ' bound the factory delay loops below.
            Info = Info & "Nr of Inputs:     " & vbTab & G_NrOfAvailableInputs & vbNewLine
            Info = Info & "Nr of Channels:   " & vbTab & G_NrOfAvailableChannels & vbNewLine
            Info &= "Password:         " & vbTab & IIf(RENBELIX_Status(G_MasterRENBELIX).Password_is_requested, "protected", "not protected") &
                    vbNewLine & vbNewLine
            ' The factory setup and jumper sections are added only in the manufacturer edition; a
            ' normal user sees just the general block above.
            If G_Manufacturer_Edition_F Then
                Info += vbNewLine
                Info += "              --- FACTORY SETUP ---" & vbNewLine
                Info &= IIf(G_Factory_Flash_Empty, "                     (erased)", "                      (used)")
                Info &= vbNewLine & vbNewLine
                ' An erased factory flash shows only "(erased)" and skips every factory feature,
                ' but the jumper block is still listed.
                If G_Factory_Flash_Empty = False Then
                    ' The empty Then branch skips the per-feature listing when the unit supports
                    ' neither factory delays nor factory welcome text, and goes straight to the
                    ' presets line.
                    If RENBELIX_Status(G_MasterRENBELIX).d_Bit_Feature_available_Factory_Delays = False _
                    And RENBELIX_Status(G_MasterRENBELIX).d_Bit_Feature_available_Factory_Welcome_Text_and_User = False Then
                    Else
                        If RENBELIX_Status(G_MasterRENBELIX).d_Bit_Feature_available_Factory_Delays Then
                            If RENBELIX_Status(G_MasterRENBELIX).e_Factory_Delays_Status = FD_Status_e.e_factory_delays_available_in_factory_flash Then
                                Info += "Delays" & vbNewLine
                                For LineNr As Integer = 0 To G_NrOfAvailableInputs - 1
                                    ' Milliseconds become meters by multiplying by 0.343; a 10 ms
                                    ' delay shows as 3.43 meter (10 ms). Only the ms figure goes
                                    ' through Math.Round.
                                    Info = Info & "  Input " & LineNr + 1 & ":        " & vbTab & RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_In_ms(LineNr) * 0.343! & " meter (" & Math.Round(RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_In_ms(LineNr), 2) & " ms)" & vbNewLine
                                Next
                                For LineNr As Integer = 0 To G_NrOfAvailableChannels - 1
                                    ' Channels are lettered from index: Chr(65 + 0) is "A" and
                                    ' Chr(65 + 2) is "C", while inputs are numbered from 1.
                                    Info = Info & "  Channel " & Chr(65 + LineNr) & ":      " & vbTab & RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_Ch_ms(LineNr) * 0.343! & " meter (" & Math.Round(RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_Ch_ms(LineNr), 2) & " ms)" & vbNewLine
                                Next
                                Info += vbNewLine
                            Else
                                Info += "Factory Delays:   " & vbTab & "not used" & vbNewLine & vbNewLine
                            End If
                        End If
                        If RENBELIX_Status(G_MasterRENBELIX).d_Bit_Feature_available_Factory_Welcome_Text_and_User Then
                            If RENBELIX_Status(G_MasterRENBELIX).stored_in_Factory_Flash__Welcome_Text Then
                                Info += "Welcome Text" & vbNewLine
                                ' Prints as many lines as Welcome_Text_F_U_LineCnt_Max allows,
                                ' including empty ones, so the array must have at least that many
                                ' entries.
                                For LineNr As Integer = 0 To RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max - 1
                                    Info = Info & "  Line " & CStr(LineNr + 1) & ":         " & vbTab & RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_Factory(LineNr) & vbNewLine
                                Next
                            Else
                                Info += "Welcome Text:     " & vbTab & "not used" & vbNewLine
                            End If
                            Info &= "  User:           " & vbTab & IIf(RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User_allowed, "can set own welcome text", "own welcome text not allowed") & vbNewLine & vbNewLine
                        End If
                        If RENBELIX_Status(G_MasterRENBELIX).d_Bit_Feature_available_Factory_Flags_Pin_Reference Then
                            Info += "Factory PIN" & vbNewLine
                            ' The PIN is reported as "set" when verifying an empty PIN fails, and
                            ' as "not set" when an empty PIN is accepted.
                            Info &= "  Pin:            " & vbTab & IIf(Verify_Factory_Pin(G_MasterRENBELIX, "") = False, "set", "not set") & vbNewLine & vbNewLine
                            Info += "Preset Access (preset selection during password protection)" & vbNewLine
                            ' A value outside the three listed cases adds no access line at all.
                            Select Case RENBELIX_Status(G_MasterRENBELIX).Preset_Access_Factory
                                Case Preset_Access_Factory_e.RB_Preset_Access_User_can_decide
                                    Info += "  User:           " & vbTab & "can decide" & vbNewLine & vbNewLine
                                Case Preset_Access_Factory_e.RB_Preset_Access_Factory_allowed
                                    Info += "  Factory:        " & vbTab & "access permanently allowed" & vbNewLine & vbNewLine
                                Case Preset_Access_Factory_e.RB_Preset_Access_Factory_denied
                                    Info += "  Factory :       " & vbTab & "access permanently denied" & vbNewLine & vbNewLine
                            End Select
                        End If
                        If RENBELIX_Status(G_MasterRENBELIX).d_bit_Encoder_Volume Then
                            Info += "Volume Encoder" & vbNewLine
                            ' A set b_RC_Encoder bit means the encoder is not permanently on, so a
                            ' set bit prints "No" and a clear bit prints "Yes".
                            Info &= "  Permanent on:   " & vbTab & IIf(CBool(RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Flags_A And Factory_Flags_A_e.b_RC_Encoder), "No", "Yes") & vbNewLine & vbNewLine
                        End If
                    End If
                    If RENBELIX_Status(G_MasterRENBELIX).stored_in_Factory_Flash__Presets Then
                        Info += "Factory Presets" & vbNewLine
                        Info = Info & "  Count:          " & vbTab & RENBELIX_Status(G_MasterRENBELIX).FactoryPresets_Anzahl & vbNewLine
                        Info += vbNewLine
                    Else
                        Info += "Factory Presets:  " & vbTab & "not used" & vbNewLine & vbNewLine
                    End If
                End If
                Info += vbNewLine
                Info += "              --- HARDWARE JUMPER ---" & vbNewLine & vbNewLine
                ' Firmware below 1.4 has four jumpers (JpNr 0 to 3, shown as 1 to 4); 1.4 and
                ' above has eight (0 to 7).
                Dim JpMax As Integer = CInt(IIf(RENBELIX_Status(G_MasterRENBELIX).Application_Version_double < 1.4, 3, 7))
                For JpNr = 0 To JpMax
                    ' "open  " is padded to the width of "closed" so the descriptions appended
                    ' after it line up.
                    Info = Info & "  Jumper " & JpNr + 1 & ":       " & vbTab & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "closed", "open  ")
                    Select Case JpNr
                        Case 0 : Info = Info & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   +5dB Limiter Level", "")
                        ' This one is inverted: the description appears when jumper 2 is open.
                        Case 1 : Info = Info & IIf(Not RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   Volume Pot", "")
                        Case 2
                            ' When jumper 5 or 6 (index 4 or 5) selects a 7-segment LED, jumper 3
                            ' gets no description; otherwise it is shown as key or rotary encoder
                            ' input.
                            If RENBELIX_Status(G_MasterRENBELIX).Jumper(5) Or RENBELIX_Status(G_MasterRENBELIX).Jumper(4) Then
                            Else
                                Info = Info & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   Key Up/Down", "   Rotary Encoder")
                            End If
                        ' Jumper 4 is described only when G_JP4_is_available is set; otherwise the
                        ' line shows just its open or closed state.
                        Case 3 : Info = Info & IIf(G_JP4_is_available, IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   4x16 LCD Display", "   2x16 LCD Display"), "")
                        Case 4 : Info = Info & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   7 Segment LED for Preset", "")
                        Case 5 : Info = Info & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   7 Segment LED for Delay", "")
                        Case 6 : Info = Info & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   4x20 LCD Display", "")
                        Case 7 : Info = Info & IIf(RENBELIX_Status(G_MasterRENBELIX).Jumper(JpNr), "   OLED Protocol", "")
                    End Select
                    Info += vbNewLine
                Next
            End If
        Else
            ' With no master, only this padded notice is shown, and the dialog is still opened
            ' below.
            Info &= vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine
            Info += "          No RENBELIX connected          "
            Info &= vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine
        End If
        ' The text is placed first, then InitItems runs, and only then is the dialog shown and
        ' raised, so it never opens with the old text.
        myDialog_RENBELIX_Info.L_Info.Text = Info
        myDialog_RENBELIX_Info.InitItems()
        myDialog_RENBELIX_Info.Show()
        myDialog_RENBELIX_Info.BringToFront()
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Menu_Utilities_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Utilities_HelpTopic.Click
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        Help.ShowHelp(Me, Application.StartupPath & "\RENBELIX2.X Help.chm")
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.F1 Then Help.ShowHelp(Me, Application.StartupPath & "\RENBELIX2.X Help.chm")
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        'RESERVE
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Handle_ExpertMenu()
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        Select Case Menu_Utilities_ExpertMenu.Checked
            Case True
                ' The direction checkbox is offered only in the expert menu.
                CB_std_RC_Direction.Visible = True
            Case False
                CB_std_RC_Direction.Visible = False
                ' Unchecking also clears the box, so the option does not stay active while it is
                ' hidden.
                CB_std_RC_Direction.Checked = False
        End Select
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Menu_Utilities_ExpertMenu_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_ExpertMenu.Click
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        Handle_ExpertMenu()
        ' Refreshes the menu so it matches the new expert state.
        Output_Menu()
    End Sub

    Private Sub Menu_Utilities_InverseScrollDirection_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_InverseScrollDirection.Click
        ' A checked item gives a direction of -1 and an unchecked one gives 1; the other window's
        ' toolstrip item is then set from the sign so both places agree.
        G_Scroll_Direction = CInt(IIf(Menu_Utilities_InverseScrollDirection.Checked, -1, 1))
        GC.TS_InverseScrollDirection.Checked = G_Scroll_Direction < 0
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Sub Handle_Manufacturer_Edition()
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        Exit Sub
    End Sub

    ''' <summary>
    ''' Decrypts the returned key and wraps it in braces to match the "{GUID}" form of the interface
    ''' Id. It returns True only on an exact match; otherwise the function ends without Return and
    ''' gives the Boolean default, False.
    ''' </summary>
    Public Function Check_Key(ByVal Key_from_MELRILIO As String, ByVal EncryptionKey As String) As Boolean
        Dim Key_local As String = Decrypt(Key_from_MELRILIO, EncryptionKey)
        Key_local = "{" & Key_local & "}"
        If Key_local = G_NetworkInterface_ID Then Return True
    End Function
    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Menu_Utilities_Activate_Manufacturer_Edition_Click(sender As Object, e As EventArgs) Handles _
        Menu_Utilities_Activate_Manufacturer_Edition.Click, Menu_Utilities_Activate_Group_Control.Click
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If sender Is Menu_Utilities_Activate_Manufacturer_Edition Then
            ' Each edition encrypts the same interface Id with its own key, so a key issued for
            ' one edition does not match the other.
            CipherText = Encrypt(G_NetworkInterface_ID, EncryptionKey_Manufacturer)
            ' Init(False) sets up the dialog for the manufacturer edition and Init(True) for group
            ' control. ShowDialog blocks, so the text box is read only after the dialog closes.
            myDialog_Manufacturer_Edition.Init(False)
            myDialog_Manufacturer_Edition.ShowDialog()
            Key_from_MELRILIO_for_Manufacturer = myDialog_Manufacturer_Edition.TB_Key_from_MELRILIO.Text
        ElseIf sender Is Menu_Utilities_Activate_Group_Control Then
            CipherText = Encrypt(G_NetworkInterface_ID, EncryptionKey_Group)
            myDialog_Manufacturer_Edition.Init(True)
            myDialog_Manufacturer_Edition.ShowDialog()
            Key_from_MELRILIO_for_Group = myDialog_Manufacturer_Edition.TB_Key_from_MELRILIO.Text
        End If
        ' The edition check runs after the key field has been stored, and the label and menu
        ' visibility are read from the flags afterwards.
        W_SplashScreen.Check_Manufacturer_Edition_and_Group_Control()
        L_ManufacturerEdition.Visible = G_Manufacturer_Edition_F
        Menu_Go_to_Group_Control.Visible = G_Group_Control_Edition_F
        Output_Menu()
    End Sub

    Private Sub Set_Timer1_Interval()
        ' The interval is 100 ms whatever speed is selected.
        T_Timer1_Send.Interval = 100
    End Sub

    Private Sub Menu_Utilities_LevelSpeed_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_LevelSpeed.SelectedIndexChanged
        ' The event also fires when the selection is cleared; that case is ignored.
        If IsNothing(Menu_Utilities_LevelSpeed.SelectedItem) = True Then Exit Sub
        Set_Timer1_Interval()
    End Sub

    Private Sub Menu_Utilities_Flat_Gain_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_Flat_Gain.Click
        ' The axis is rescaled before the redraw so the curves are drawn against the new scale.
        Y2_Achsen_Scaling(Main_Graph_AoA)
        Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
    End Sub

    Private Sub Menu_Utilities_Start_With_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_Start_With_Group_Control.Click
        ' The checked state is toggled by hand here and then copied to
        ' GC.TS_Start_With_Group_Control.
        Menu_Utilities_Start_With_Group_Control.Checked = Not Menu_Utilities_Start_With_Group_Control.Checked
        GC.TS_Start_With_Group_Control.Checked = Menu_Utilities_Start_With_Group_Control.Checked
    End Sub

    Private Sub Menu_Utilities_Info_Click(sender As Object, e As EventArgs) Handles Menu_Utilities_Info.Click
        Dim G_MasterRENBELIX As Integer
        Dim Info As String
        Dim Info2 As String = ""
        G_MasterRENBELIX = A_HID.G_MasterRENBELIX
        ' These locals exist only inside the If block and do not feed into the text built below.
        If G_MasterRENBELIX >= 0 Then
            Dim Firmware_string As String = RENBELIX_Status(G_MasterRENBELIX).Application_Firmware_String
            Dim ID As String = CStr(RENBELIX_Status(G_MasterRENBELIX).RENBELIX_ID)
            Dim NAME As String = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name
        End If
        ' Any exception while building or showing the text ends the handler silently, with no
        ' message shown.
        Try
            Info = "Digital Sound Control RC1" & vbNewLine & vbNewLine
            Info += "    (c) MELRILIO" & vbNewLine
            Info += "    Version: V1.4     " & vbNewLine
            Info += "    System Info: "
            Info += "020521-2130" & " Beta" & vbNewLine & vbNewLine
            Info += "Embedded Firmware Versions:" & vbNewLine + vbNewLine
            Dim Model As A_Communication.RENBELIX_Model_Nr_e
            ' Resource type 2 is skipped, and models 1 to 17 are scanned for each other type.
            ' Slots whose model number is 0 add no line, so only filled slots are listed.
            For Typ As Integer = 0 To 5
                If Typ <> 2 Then
                    For RENBELIX_Model_Nr As Integer = 1 To 17
                        Model = myDialog_RENBELIX_FW_Update_v2.FW_Resource(Typ, RENBELIX_Model_Nr).RENBELIX_Model_Nr
                        Dim FW_TimeStamp As String = myDialog_RENBELIX_FW_Update_v2.FW_Resource(Typ, RENBELIX_Model_Nr).FW_TimeStamp
                        Dim FW_VersionX As String = myDialog_RENBELIX_FW_Update_v2.FW_Resource(Typ, RENBELIX_Model_Nr).FW_Version
                        If Model <> 0 Then Info = Info & "    " & FW_TimeStamp & "  " & FW_VersionX & "  for " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Model, -1, False) & vbNewLine
                    Next
                End If
            Next
            Info = Info & Info2
            ' The text is shown in the app's own message dialog, OK only, in Segoe UI at 12 px.
            myDialog_Info.MyMsgBox(Info, MsgBoxStyle.OkOnly, "Info", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0!, "px")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Menu_Factory_ProgramFactoryPresets_Click(sender As Object, e As EventArgs) Handles Menu_Factory_ProgramFactoryPresets.Click
        Exit Sub
    End Sub

    Private Sub Menu_Factory_Delays_Click(sender As Object, e As EventArgs) Handles Menu_Factory_FactorySettings.Click
        Exit Sub
    End Sub

    Private Sub Menu_Factory_ProgramAllFactorySettings_Click(sender As Object, e As EventArgs) Handles Menu_Factory_ProgramSettings.Click
        Exit Sub
    End Sub

    Private Sub Menu_Factory_EraseSettings_Click(sender As Object, e As EventArgs) Handles Menu_Factory_EraseSettings.Click
        Exit Sub
    End Sub

    Private Sub Menu_Go_to_Group_Control_Click(sender As Object, e As EventArgs) Handles Menu_Go_to_Group_Control.Click
        ' A minimized window is restored and a hidden one shown before it is raised, so the click
        ' always brings it to the front.
        If GC.WindowState = FormWindowState.Minimized Then GC.WindowState = FormWindowState.Normal
        If GC.Visible = False Then GC.Show()
        GC.BringToFront()
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Sub RC_On_Off_Button()
        '----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    Sub RC_off__Flag_Checkbox_Volume(ByVal RENBELIXNr As Integer)
        ' With no master selected (-1), the flag is cleared whatever RENBELIXNr is passed. With a
        ' master, only that unit's call clears it. The level indicator is switched off in every
        ' case.
        If G_MasterRENBELIX > -1 Then
            If RENBELIXNr = G_MasterRENBELIX Then
                G_RemoteControlOn_F = False
                RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._off
            End If
        Else
            G_RemoteControlOn_F = False
        End If
        ' Unlike the flag, the level indicator is switched off whether or not the call is for the
        ' master.
        UC_Volume1.ToggleLevelIndikator(False)
    End Sub
    '--------------------------------------------------------------------------------------------------------------------------
    Sub Level_Indikator_Off()
        '--------------------------------------------------------------------------------------------------------------------------
        UC_Volume1.ToggleLevelIndikator(False)
    End Sub

    Sub RC_on__Flag_Button_Volume(ByVal RENBELIXNr As Integer)
        ' Only a call for the master sets the global flag, but the level indicator is switched on
        ' for any unit number.
        If RENBELIXNr = G_MasterRENBELIX Then G_RemoteControlOn_F = True
        UC_Volume1.ToggleLevelIndikator(True)
    End Sub

    '-----------------------------------------------------------------------------------------------
    Sub Output_W_Main_all()
        '-----------------------------------------------------------------------------------------------
        Try
            ' The steps run in order inside one Try, so an exception in an early step skips the
            ' later refreshes and is only written to the debug output.
            Output_Menu()
            Output_StatusBar_ID_Model_Status_Name()
            Output_Menu_Items_Project_and_RENBELIX()
            W_Generator.Check_Generator_Enable()
        Catch ex As Exception
            Debug.WriteLine("ERROR: 'Output_W_Main_all': " & ex.Message)
        End Try
    End Sub
    '-----------------------------------------------------------------------------------------------
    Sub Output_StatusBar_ID_Model_Status_Name()
        '-----------------------------------------------------------------------------------------------
        Dim G_MasterRENBELIX As Integer = A_HID.G_MasterRENBELIX
        Dim ID As String = ""
        Dim NAME As String = ""
        Dim MODEL As String = ""
        Dim STATUS As String = ""
        ' Three cases: a master with USB or LAN gets full fields, a master with no link gets bare
        ' labels plus its status, and no master blanks every field including the preset name and
        ' G_StatusText.
        If G_MasterRENBELIX >= 0 Then
            If Either_USB_or_LAN_isAvailable(G_MasterRENBELIX) Then
                ' A unit answering from its bootloader shows no ID, and also no "-no name-"
                ' placeholder when its name is empty.
                ID = IIf(RENBELIX_Status(G_MasterRENBELIX).Reply_from_Bootloader = False, "ID: " & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_ID, "")
                If RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name = "" Then
                    If RENBELIX_Status(G_MasterRENBELIX).Reply_from_Bootloader Then
                        NAME = ""
                    Else
                        NAME = "Name: -no name-"
                    End If
                Else
                    NAME = "Name: " & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name
                End If
                MODEL = "Model: " & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Name
                STATUS = "Status: " & RENBELIX_Status(G_MasterRENBELIX).Status
                G_StatusText = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Name & " connected"
            Else
                ID = "ID: "
                NAME = "Name: "
                MODEL = "Model:"
                STATUS = "Status: " & RENBELIX_Status(G_MasterRENBELIX).Status
            End If
        Else
            ID = ""
            NAME = ""
            MODEL = ""
            STATUS = ""
            TSS_PresetName.Text = ""
            G_StatusText = ""
        End If
        TSS_RENBELIX_ID.Text = ID
        TSS_RENBELIX_Name.Text = NAME
        TSS_RENBELIX_Name.ToolTipText = NAME
        TSS_RENBELIX_Model.Text = MODEL
        TSS_RENBELIX_Status.Text = STATUS
        ' The count sets the plural: 1 gives "1 Device" and 3 gives "3 Devices". With no connected
        ' DSCs the button shows just "Network".
        If G_NrOfConnectedDSCs > 0 Then B_Network_2.Text = "Network" & vbNewLine & G_NrOfConnectedDSCs & IIf(G_NrOfConnectedDSCs > 1, " Devices", " Device") Else B_Network_2.Text = "Network"
        Dim rr As String
        Dim Group_above_sm As String = ""
        ' With group control on, the button shows only "(Group on)". Otherwise a second line is
        ' added when the master has a USB or LAN link.
        If G_Group_Control_OnOff = RC_OnOff_e._on Then
            rr = "Remote Control" & vbNewLine & "(Group on)"
        Else
            rr = "Remote Control"
            If G_MasterRENBELIX >= 0 Then
                If (RENBELIX_Status(G_MasterRENBELIX).LAN_isAvailable Or RENBELIX_Status(G_MasterRENBELIX).USB_isAvailable) Then
                    ' A bootloader reply or application version 1.2 or lower shows "- FW Update -"
                    ' instead of the ID and name; 1.3 would show "ID n: name".
                    If RENBELIX_Status(G_MasterRENBELIX).Reply_from_Bootloader Or RENBELIX_Status(G_MasterRENBELIX).Application_Version_double <= 1.2 Then
                        Group_above_sm &= vbNewLine & "- FW Update -"
                    Else
                        Group_above_sm &= vbNewLine & "ID " & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_ID & ": " & IIf(RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name = "", "-no name-", RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name)
                    End If
                End If
            End If
            rr &= Group_above_sm
        End If
        CB_std_RC_OnOff.Text = rr
    End Sub

End Class
