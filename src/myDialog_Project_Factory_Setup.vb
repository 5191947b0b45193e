' Runs the delay, welcome text, preset access, project reference, volume encoder and factory
' preset sections of the factory setup dialog. Each Handle_ routine works out whether its storage
' option is available from a global feature flag and G_Project_and_RENBELIX_matches_F, passes that
' and its checkbox state to GB_Enable, then loads its controls from G_Project or, when
' G_MasterRENBELIX is above -1, from RENBELIX_Status. Delay boxes show meters, but
' Summarize_Used_Delays adds them up in milliseconds into Sum_Delay_ms, and Delays_Set_Values
' shows used and remaining meters against G_Delay_SUM_ms. The Enter and Leave handlers share
' Original_text so that an entry that is not a number can be put back.
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_Factory_Flash
Imports LANREVIO.A_File
Imports LANREVIO.A_HID

Partial Public Class myDialog_Project_Factory_Setup
    Inherits MyDialog

    Friend WithEvents LB_HPF_Fc_from As MyLabel
    Friend WithEvents LB_HPF_Type_from As MyLabel
    Friend WithEvents LB_HPF_Type_Ena As MyLabel
    Friend WithEvents LB_HPF_Type As MyLabel
    Friend WithEvents LB_HPF As MyLabel
    Friend WithEvents LB_HPF_Slope As MyLabel
    Friend WithEvents LB_HPF_Slope_to As MyLabel
    Friend WithEvents LB_HPF_Slope_from As MyLabel
    Friend WithEvents LB_HPF_Slope_Ena As MyLabel
    Friend WithEvents LB_HPF_Fc_Ena As MyLabel
    Friend WithEvents MyLabel2 As MyLabel
    Friend WithEvents ComboBox1 As ComboBox

    ''' <summary>
    ''' A numeric entry triggers a recount and is then rewritten from its Single value, so extra
    ''' zeros drop (for example "05.50" becomes "5.5"). Any other entry gets back the text saved on
    ''' Enter. Nothing happens while do_not_handle_Event is set, or when G_Projectloaded_F and
    ''' G_NrOfConnectedDSCs_F together evaluate to False.
    ''' </summary>
    Private Sub TB_Delays_Leave(sender As Object, e As EventArgs) Handles TB_1.Leave, TB_2.Leave, TB_3.Leave, TB_4.Leave, TB_5.Leave, TB_6.Leave, TB_7.Leave, TB_8.Leave, TB_A.Leave, TB_E.Leave, TB_B.Leave, TB_F.Leave, TB_C.Leave, TB_G.Leave, TB_D.Leave, TB_H.Leave
        Dim Loaded_F As Boolean = G_Projectloaded_F Or G_NrOfConnectedDSCs_F
        If do_not_handle_Event = True Then Exit Sub
        If Loaded_F = False Then Exit Sub
        Dim Delay_meter As String = sender.text
        If IsNumeric(sender.text) = True Then
            Summarize_Used_Delays()
            Dim SingleString As Single = Convert.ToSingle(sender.text)
            sender.text = SingleString
        Else
            sender.text = Original_text
        End If
    End Sub
    ''' <summary>
    ''' Saves the text for TB_Delays_Leave and selects all of it so typing replaces the value. When
    ''' the delay feature is unavailable this returns early, and Original_text keeps whatever was
    ''' saved last.
    ''' </summary>
    Private Sub TB_Delays_Enter(sender As Object, e As EventArgs) Handles TB_1.Enter, TB_2.Enter, TB_3.Enter, TB_4.Enter, TB_5.Enter, TB_6.Enter, TB_7.Enter, TB_8.Enter, TB_A.Enter, TB_E.Enter, TB_B.Enter, TB_F.Enter, TB_C.Enter, TB_G.Enter, TB_D.Enter, TB_H.Enter
        If do_not_handle_Event = True Then Exit Sub
        If G_Factory_Feature_available__Delays = False Then Exit Sub
        Original_text = sender.text
        sender.focused()
        sender.SelectAll()
        sender.Select()
    End Sub


    ''' <summary>
    ''' Allowed characters come from Vorgabe_en when the decimal separator is "." and from
    ''' Vorgabe_de when it is ","; backspace always passes, and any other separator skips this
    ''' filter.
    ''' </summary>
    Private Sub TB_Delays_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_1.KeyPress, TB_2.KeyPress, TB_3.KeyPress, TB_4.KeyPress, TB_5.KeyPress, TB_6.KeyPress, TB_7.KeyPress, TB_8.KeyPress, TB_A.KeyPress, TB_E.KeyPress, TB_B.KeyPress, TB_F.KeyPress, TB_C.KeyPress, TB_G.KeyPress, TB_D.KeyPress, TB_H.KeyPress
        Select Case G_MyNumberDecimalSeparator
            Case "."
                If Vorgabe_en.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
            Case ","
                If Vorgabe_de.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
        End Select
        ' Caps the text at 6 characters unless the key is backspace or all six are selected. For
        ' example, typing after "12.345" is refused, but selecting the whole of "12.345" and
        ' typing a digit is accepted.
        If Not e.KeyChar = Convert.ToChar(8) And Len(sender.Text) = 6 And Not Len(sender.SelectedText) = 6 Then e.Handled = True
    End Sub


    ''' <summary>
    ''' PIN and supplier ID accept only Vorgabe_pin characters and the project reference only
    ''' Vorgabe_Welcome_and_Reference characters; backspace always passes.
    ''' </summary>
    Private Sub TB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Factory_Pin.KeyPress, TB_Project_Reference.KeyPress, TB_Factory_Supplier_ID.KeyPress
        If sender Is TB_Factory_Pin Or sender Is TB_Factory_Supplier_ID Then
            If Vorgabe_pin.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
        ElseIf sender Is TB_Project_Reference Then
            If Vorgabe_Welcome_and_Reference.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' The placeholder hint counts as zero characters, so the caption reads 60 remaining while only
    ''' the hint is shown.
    ''' </summary>
    Private Function Get_TB_Project_Reference_Text_Length()
        If TB_Project_Reference.Text = "(text for your own project reference. max. 60 charactes)" Then
            Return 0
        Else
            Return TB_Project_Reference.Text.Length
        End If
    End Function

    ''' <summary>
    ''' The PIN is checked before the store and erase buttons are updated. A reference of 15
    ''' characters sets the group caption to show 45 remaining.
    ''' </summary>
    Private Sub TB_TextChanged(sender As Object, e As EventArgs) Handles TB_Factory_Pin.TextChanged, TB_Project_Reference.TextChanged, TB_Factory_Supplier_ID.TextChanged
        If sender Is TB_Factory_Supplier_ID Then
            Handle_Store_and_Erase_Buttons()
        ElseIf sender Is TB_Factory_Pin Then
            Check_Factory_Pin()
            Handle_Store_and_Erase_Buttons()
        ElseIf sender Is TB_Project_Reference Then
            GB_Project_Reference.Text = "Project Refrence (" & 60 - Get_TB_Project_Reference_Text_Length() & ")"
        End If
    End Sub


    ''' <summary>
    ''' Enter recounts the delays, suppresses the key and moves focus forward through tab stops,
    ''' wrapping at the end. Escape sets DialogResult to Cancel. Every key down, including
    ''' navigation keys, marks the project modified.
    ''' </summary>
    Private Sub TB_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_1.KeyDown, TB_2.KeyDown, TB_3.KeyDown, TB_4.KeyDown, TB_5.KeyDown, TB_6.KeyDown, TB_7.KeyDown, TB_8.KeyDown, TB_A.KeyDown, TB_E.KeyDown, TB_B.KeyDown, TB_F.KeyDown, TB_C.KeyDown, TB_G.KeyDown, TB_D.KeyDown, TB_H.KeyDown
        If e.KeyCode = Keys.Enter Then
            Summarize_Used_Delays()
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
        Set_Project_modified_F()
    End Sub


    ''' <summary>
    ''' Line length defaults to 16 and follows the master device's Welcome_Text_F_U_LineLen when one
    ''' is set. As with the delay boxes, a full line accepts a key only when all of its text is
    ''' selected or the key is backspace.
    ''' </summary>
    Private Sub TB_Welcome_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Welcome_Message_1.KeyPress, TB_Welcome_Message_4.KeyPress, TB_Welcome_Message_3.KeyPress, TB_Welcome_Message_2.KeyPress
        If Vorgabe_Welcome_and_Reference.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
        Dim Welcome_TB_len As Integer = 16
        If G_MasterRENBELIX > -1 Then Welcome_TB_len = RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineLen
        If Not e.KeyChar = Convert.ToChar(8) And Len(sender.Text) = Welcome_TB_len And Not Len(sender.SelectedText) = Welcome_TB_len Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by the welcome, PIN, reference and supplier ID boxes and by the form's own KeyDown.
    ''' Unlike the delay handler, Escape here also hides the form after setting Cancel.
    ''' </summary>
    Private Sub TB_Welcome_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_Welcome_Message_1.KeyDown, TB_Welcome_Message_4.KeyDown, TB_Welcome_Message_3.KeyDown, TB_Welcome_Message_2.KeyDown, TB_Factory_Pin.KeyDown, TB_Project_Reference.KeyDown, TB_Factory_Supplier_ID.KeyDown, Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
        If e.KeyCode = Keys.Escape Then
            DialogResult = DialogResult.Cancel
            Me.Hide()
        End If
        Set_Project_modified_F()
    End Sub


    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
    End Sub

    ''' <summary>
    ''' Delay storage needs both the delay feature and a project that matches the device.
    ''' </summary>
    Private Sub Handle_Factory_Delays()
        CB_Store_Delays_available = G_Factory_Feature_available__Delays And G_Project_and_RENBELIX_matches_F
        CB_Store_Delays.Enabled = CB_Store_Delays_available
        GB_Enable(GB_Factory_Delays, CB_Store_Delays_available, CB_Store_Delays.Checked)
        For Idx As Integer = 0 To 7
            ' Boxes at or above NrOfAvailableInputs_l are hidden but still receive project values.
            ' Only visible boxes count in the sum.
            TB_In_Delay_meter(Idx).Visible = Idx < NrOfAvailableInputs_l
            L_In_Delay(Idx).Visible = Idx < NrOfAvailableInputs_l
            TB_In_Delay_meter(Idx).Text = CStr(Convert_ms_2_meter(G_Project.Delay_Max_In_ms(Idx)))
        Next
        For Idx As Integer = 0 To 7
            Dim Tmp_Bool As Boolean = Idx < NrOfAvailableChannels_l
            ' Channel delays are shown only when there is more than one channel, so a
            ' single-channel device shows none.
            TB_Ch_Delay_meter(Idx).Visible = Idx < NrOfAvailableChannels_l And NrOfAvailableChannels_l > 1
            L_Ch_Delay(Idx).Visible = Idx < NrOfAvailableChannels_l And NrOfAvailableChannels_l > 1
            TB_Ch_Delay_meter(Idx).Text = CStr(Convert_ms_2_meter(G_Project.Delay_Max_Ch_ms(Idx)))
        Next
        Summarize_Used_Delays()
        ' When every delay is zero, defaults from the master device are filled in. Sum_Delay_ms is
        ' recomputed above from the project values just shown.
        If Sum_Delay_ms = 0 Then Load_Default_Delay_Values()
    End Sub

    ''' <summary>
    ''' Works only with a master device and fills only the visible boxes. For example, a default of
    ''' 10 ms per input shows 3.43 m, and the recount then updates the totals.
    ''' </summary>
    Private Sub Load_Default_Delay_Values()
        If G_MasterRENBELIX > -1 Then
            For Idx As Integer = 0 To NrOfAvailableInputs_l - 1
                TB_In_Delay_meter(Idx).Text = CStr(Convert_ms_2_meter(RENBELIX_Status(G_MasterRENBELIX).Default_Delay_per_In_ms))
            Next
            For Idx As Integer = 0 To NrOfAvailableChannels_l - 1
                TB_Ch_Delay_meter(Idx).Text = CStr(Convert_ms_2_meter(RENBELIX_Status(G_MasterRENBELIX).Default_Delay_per_Ch_ms))
            Next
            Summarize_Used_Delays()
        End If
    End Sub

    ''' <summary>
    ''' Uses 0.343 m per millisecond, the speed of sound of about 343 m/s. The result is rounded to
    ''' 4 decimals and then to round digits when round is 0 or more. For example, 10 ms gives 3.43,
    ''' or 3.4 with round = 1.
    ''' </summary>
    Public Function Convert_ms_2_meter(ms As Single, Optional round As Integer = -1) As Single
        ms *= 0.343F ' Meter per Millisekunde
        Dim Tmp_Single As Single = Math.Round(ms, 4)
        If round > -1 Then Tmp_Single = Math.Round(Tmp_Single, round)
        Return Tmp_Single
    End Function

    ''' <summary>
    ''' Inverse of Convert_ms_2_meter with no rounding; 3.43 m gives about 10 ms.
    ''' Summarize_Used_Delays passes box text, which is converted to Single implicitly.
    ''' </summary>
    Public Function Convert_meter_2_ms(meter As Single) As Single
        Return meter / 0.343F ' Meter per Millisekunde
    End Function

    ''' <summary>
    ''' Rebuilds Sum_Delay_ms from scratch on every call, rounds it to 4 decimals and refreshes the
    ''' labels, so callers may read Sum_Delay_ms right after calling.
    ''' </summary>
    Private Sub Summarize_Used_Delays()
        Sum_Delay_ms = 0
        For Idx As Integer = 0 To NrOfAvailableInputs_l - 1
            ' An empty box is set to "0" before its text is converted to a number, so the sum
            ' covers every visible field that holds a number.
            If TB_In_Delay_meter(Idx).Text = "" Then
                TB_In_Delay_meter(Idx).Text = "0"
            End If
            If IsNumeric(TB_In_Delay_meter(Idx).Text) Then Sum_Delay_ms += Convert_meter_2_ms(TB_In_Delay_meter(Idx).Text)
        Next
        For Idx As Integer = 0 To NrOfAvailableChannels_l - 1
            If TB_Ch_Delay_meter(Idx).Text = "" Then
                TB_Ch_Delay_meter(Idx).Text = "0"
            End If
            If IsNumeric(TB_Ch_Delay_meter(Idx).Text) Then Sum_Delay_ms += Convert_meter_2_ms(TB_Ch_Delay_meter(Idx).Text)
        Next
        Sum_Delay_ms = Math.Round(Sum_Delay_ms, 4)
        Delays_Set_Values()
    End Sub

    Private Sub Delays_Set_Values()
        ' Remaining time is the budget G_Delay_SUM_ms minus the used time, rounded to 3 decimals;
        ' used meters are truncated to whole meters.
        Dif_Delay_ms = Math.Round(G_Delay_SUM_ms - Sum_Delay_ms, 3)
        L_Meter_Used.Text = CStr(Math.Truncate(Sum_Delay_ms * 0.343F))
        ' Below 10 m the remaining value keeps one truncated decimal. For example, a budget of 100
        ' ms with 80 ms used leaves 20 ms = 6.86 m, shown as "6.8". With 5 ms overused, -1.715 m
        ' shows "-1.7" in red.
        If Dif_Delay_ms * 0.343F < 10 Then
            L_Meter_Remaining.Text = CStr(Math.Truncate(Dif_Delay_ms * 0.343F * 10) / 10)
        Else
            L_Meter_Remaining.Text = CStr(Math.Truncate(Dif_Delay_ms * 0.343F))
        End If
        If Dif_Delay_ms < 0 Then
            L_Meter_Remaining.ForeColor = Color.Red
        Else
            L_Meter_Remaining.ForeColor = CType(IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black), Color)
        End If
    End Sub

    Private Sub Handle_Welcome_Text()
        Line_3_4_visible = True
        Line_3_4_selected = True
        If G_7_Seg_Version = False Then
            L_Info_Welcome_Text_Jumper_4.Text = ("2 or 4 Line LCD Display to selected by Hardware Jumper 4")
            If G_MasterRENBELIX > -1 Then
                JP7_4x20 = RENBELIX_Status(G_MasterRENBELIX).Jumper(6)
                JP4_4x16 = RENBELIX_Status(G_MasterRENBELIX).Jumper(3)
                Line_3_4_selected = JP7_4x20 Or JP4_4x16
                ' S_4x20_adder is two spaces on a 4x20 display and is put in front of the device's
                ' default lines.
                S_4x20_adder = CStr(IIf(JP7_4x20 = True, "  ", ""))
                Dim TextSize As Size = TextRenderer.MeasureText(CStr(IIf(JP7_4x20 = True, "OOOOOOOOOOOOOOOOOOOO", "OOOOOOOOOOOOOOOO")), TB_Welcome(1).Font)
                Dim TB_len As Integer = CInt(IIf(JP7_4x20 = True, 20, 16))
                For Idx As Integer = 0 To 3
                    TB_Welcome(Idx).Width = TextSize.Width + 3
                    TB_Welcome(Idx).MaxLength = TB_len
                Next
            End If

            ' Project lines are loaded first. Empty_F ends True when any project line holds text,
            ' and only when it stays False, and a master device exists, is device text used
            ' instead.
            Dim Empty_F As Boolean
            For Idx As Integer = 0 To 3
                Empty_F = Empty_F Or (G_Project.Welcome_Text_Factory(Idx) <> "")
                TB_Welcome(Idx).Text = G_Project.Welcome_Text_Factory(Idx)
            Next
            Dim Welcome_Text_filled As Boolean
            Dim Welcome_Text_allowed As Boolean
            Dim NrOfLines As Integer
            If Empty_F = False And G_MasterRENBELIX > -1 Then
                For Idx As Integer = 0 To 3
                    Welcome_Text_filled = Welcome_Text_filled Or RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User(Idx) <> ""
                    Welcome_Text_allowed = Welcome_Text_allowed Or RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_Factory(Idx) <> ""
                Next
                NrOfLines = CInt(IIf(Line_3_4_selected = True, 4, 2))
                If Welcome_Text_allowed = True Then
                    For Idx As Integer = 0 To NrOfLines - 1
                        TB_Welcome(Idx).Text = RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_Factory(Idx)
                    Next
                Else
                    Dim Line_Offset As Integer = CType(IIf(Line_3_4_selected, 1, 0), Integer)
                    TB_Welcome(0 + Line_Offset).Text = S_4x20_adder & RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_MME(0)
                    TB_Welcome(1 + Line_Offset).Text = S_4x20_adder & RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_MME(1)
                End If
            End If
            CB_permit_Welcome_Text_User.Checked = G_Project.Welcome_Text_User_allowed
            ' Line_3_4_selected is then recomputed from Jumper(3) alone, or set True when there is
            ' no master device.
            Line_3_4_selected = True
            If G_MasterRENBELIX > -1 Then Line_3_4_selected = RENBELIX_Status(G_MasterRENBELIX).Jumper(3)
        End If

        ' Welcome storage also requires a display that is not the 7-segment version; in that case
        ' the boxes are not loaded and the group is disabled.
        CB_Store_Welcome_Text_available = G_7_Seg_Version = False And G_Factory_Feature_available__Welcome And G_Project_and_RENBELIX_matches_F
        CB_Store_Welcome_Text.Enabled = CB_Store_Welcome_Text_available
        GB_Enable(GB_Welcome_Text_User, CB_Store_Welcome_Text_available, CB_Store_Welcome_Text.Checked)

        L_Welcome_Message_3.Visible = Line_3_4_visible
        L_Welcome_Message_4.Visible = Line_3_4_visible
        TB_Welcome_Message_3.Visible = Line_3_4_visible
        TB_Welcome_Message_4.Visible = Line_3_4_visible
    End Sub

    Private Sub Handle_Preset_Access()
        CB_Store_Preset_Access_available = G_7_Seg_Version = False And G_Factory_Feature_available__Flags_Pin_Reference And G_Project_and_RENBELIX_matches_F
        CB_Store_Preset_Access.Enabled = CB_Store_Preset_Access_available
        GB_Enable(GB_Preset_Access_Factory, CB_Store_Preset_Access_available, CB_Store_Preset_Access.Checked)
        If G_Project_and_RENBELIX_matches_F = True Then
            ' The low two bits of Flags_A choose the option: 0 is allowed, 1 is denied, 3 lets the
            ' user decide. A value of 2 leaves the radio buttons as they were, and the state
            ' recorded below then follows whatever was already checked.
            Dim Tmp As Long = G_Project.Factory_Flags.Flags_A And 3
            Select Case Tmp
                Case 0
                    RB_Preset_Access_Factory_allowed.Checked = True
                Case 1
                    RB_Preset_Access_Factory_denied.Checked = True
                Case 3
                    RB_Preset_Access_User_can_decide.Checked = True
            End Select
            If CB_Store_Preset_Access_available = True Then
                If RB_Preset_Access_User_can_decide.Checked Then
                    L_Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_User_can_decide
                ElseIf RB_Preset_Access_Factory_allowed.Checked Then
                    L_Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_Factory_allowed
                ElseIf RB_Preset_Access_Factory_denied.Checked Then
                    L_Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_Factory_denied
                End If
            End If
        End If
    End Sub

    Private Sub Enable_Preset_Access_set_Color()

    End Sub

    ''' <summary>
    ''' Shares the Flags_Pin_Reference feature flag with preset access but has no 7-segment
    ''' restriction.
    ''' </summary>
    Private Sub Handle_Project_Reference()
        CB_Store_Project_Reference_available = G_Factory_Feature_available__Flags_Pin_Reference And G_Project_and_RENBELIX_matches_F
        CB_Store_Project_Reference.Enabled = CB_Store_Project_Reference_available
        GB_Enable(GB_Project_Reference, CB_Store_Project_Reference_available, CB_Store_Project_Reference.Checked)
    End Sub

    Private Sub Handle_Volume_Encoder()
        CB_Store_Volume_Encoder_available = G_Factory_Feature_available__Volume And G_Project_and_RENBELIX_matches_F
        CB_Store_Volume_Encoder.Enabled = CB_Store_Volume_Encoder_available
        GB_Enable(GB_Volume_Encoder, CB_Store_Volume_Encoder_available, CB_Store_Volume_Encoder.Checked)
        If G_Project_and_RENBELIX_matches_F = True Then
            ' Both bits are inverted: a cleared bit checks the box. With Flags_A = 8, Disabled is
            ' unchecked and Permanent_on is checked.
            CB_Volume_Encoder_Disabled.Checked = Not CBool(G_Project.Factory_Flags.Flags_A And 8L)
            CB_Volume_Encoder_Permanent_on.Checked = Not CBool(G_Project.Factory_Flags.Flags_A And 16L)
        End If
    End Sub

    ''' <summary>
    ''' Lists presets 1 to 20 whose names are neither empty nor "-empty-" as "n: name" lines.
    ''' Availability depends only on the project and device matching.
    ''' </summary>
    Private Sub Handle_Factory_Presets()
        L_Store_xx_Presets.Text = ""
        For Idx As Integer = 1 To 20
            If Not (Preset(Idx).Preset_Name = "" Or Preset(Idx).Preset_Name = "-empty-") Then
                L_Store_xx_Presets.Text += CStr(Idx) & ": " & Preset(Idx).Preset_Name & vbNewLine
            End If
        Next
        CB_Store_Factory_Presets_available = G_Project_and_RENBELIX_matches_F
        GB_Enable(GB_Factory_Presets, CB_Store_Factory_Presets_available, CB_Store_Factory_Presets.Checked)
        L_Store_xx_Presets.ForeColor = Dark_220
        ' With storage checked, a header such as "Store 3 Presets:" and a blank line go before the
        ' list. A count of zero replaces the list with a muted "No Presets available". Unchecked,
        ' the list is headed "No Storage".
        If CB_Store_Factory_Presets.Checked Then
            If G_NrOfAvailableProjectPresets = 0 Then
                L_Store_xx_Presets.Text = "No Presets available"
                L_Store_xx_Presets.ForeColor = Color_Mute
            Else
                L_Store_xx_Presets.Text = "Store " & CStr(G_NrOfAvailableProjectPresets) & IIf(G_NrOfAvailableProjectPresets = 1, " Preset:", " Presets:") & vbNewLine & vbNewLine &
                    L_Store_xx_Presets.Text
            End If
        Else
            L_Store_xx_Presets.Text = "No Storage" & vbNewLine & vbNewLine & L_Store_xx_Presets.Text
        End If
    End Sub

    Private Sub Button_Text()

    End Sub


End Class
