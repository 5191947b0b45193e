' Drives the factory-setup dialog that stores, erases and loads a RENBELIX's factory flash.
' Handle_Store_and_Erase_Buttons turns global device and project flags into button states and one
' status message. Check_Factory_Pin sets L_Factory_Pin_is_korrekt, which the button logic reads.
' Load_Setup_from_RENBELIX fills the controls from the master RENBELIX's status, and
' Transfer_Values_from_Input_Mask_to_Project copies them into G_Project. B_Click chains these for
' each button, while GB_Enable and CB_Click grey out option groups and then refresh the buttons.
Partial Public Class myDialog_Project_Factory_Setup
    Inherits MyDialog

    Private Sub Handle_Store_and_Erase_Buttons()

        ' LL_Enabled is always True, so the load button is enabled exactly when the factory PIN is
        ' judged correct.
        Dim LL_Enabled As Boolean = True

        B_Load_Setup_from_RENBELIX.My_Enabled = LL_Enabled And L_Factory_Pin_is_korrekt

        ' Storing needs something to store: a typed PIN, a typed supplier ID, or at least one
        ' store checkbox that is both ticked and enabled. A ticked box inside a greyed-out group
        ' does not count.
        L_Project_Setup_ready_to_Store = Convert.ToBoolean(TB_Factory_Pin.Text <> "") Or
                                         Convert.ToBoolean(TB_Factory_Supplier_ID.Text <> "") Or
                                         (CB_Store_Delays.Checked And CB_Store_Delays.Enabled) Or
                                         (CB_Store_Welcome_Text.Checked And CB_Store_Welcome_Text.Enabled) Or
                                         (CB_Store_Factory_Presets.Checked And CB_Store_Factory_Presets.Enabled) Or
                                         (CB_Store_Project_Reference.Checked And CB_Store_Project_Reference.Enabled) Or
                                         (CB_Store_Volume_Encoder.Checked And CB_Store_Volume_Encoder.Enabled) Or
                                         (CB_Store_Preset_Access.Checked And CB_Store_Preset_Access.Enabled)


        ' Normal erase needs a matching model, a correct PIN, a non-empty flash, at least one RENBELIX,
        ' no bootloader mode and remote control off.
        Dim LL_Erase_Enabled As Boolean = G_Factory_Flash_with_Model_matches And
                                          L_Factory_Pin_is_korrekt And
                                          Not G_Factory_Flash_Empty And
                                          A_HID.G_NrOfConnectedDSCs > 0 And
                                          Not G_RENBELIX_in_Bootloader_Mode And
                                          Not A_Communication.G_RemoteControlOn_F

        ' A model mismatch enables erase by itself, overriding every other condition. For example,
        ' a mismatching flash with no RENBELIX connected and a wrong PIN still leaves erase
        ' enabled, so the wrong factory model can be cleared.
        LL_Erase_Enabled = LL_Erase_Enabled Or
                           Not G_Factory_Flash_with_Model_matches

        ' The control stays truly enabled so it keeps receiving clicks, and My_Enabled carries the
        ' logical state. B_Click tests My_Enabled before acting.
        B_Erase_Factory_Setup.Enabled = True
        B_Erase_Factory_Setup.Use_Normal_Enabled = False
        B_Erase_Factory_Setup.My_Enabled = LL_Erase_Enabled
        B_Erase_Factory_Setup.My_ForeColor = A_Colors.Dark_220
        B_Erase_Factory_Setup.My_BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
        B_Erase_Factory_Setup.My_Disabled_BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
        B_Erase_Factory_Setup.My_Disabled_ForeColor = A_Colors.Dark_150_Button_Fore_Disabled
        ' A CornflowerBlue border marks erase as available; otherwise the standard button border
        ' is used.
        B_Erase_Factory_Setup.My_BorderColor = IIf(LL_Erase_Enabled, Color.CornflowerBlue, A_Colors.Button_BorderColor)
        B_Erase_Factory_Setup.Set_Color()

        ' Store requires an empty flash and a matching model. Erase, when the model matches,
        ' requires a non-empty flash. So store and erase are never enabled at the same time.
        Dim LL_Store_Enabled As Boolean = A_HID.G_Project_and_RENBELIX_matches_F And
                                          A_HID.G_NrOfConnectedDSCs > 0 And
                                          Not A_Communication.G_RemoteControlOn_F And
                                          G_HID_Handle_valid And
                                          G_Factory_Flash_Empty And
                                          G_Projectloaded_F And
                                          Not G_RENBELIX_in_Bootloader_Mode And
                                          G_Factory_Flash_with_Model_matches And
                                          L_Project_Setup_ready_to_Store

        B_Store_Factory_Setup.Enabled = True
        B_Store_Factory_Setup.Use_Normal_Enabled = False
        B_Store_Factory_Setup.My_Enabled = LL_Store_Enabled
        B_Store_Factory_Setup.My_ForeColor = A_Colors.Dark_220
        B_Store_Factory_Setup.My_BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
        B_Store_Factory_Setup.My_Disabled_BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
        B_Store_Factory_Setup.My_Disabled_ForeColor = A_Colors.Dark_150_Button_Fore_Disabled
        ' A LimeGreen border marks store as available, matching the "Ready to Store" message
        ' colour.
        B_Store_Factory_Setup.My_BorderColor = IIf(LL_Store_Enabled, Color.LimeGreen, A_Colors.Button_BorderColor)
        B_Store_Factory_Setup.Set_Color()


        ' Presets are only handled when the project offers any and "no storage" is not selected.
        ' Otherwise the store button gets its plain caption.
        If A_Filterkurven.G_NrOfAvailableProjectPresets > 0 And
           Not RB_Factory_Presets_no_Storage.Checked Then
            Handle_Factory_Presets()

        Else
            B_Store_Factory_Setup.Text = "Store Factory Memory"


        End If

        ' The checks run in priority order and only the first failing condition is reported.
        ' "Ready to Store" appears only when every earlier check passes.
        If A_HID.G_NrOfConnectedDSCs = 0 Then

            L_Flash_Info.Text = "No RENBELIX connected"
            L_Flash_Info.ForeColor = Color.DarkOrange

        Else

            If A_Communication.G_RemoteControlOn_F Then
                L_Flash_Info.Text = "Switch Off Remote Control On"
                L_Flash_Info.ForeColor = Color.DarkOrange

            ElseIf (G_RENBELIX_in_Bootloader_Mode) Then
                L_Flash_Info.Text = "RENBELIX in FW Update Mode"
                L_Flash_Info.ForeColor = Color.DarkOrange

            ElseIf (Not G_Factory_Flash_with_Model_matches) Then

                L_Flash_Info.Text = "Factory Model wrong: Erase Factory Flash."
                L_Flash_Info.ForeColor = Color.Red

            ElseIf Not G_Projectloaded_F Then
                L_Flash_Info.Text = "No Project open!"
                L_Flash_Info.ForeColor = Color.DarkOrange

            ElseIf Not A_HID.G_Project_and_RENBELIX_matches_F Then
                L_Flash_Info.Text = "Project does not match the RENBELIX Model: change Project!"
                L_Flash_Info.ForeColor = Color.DarkOrange

            ElseIf Not L_Factory_Pin_is_korrekt Then
                L_Flash_Info.Text = "Factory Pin not correct! Factory Flash can not be erased!"
                L_Flash_Info.ForeColor = Color.DarkOrange

            ElseIf Not L_Project_Setup_ready_to_Store Then

                ' With no master RENBELIX (G_MasterRENBELIX = -1) the version stays 1.4. That selects the
                ' longer message that mentions the Factory Pin; firmware below 1.4 gets "No Setup
                ' selected!".
                Dim RENBELIX_Version As Double = 1.4

                If A_HID.G_MasterRENBELIX > -1 Then
                    RENBELIX_Version = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Application_Version_double
                End If

                L_Flash_Info.Text = IIf(RENBELIX_Version >= 1.4, "No Factory Pin and/or Setup selected!", "No Setup selected!")

                L_Flash_Info.ForeColor = Color.DarkOrange

            ElseIf (G_Factory_Flash_Empty) = False Then

                ' A non-empty flash that matches the model can only be erased before a new store,
                ' so this is reported as information in blue rather than as a warning.
                L_Flash_Info.Text = "All Factory Memory must be erased, before new Factory Memory can be stored!"
                L_Flash_Info.ForeColor = Color.CornflowerBlue

            ElseIf A_HID.G_Project_and_RENBELIX_matches_F Then
                L_Flash_Info.Text = "Ready to Store"
                L_Flash_Info.ForeColor = Color.LimeGreen

            End If

        End If

        ' The flash group box border takes the colour of the status message, so red, orange, blue
        ' or green frames the whole group.
        GB_Factory_Flash.My_Border_Color = L_Flash_Info.ForeColor
        GB_Factory_Flash.Invalidate()

        ' The default-delay button's colours follow whether delays are ticked for storing.
        A_Colors.Dark_Button_State(B_default_ms_from_RENBELIX, CB_Store_Delays.Checked, A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over, A_Colors.Dark_48_Button_Back_Enabled)
        B_Load_Setup_from_RENBELIX.Text = "Load current Setup from RENBELIX"

    End Sub


    ''' <summary>
    ''' Sets L_Factory_Pin_is_korrekt. It becomes False only when the device rejects the empty PIN,
    ''' a project matching the RENBELIX is loaded, and the typed PIN also fails verification. Without the
    ''' PIN feature the PIN always counts as correct.
    ''' </summary>
    Private Sub Check_Factory_Pin()

        ' The PIN group is only usable when the device supports the flags/PIN/reference feature
        ' and the project matches the RENBELIX.
        Dim LL_GroupBox_Enabled As Boolean = G_Factory_Feature_available__Flags_Pin_Reference And
                                             A_HID.G_Project_and_RENBELIX_matches_F

        GB_Enable(GB_Factory_Pin, LL_GroupBox_Enabled, True)

        If GB_Factory_Pin.Enabled And
           LL_GroupBox_Enabled Then
            ' The border is bright lime (factor 0.8) when a PIN is typed and dim lime (factor 0.4)
            ' when the box is empty.
            GB_Factory_Pin.My_Border_Color = IIf(TB_Factory_Pin.Text = "", A_Colors.Get_Color_with_Factor(0.4, color.Lime), A_Colors.Get_Color_with_Factor(0.8, color.Lime))
        End If

        ' The defaults are reset on every call, so a PIN rejected earlier does not stay rejected
        ' after the inputs change.
        L_Factory_Pin_is_korrekt = True
        TB_Factory_Pin.BackColor = A_Colors.Dark_70

        L_Factory_Pin_Info.Text = ""

        If G_Factory_Feature_available__Flags_Pin_Reference Then

            ' Verifying with an empty PIN tests whether the flash is PIN-protected at all. A pass
            ' means no PIN is set.
            Verify_Factory_Pin_Status = Verify_Factory_Pin(A_HID.G_MasterRENBELIX, "")

            ' Without a loaded or matching project, nothing more is checked and the PIN stays
            ' counted as correct.
            If Not G_Projectloaded_F Or
               Not A_HID.G_Project_and_RENBELIX_matches_F Then

            ElseIf Verify_Factory_Pin_Status Then

                ' On an unprotected flash a typed PIN would set a new one, so only the empty box
                ' gets the "not protected" note.
                If TB_Factory_Pin.Text = "" Then
                    L_Factory_Pin_Info.Text = "Factory Flash is not protected."
                    L_Factory_Pin_Info.ForeColor = A_Colors.Color_Mute
                    L_Factory_Pin_Info.Visible = True
                    TB_Factory_Pin.BackColor = A_Colors.Dark_70

                Else
                    L_Factory_Pin_Info.Visible = False
                    TB_Factory_Pin.BackColor = A_Colors.Dark_70

                End If

            Else
                ' The flash is protected, so the typed text must pass verification against the
                ' master RENBELIX.
                If Not Verify_Factory_Pin(A_HID.G_MasterRENBELIX, TB_Factory_Pin.Text) Then
                    L_Factory_Pin_is_korrekt = False
                    L_Factory_Pin_Info.Text = "Factory Flash is protected. Please Enter correct Pin."
                    L_Factory_Pin_Info.ForeColor = A_Colors.Color_Mute
                    L_Factory_Pin_Info.Visible = True

                    TB_Factory_Pin.BackColor = A_Colors.Color_Mute
                Else
                    L_Factory_Pin_Info.Visible = False
                    ' L_Factory_Pin_is_korrekt is still True here, so the box turns OliveDrab to
                    ' confirm the accepted PIN.
                    TB_Factory_Pin.BackColor = IIf(L_Factory_Pin_is_korrekt, A_Colors.Color_OliveDrab, A_Colors.Color_Mute)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the hardware jumper text for the master RENBELIX. The project line is cleared first and
    ''' then appended to.
    ''' </summary>
    Private Sub Status_Text()

        ' The dialog is re-enabled before the status text is rebuilt.
        Me.Enabled = True

        ' Jumper details are shown only for a matching project. With no master RENBELIX (-1), only
        ' the "not connected" note is shown.
        If A_HID.G_Project_and_RENBELIX_matches_F Or
           A_HID.G_MasterRENBELIX = -1 Then

            ' The label is cleared once here, and every following line is appended with +=.
            L_Status.Text = ""


            If A_HID.G_MasterRENBELIX = -1 Then

                L_Status.Text += "no RENBELIX connected: Information about Hardware Jumper not available"

            Else
                L_Status.Text += "Hardware Jumper:" & vbCrLf

                ' Seven-segment builds report the LED display type. Other builds derive the LCD
                ' size from jumpers.
                If G_7_Seg_Version Then

                    ' A display type outside these three cases adds no line below the header.
                    Select Case (A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Display_Type)

                        Case A_HID.LED_Display_types_e.e_7_Segments_Delay
                            L_Status.Text += " - LED Display for Delay" & vbCrLf

                        Case A_HID.LED_Display_types_e.e_7_Segments_Preset

                            L_Status.Text += " - LED Display for Presets" & vbCrLf

                        Case A_HID.LED_Display_types_e.e_7_Segments_Preset_Delay

                            L_Status.Text += " - LED Display Prests and Delay" & vbCrLf

                    End Select

                Else


                    ' Jumper 6 takes precedence. When it is off, jumper 3 picks 4x16 (set) or 2x16
                    ' (clear).
                    If A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Jumper(6) Then

                        L_Status.Text += " - 4x20 LCD Display" & vbCrLf

                    Else

                        Select Case (A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Jumper(3))

                            Case False

                                L_Status.Text += " - 2x16 LCD Display" & vbCrLf

                            Case True

                                L_Status.Text += " - 4x16 LCD Display" & vbCrLf
                        End Select


                    End If

                End If

            End If


        ElseIf Not A_HID.G_Project_and_RENBELIX_matches_F Then

            L_Status.Text = "Projet does not match with connected RENBELIX"

        Else

            L_Status.Text = "Projet does not match with connected RENBELIX"

        End If


    End Sub


    ''' <summary>
    ''' Copies the dialog inputs into G_Project, but only when the project matches the RENBELIX;
    ''' otherwise G_Project is left untouched.
    ''' </summary>
    Private Sub Transfer_Values_from_Input_Mask_to_Project()
        Dim Change_F As Boolean


        If A_HID.G_Project_and_RENBELIX_matches_F Then

            If Not RB_Preset_Access_User_can_decide.Checked Or
               CB_Volume_Encoder_Permanent_on.Checked Then
                Change_F = True
            End If


            ' If none of the three radio buttons is checked, L_Preset_Access_Factory keeps its
            ' previous value.
            If RB_Preset_Access_User_can_decide.Checked Then
                L_Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_User_can_decide

            ElseIf RB_Preset_Access_Factory_allowed.Checked Then
                L_Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_Factory_allowed

            ElseIf RB_Preset_Access_Factory_denied.Checked Then
                L_Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_Factory_denied

            End If

            ' The mask clears bits 0 to 4, which hold preset access (bits 0 and 1) and the two
            ' encoder bits (3 and 4), and keeps all higher bits of Flags_A.
            Dim not_Maske_Preset_AccessUI As UInt32 = &HFFFFFFE0UI
            Dim Preset_AccessUI As UInt32 = L_Preset_Access_Factory << 0
            Dim Volume_EncoderUI As UInt32

            ' Both encoder bits are stored inverted: a set bit means "not disabled" or "not
            ' permanently on". Load_Setup_from_RENBELIX reverses this with Not when reading bits &H8
            ' and &H10.
            Volume_EncoderUI = Volume_EncoderUI Or (Convert.ToUInt32(Not CB_Volume_Encoder_Disabled.Checked) << 3)
            Volume_EncoderUI = Volume_EncoderUI Or (Convert.ToUInt32(Not CB_Volume_Encoder_Permanent_on.Checked) << 4)


            ' Example: Flags_A = &H12F, encoder not disabled, permanent-on ticked. &H12F And
            ' &HFFFFFFE0 gives &H120. Bit 3 is set (&H8) and bit 4 is clear, so the result is
            ' &H128 Or the preset-access value.
            Dim New_Factory_Flags_A_Value As UInt32 = (G_Project.Factory_Flags.Flags_A And not_Maske_Preset_AccessUI) Or
                                                    Preset_AccessUI Or
                                                    Volume_EncoderUI

            G_Project.Factory_Flags.Flags_A = New_Factory_Flags_A_Value

            ' Each delay textbox is read in meters and converted to milliseconds before being
            ' written into the project, one entry per available input.
            For Show_only As Integer = 0 To NrOfAvailableInputs_l - 1

                If G_Project.Delay_Max_In_ms(Show_only) = Convert_meter_2_ms(TB_In_Delay_meter(Show_only).Text) Then
                    Change_F = True
                End If

                G_Project.Delay_Max_In_ms(Show_only) = Convert_meter_2_ms(TB_In_Delay_meter(Show_only).Text)

            Next

            For Show_only As Integer = 0 To NrOfAvailableChannels_l - 1

                If G_Project.Delay_Max_Ch_ms(Show_only) <> Convert_meter_2_ms(TB_Ch_Delay_meter(Show_only).Text) Then
                    Change_F = True
                End If

                G_Project.Delay_Max_Ch_ms(Show_only) = Convert_meter_2_ms(TB_Ch_Delay_meter(Show_only).Text)

            Next

            ' The four welcome lines are copied one to one. There are always four TB_Welcome
            ' boxes.
            For Show_only As Integer = 0 To 3
                If G_Project.Welcome_Text_Factory(Show_only) <> TB_Welcome(Show_only).Text Then _
                    Change_F = True
                G_Project.Welcome_Text_Factory(Show_only) = TB_Welcome(Show_only).Text
            Next

            If G_Project.Welcome_Text_User_allowed = CB_permit_Welcome_Text_User.Checked Then _
            Change_F = True
            G_Project.Welcome_Text_User_allowed = CB_permit_Welcome_Text_User.Checked

            ' A checked "no storage" radio maps to No_Storage. Any other state maps to Store_All.
            If G_Project.Preset_Handling <> IIf(RB_Factory_Presets_no_Storage.Checked, Preset_Handling_e.No_Storage, Preset_Handling_e.Store_All) Then _
                Change_F = True
            G_Project.Preset_Handling = IIf(RB_Factory_Presets_no_Storage.Checked, Preset_Handling_e.No_Storage, Preset_Handling_e.Store_All)

            ' Date, author and memo are only written when the text differs from the project's
            ' value.
            If G_Project.Datum <> TB_Project_Date.Text Then
                Change_F = True
                G_Project.Datum = TB_Project_Date.Text
            End If

            If G_Project.Author <> TB_Project_Author.Text Then
                Change_F = True
                G_Project.Author = TB_Project_Author.Text
            End If

            If G_Project.Memo <> TB_Proiect_Memo.Text Then
                Change_F = True
                G_Project.Memo = TB_Proiect_Memo.Text
            End If

        End If

    End Sub


    ''' <summary>
    ''' Fills the dialog controls from the master RENBELIX's status. G_MasterRENBELIX must index a RENBELIX_Status
    ''' entry, since every block reads RENBELIX_Status(G_MasterRENBELIX).
    ''' </summary>
    Private Sub Load_Setup_from_RENBELIX()

        ' Each block runs only when the device reports the matching factory feature, so
        ' unsupported sections keep their previous contents.
        If G_Factory_Feature_available__Delays Then

            ' Availability decides whether the group can be used, and whether delays are already
            ' in flash decides its ticked state.
            GB_Enable(GB_Factory_Delays, CB_Store_Delays_available, G_Factory_stored_in_Flash_Delays_F)
            CB_Store_Delays.Checked = G_Factory_stored_in_Flash_Delays_F

            For Show_only As Integer = 0 To NrOfAvailableInputs_l - 1

                ' Without factory delays in flash, every field gets the RENBELIX's default per-input or
                ' per-channel delay instead.
                If G_Factory_stored_in_Flash_Delays_F Then
                    TB_In_Delay_meter(Show_only).Text = Convert_ms_2_meter(A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Delay_In_ms(Show_only), -1)

                Else
                    TB_In_Delay_meter(Show_only).Text = Convert_ms_2_meter(A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Default_Delay_per_In_ms, -1)
                End If

            Next

            For Show_only As Integer = 0 To NrOfAvailableChannels_l - 1

                If G_Factory_stored_in_Flash_Delays_F Then
                    TB_Ch_Delay_meter(Show_only).Text = Convert_ms_2_meter(A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Delay_Ch_ms(Show_only), -1)

                Else
                    TB_Ch_Delay_meter(Show_only).Text = Convert_ms_2_meter(A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Default_Delay_per_Ch_ms, -1)
                End If

            Next

            ' The delay summary is refreshed after all input and channel fields are filled.
            Summarize_Used_Delays()

        End If

        If G_Factory_Feature_available__Welcome Then

            ' The welcome group is ticked exactly when the device already holds a factory welcome
            ' text.
            GB_Enable(GB_Welcome_Text_User, CB_Store_Welcome_Text_available, A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).stored_in_Factory_Flash__Welcome_Text)
            CB_Store_Welcome_Text.Checked = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).stored_in_Factory_Flash__Welcome_Text

            If A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).stored_in_Factory_Flash__Welcome_Text Then
                For ID As Integer = 0 To 3
                    TB_Welcome(ID).Text = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Welcome_Text_Factory(ID)
                Next

            Else
                If A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Jumper(3) Or
                   A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Jumper(6) Then
                    TB_Welcome(0).Text = ""
                    TB_Welcome(1).Text = S_4x20_adder & A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Welcome_Text_MME(0)
                    TB_Welcome(2).Text = S_4x20_adder & A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Welcome_Text_MME(1)
                    TB_Welcome(3).Text = ""
                Else
                    TB_Welcome(0).Text = S_4x20_adder & A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Welcome_Text_MME(0)
                    TB_Welcome(1).Text = S_4x20_adder & A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Welcome_Text_MME(1)
                    TB_Welcome(2).Text = ""
                    TB_Welcome(3).Text = ""
                End If

            End If

            CB_permit_Welcome_Text_User.Checked = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Welcome_Text_User_allowed

        End If

        If G_Factory_Feature_available__Flags_Pin_Reference Then

            GB_Enable(GB_Preset_Access_Factory, G_Factory_Feature_available__Flags_Pin_Reference, CB_Store_Preset_Access_available)
            ' Preset access is always ticked for storing once the feature exists, whatever the
            ' flash holds.
            CB_Store_Preset_Access.Checked = True

            ' Only bits 0 and 1 are read. &H3 means the user can decide, &H1 means denied and &H0
            ' means allowed. &H2 matches no case and leaves the radio buttons as they were.
            Dim L_Factory_Flags_A As Long = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Flags_A And &H3

            Dim Shit_Test As Long = L_Factory_Flags_A

            Select Case Shit_Test

                Case &H3
                    RB_Preset_Access_User_can_decide.Checked = True

                Case &H1
                    RB_Preset_Access_Factory_denied.Checked = True

                Case &H0
                    RB_Preset_Access_Factory_allowed.Checked = True

            End Select


        End If

        If G_Factory_Feature_available__Volume Then
            ' The encoder bits are inverted on read as on write. A clear &H8 bit ticks "disabled",
            ' and a clear &H10 bit ticks "permanently on".
            CB_Volume_Encoder_Disabled.Checked = Not Convert.ToBoolean(A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Flags_A And &H8UI)
            CB_Volume_Encoder_Permanent_on.Checked = Not Convert.ToBoolean(A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Flags_A And &H10UI)

        End If

        If G_Factory_Feature_available__Flags_Pin_Reference Then

            ' The reference group counts as stored when the device's project reference is
            ' non-empty, and its text is shown as is.
            GB_Enable(GB_Project_Reference, CB_Store_Project_Reference_available, A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Project_Reference <> "")
            CB_Store_Project_Reference.Checked = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Project_Reference <> ""
            TB_Project_Reference.Text = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Factory_Project_Reference

        End If


    End Sub


    ''' <summary>
    ''' One handler serves four buttons and branches on which one raised the click.
    ''' </summary>
    Private Sub B_Click(sender As Object, e As EventArgs) Handles B_default_ms_from_RENBELIX.Click,
                                                                  B_Load_Setup_from_RENBELIX.Click,
                                                                  B_Store_Factory_Setup.Click,
                                                                  B_Erase_Factory_Setup.Click

        Dim ppl_to_erase As Boolean
        Dim info_string As String = ""

        If sender Is B_Load_Setup_from_RENBELIX Then

            If B_Load_Setup_from_RENBELIX.My_Enabled Then
                Load_Setup_from_RENBELIX()
                Set_Project_modified_F()
                ' The order matters: the controls are filled from the RENBELIX, the project is marked
                ' modified, then the controls are copied into G_Project.
                Transfer_Values_from_Input_Mask_to_Project()

            End If

        ElseIf sender Is B_default_ms_from_RENBELIX Then

            ' Loading default delays is followed by a transfer, so G_Project sees the new values
            ' at once.
            Load_Default_Delay_Values()
            Transfer_Values_from_Input_Mask_to_Project()

        ElseIf sender Is B_Store_Factory_Setup Then

            If B_Store_Factory_Setup.My_Enabled Then

                ' The button is disabled while the confirmation and store run, and re-enabled
                ' afterwards whatever the answer.
                B_Store_Factory_Setup.Enabled = False

                ' Cancel skips everything below, so no transfer, store or reset happens.
                Dim Info_result As DialogResult = myDialog_Info.MyMsgBox("RENBELIX will be restarted. Store Factory Memory?", MsgBoxStyle.OkCancel, "Store Factory Memory", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")

                If Info_result = DialogResult.OK Then

                    L_Flash_Info.Text = ""

                    Transfer_Values_from_Input_Mask_to_Project()

                    ' Store_Factory_Setup reports problems through info_string. An empty string
                    ' counts as success.
                    Store_Factory_Setup(info_string)

                    If info_string <> "" Then
                        L_Flash_Info.ForeColor = Color.Red
                        L_Flash_Info.Text = info_string

                    Else
                        L_Flash_Info.Text = "Factory Memory successfully stored!"
                        L_Flash_Info.ForeColor = Color.LimeGreen

                    End If

                    Timer1.Start()

                    ' The RENBELIX is reset whether or not the store reported an error, as the
                    ' confirmation warned. The rescan flags make the dialog read the device state
                    ' again.
                    myDialog_RENBELIX_FW_Update_v2.FWU__MakeReset_or_GotoBootloader(1)
                    ' The rescan flags make the dialog read the device state again after the
                    ' reset.
                    Rescan_RENBELIX_Status = True
                    A_HID.HID_request_Scan_F = True

                End If

                B_Store_Factory_Setup.Enabled = True

            End If

        ElseIf sender Is B_Erase_Factory_Setup Then

            If B_Erase_Factory_Setup.My_Enabled Then

                ' The current inputs are copied into G_Project before the erase dialog runs.
                Transfer_Values_from_Input_Mask_to_Project()


                B_Erase_Factory_Setup.Enabled = False

                ' The PIN from the textbox is passed to the erase, and ppl_to_erase is read
                ' afterwards.
                Dim Ret As DialogResult = Erase_all_Factory_Flash_with_MsgBox(TB_Factory_Pin.Text, ppl_to_erase)

                If Ret = DialogResult.OK Then

                    ' Timer1 starts only when ppl_to_erase is True. A rescan is requested after
                    ' any confirmed erase.
                    If ppl_to_erase Then Timer1.Start()

                    Rescan_RENBELIX_Status = True
                    A_HID.HID_request_Scan_F = True

                End If

                B_Erase_Factory_Setup.Enabled = True

            End If

        End If


    End Sub

    ''' <summary>
    ''' Any change to an access, preset, encoder or store option marks the project as modified. The
    ''' store checkboxes also raise CB_Click.
    ''' </summary>
    Private Sub Controls_Click(sender As Object, e As EventArgs) Handles RB_Preset_Access_User_can_decide.Click,
                                                                        RB_Preset_Access_Factory_denied.Click,
                                                                        RB_Preset_Access_Factory_allowed.Click,
                                                                        RB_Factory_Presets_Store_all.Click,
                                                                        RB_Factory_Presets_no_Storage.Click,
                                                                        CB_Volume_Encoder_Permanent_on.Click,
                                                                        CB_Volume_Encoder_Disabled.Click,
                                                                        CB_Store_Delays.Click,
                                                                        CB_Store_Welcome_Text.Click,
                                                                        CB_Store_Preset_Access.Click,
                                                                        CB_Store_Volume_Encoder.Click,
                                                                        CB_Store_Project_Reference.Click,
                                                                        CB_Store_Factory_Presets.Click,
                                                                        MyCheckBox_cross1.Click

        Set_Project_modified_F()

    End Sub

    ''' <summary>
    ''' Greys out a group's contents and recolours the group. Contents stay active only when the
    ''' group is available (GB_Enabled) and ticked (CB_Checked).
    ''' </summary>
    Private Sub GB_Enable(GB As MyGroupBox,
                          GB_Enabled As Boolean,
                          CB_Checked As Boolean)

        Dim LL_Enabled As Boolean
        ' LL_Enabled starts False, so an unavailable group is always disabled whatever CB_Checked
        ' says.
        If GB_Enabled Then LL_Enabled = CB_Checked

        For Each Ctrl As Control In GB.Controls

            ' Controls whose names contain "CB_Store_" are skipped, so a group's own store
            ' checkbox stays clickable and can re-enable it.
            If Not Ctrl.Name.Contains("CB_Store_") Then
                Ctrl.Enabled = LL_Enabled

            End If

        Next

        GB.My_Border_Size = IIf(LL_Enabled, 1, 1)
        ' An unavailable group gets a dark border. An available one gets lime at factor 0.8 when
        ' ticked and 0.4 when not. Example: available but unticked gives disabled contents, a dim
        ' lime border and a disabled foreground colour.
        GB.My_Border_Color = IIf(GB_Enabled, IIf(CB_Checked, A_Colors.Get_Color_with_Factor(0.8, color.Lime), A_Colors.Get_Color_with_Factor(0.4, color.Lime)), A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over)

        GB.ForeColor = IIf(LL_Enabled, A_Colors.Dark_220, A_Colors.Dark_150_Button_Fore_Disabled)


        GB.My_Header_Color = IIf(LL_Enabled, A_Colors.Dark_70, A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over)
        GB.My_Body_Color = IIf(LL_Enabled, A_Colors.Dark_48_Button_Back_Enabled, A_Colors.Dark_48_Button_Back_Enabled)

        Me.Invalidate()

        L_Welcome_Message_3.Enabled = Line_3_4_selected And CB_Store_Welcome_Text_available And CB_Store_Welcome_Text.Checked
        L_Welcome_Message_4.Enabled = Line_3_4_selected And CB_Store_Welcome_Text_available And CB_Store_Welcome_Text.Checked
        TB_Welcome_Message_3.Enabled = Line_3_4_selected And CB_Store_Welcome_Text_available And CB_Store_Welcome_Text.Checked
        TB_Welcome_Message_4.Enabled = Line_3_4_selected And CB_Store_Welcome_Text_available And CB_Store_Welcome_Text.Checked

    End Sub

    ''' <summary>
    ''' Each store checkbox updates its own group, then the store and erase buttons are recomputed,
    ''' since ticked and enabled boxes decide L_Project_Setup_ready_to_Store.
    ''' </summary>
    Private Sub CB_Click(sender As Object, e As EventArgs) Handles CB_Store_Delays.Click,
                                                                   CB_Store_Welcome_Text.Click,
                                                                   CB_Store_Volume_Encoder.Click,
                                                                   CB_Store_Factory_Presets.Click,
                                                                   CB_Store_Project_Reference.Click,
                                                                   CB_Store_Preset_Access.Click

        If sender Is CB_Store_Delays Then

            GB_Enable(GB_Factory_Delays, CB_Store_Delays_available, CB_Store_Delays.Checked)

        ElseIf sender Is CB_Store_Welcome_Text Then
            GB_Enable(GB_Welcome_Text_User, CB_Store_Welcome_Text_available, CB_Store_Welcome_Text.Checked)

        ElseIf sender Is CB_Store_Factory_Presets Then

            Handle_Factory_Presets()

        ElseIf sender Is CB_Store_Project_Reference Then
            GB_Enable(GB_Project_Reference, CB_Store_Project_Reference_available, CB_Store_Project_Reference.Checked)

        ElseIf sender Is CB_Store_Volume_Encoder Then

            GB_Enable(GB_Volume_Encoder, CB_Store_Volume_Encoder_available, CB_Store_Volume_Encoder.Checked)
        ElseIf sender Is CB_Store_Preset_Access Then
            GB_Enable(GB_Preset_Access_Factory, CB_Store_Preset_Access_available, CB_Store_Preset_Access.Checked)

        End If

        Handle_Store_and_Erase_Buttons()

    End Sub

    ''' <summary>
    ''' Brings the dialog to the front before showing it.
    ''' </summary>
    Sub Show_me()

        Me.BringToFront()
        Me.Show()

    End Sub


End Class
