''' <summary>
''' A user control that edits one delay held in a Class_Delay, shown as a value text box, a "max"
''' label, four unit radio buttons and an on/off toggle. Open stores the Class_Delay and
''' Refresh_Elements copies its state into the controls, while the click, key, Enter and mouse-wheel
''' handlers write changes back to P_Class_Delay and then redraw. Value edits are gated by
''' Handle_Password. After a value or on/off change, RC1.UC_Overview1 is told to refresh unless
''' IsGroup, and Parent_Group_Setup_Delay, when set, invalidates its CRCs. When MaxMeter is under 10
''' and the unit is Meter, values are shown and typed in centimetres.
''' </summary>
Public Class UserC_Delay

    ''' <summary>
    ''' Picks the checked colour of the on/off toggle in Init_Color and is passed on to
    ''' Inc_Dec_Value and the overview update.
    ''' </summary>
    Public IoC As A_Communication.IoC_te
    ''' <summary>
    ''' When True, edits skip every RC1.UC_Overview1 call.
    ''' </summary>
    Public IsGroup As Boolean

#Region "Sub Refresh_Elements"

    Public P_Class_Delay As Class_Delay

    ''' <summary>
    ''' Optional owner; when set, it has its CRCs invalidated after each value or on/off change.
    ''' </summary>
    Public Parent_Group_Setup_Delay As Group_Setup_Delay


    Const Vorgabe = "0123456789"

    ''' <summary>
    ''' Maps the checked radio button to Unit_Value; with none checked, Unit_Value is left as it
    ''' was.
    ''' </summary>
    Private Sub Set_Unity_Value()
        If RB_meter.Checked Then
            P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Meter
        ElseIf RB_ms.Checked Then
            P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.ms
        ElseIf RB_feet.Checked Then
            P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Feet
        ElseIf RB_Sample.Checked Then
            P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Samples
        End If


    End Sub
    Private Sub Set_L_Delay_and_Unit_Text()
        Set_Text_zB__max_10_Meter()
    End Sub

    ''' <summary>
    ''' The reverse of Set_Unity_Value; an unmatched Unit_Value leaves all buttons unchanged.
    ''' </summary>
    Private Sub Set_RB_Unit_Checked()
        Select Case P_Class_Delay.Unit_Value
            Case Class_Delay.Unit_Index_e.Meter
                RB_meter.Checked = True
            Case Class_Delay.Unit_Index_e.Feet
                RB_feet.Checked = True
            Case Class_Delay.Unit_Index_e.ms
                RB_ms.Checked = True
            Case Class_Delay.Unit_Index_e.Samples
                RB_Sample.Checked = True
        End Select

    End Sub

    Private Sub Set_RB_Text()
        RB_ms.My_Text = P_Class_Delay.MS_Text
        RB_feet.My_Text = P_Class_Delay.Feet_Text
        RB_meter.My_Text = P_Class_Delay.Meter_Text
        RB_Sample.My_Text = P_Class_Delay.Sample_Text
    End Sub


    ''' <summary>
    ''' Builds the "max" label. Example: with MaxMeter under 10, Meter unit and MaxValue_All_Units
    ''' 2.5, it shows "max 250 cm". In other units it shows two decimals. With MaxMeter of 10 or
    ''' more, the value is rounded to whole units first, so 1234.6 shows as "max 1,235" plus the
    ''' unit string under en-US formatting.
    ''' </summary>
    Private Sub Set_Text_zB__max_10_Meter()
        Dim MaxValue_with_Unit As String
        If P_Class_Delay.MaxMeter < 10 Then
            If P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Meter Then
                MaxValue_with_Unit = (P_Class_Delay.MaxValue_All_Units * 100).ToString("0")
            Else
                MaxValue_with_Unit = P_Class_Delay.MaxValue_All_Units.ToString("0.00")
            End If

        Else
            MaxValue_with_Unit = Math.Round(P_Class_Delay.MaxValue_All_Units, 0).ToString("#,###.#")
        End If

        ' MaxMS_Zero overrides any computed maximum with "--".
        If P_Class_Delay.MaxMS_Zero Then
            MaxValue_with_Unit = "--"
        End If

        ' Repeats the first branch so the "cm" suffix matches the ×100 scaling chosen above.
        If P_Class_Delay.MaxMeter < 10 Then
            If P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Meter Then
                L_Delay_and_Unit.Text = "max " & MaxValue_with_Unit & " cm"
            Else
                L_Delay_and_Unit.Text = "max " & MaxValue_with_Unit & " " & P_Class_Delay.Unit_String(P_Class_Delay.Unit_Value)
            End If
        Else
            L_Delay_and_Unit.Text = "max " & MaxValue_with_Unit & " " & P_Class_Delay.Unit_String(P_Class_Delay.Unit_Value)
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Does nothing until Open has supplied a Class_Delay.
    ''' </summary>
    Public Sub Refresh_Elements()
        If Not IsNothing(P_Class_Delay) Then
            ' Runs before Set_RB_Text copies the four unit texts out of P_Class_Delay.
            P_Class_Delay.Handle_CB_Text(Class_Delay.eCB_Text_Style.elong)
            Set_RB_Text()


            Set_TB_Delay_Text(P_Class_Delay.NUD_Distance_Value, P_Class_Delay.NUD_Distance_DecimalPlaces)
            Set_Text_zB__max_10_Meter()
            ' Selecting the whole text lets the next typed digits replace the old value.
            TB_Delay.SelectAll()


            ' Checking buttons in code does not run the unit handler, which listens to Click only.
            Set_RB_Unit_Checked()

            CB_OnOff_In_Delay.Checked = P_Class_Delay.Delay_OnOff_with_sync
            CB_OnOff_In_Delay.My_Text = IIf(CB_OnOff_In_Delay.Checked, "On", "Off")

            Exit Sub

        End If
    End Sub

    Public Sub Open(_Class_Delay As Class_Delay)
        P_Class_Delay = _Class_Delay
        Refresh_Elements()
    End Sub

    ''' <summary>
    ''' Writes the value in the displayed unit. Example: 2 m with MaxMeter under 10 in Meter mode
    ''' becomes Round(200, 1) = "200.0", and the suffix strip below turns it into "200".
    ''' </summary>
    Private Sub Set_TB_Delay_Text(value As Decimal, DecimalPlaces As Integer)
        If P_Class_Delay.MaxMeter < 10 Then
            If P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Meter Then
                TB_Delay.Text = Math.Round(value * 100, 1)
            Else
                TB_Delay.Text = Math.Round(value, DecimalPlaces)
            End If
        Else
            TB_Delay.Text = Math.Round(value, DecimalPlaces)
        End If


        If Strings.Right(TB_Delay.Text, 2) = ".0" Then
            TB_Delay.Text = TB_Delay.Text.Replace(".0", "")
        End If

        Dim max_0 As Boolean = P_Class_Delay.MaxMS_Zero
        ' The text box turns the mute colour with a warning tooltip only when Delay_ms exceeds
        ' MaxMS and MaxMS_Zero is not set.
        Dim Delay_to_long As Boolean = (P_Class_Delay.Delay_ms > P_Class_Delay.MaxMS) And Not max_0

        TB_Delay.BackColor = IIf(Delay_to_long, A_Colors.Color_Mute, A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over)
        ToolTip1.SetToolTip(TB_Delay, IIf(Delay_to_long, "Delay Time too large!", ""))

    End Sub
    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so it fires only on user clicks. The unit is
    ''' stored first so that the label and text box redraw in the new unit.
    ''' </summary>
    Private Sub CB_CheckedChanged(sender As Object, e As EventArgs) Handles RB_meter.Click, RB_feet.Click, RB_ms.Click, RB_Sample.Click
        If sender.checked Then
            Set_Unity_Value()
            Set_L_Delay_and_Unit_Text()
            Set_TB_Delay_Text(P_Class_Delay.NUD_Distance_Value, P_Class_Delay.NUD_Distance_DecimalPlaces)
            If Not IsGroup Then
                RC1.UC_Overview1.SetDelayText_when_Unit_has_changed_from_PU_Delay_window(A_Communication.Global_2_InputOrChannel_Nr, IoC)
            End If

            TB_Delay.Focus()
            TB_Delay.SelectAll()
        End If
    End Sub

    Private Sub B_DelayOnOff_Ch_01_Click(sender As Object, e As EventArgs) Handles CB_OnOff_In_Delay.Click
        ' The toggle's state is flipped here and then written to Delay_OnOff_with_sync. This path
        ' does not go through Handle_Password.
        CB_OnOff_In_Delay.Checked = Not CB_OnOff_In_Delay.Checked
        _Sync1_once_ = True
        P_Class_Delay.Delay_OnOff_with_sync = CB_OnOff_In_Delay.Checked
        If Not IsGroup Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

        If Not IsNothing(Parent_Group_Setup_Delay) Then
            Parent_Group_Setup_Delay.Invalidate_CRCs()
        End If

        CB_OnOff_In_Delay.My_Text = IIf(CB_OnOff_In_Delay.Checked, "On", "Off")

    End Sub


#Region "Sub Inc_Dec_Value"
    ''' <summary>
    ''' Rounds to Decimals, steps by Increment, then truncates to Decimals. Example: 2.7 with sign
    ''' +1, increment 1 and 0 decimals rounds to 3, steps to 4 and stays 4.
    ''' </summary>
    Private Sub Do_Inc_Dec_Value(sign As Integer, ByRef Value As Decimal, Increment As Decimal, Decimals As Integer)

        Value = Math.Round(Value, Decimals)

        Value += sign * Increment

        Value = Math.Truncate(Value * (10 ^ Decimals)) / (10 ^ Decimals)

    End Sub


    ''' <summary>
    ''' With MaxMS above 10 or equal to 0, it steps NUD_Distance_Value by one whole unit. Otherwise
    ''' it steps one sample, clamps the count to 0..MaxSample and converts back with
    ''' ConvertSamples2. The display is then redrawn from P_Class_Delay, which is what every caller
    ''' here passes as LL_Delay.
    ''' </summary>
    Public Sub Inc_Dec_Value(sign As Integer, ByRef LL_Delay As Class_Delay, _InOrCh As A_Communication.Input_Or_Channel_e)

        Dim new_Value_NUD_Distance As Decimal
        new_Value_NUD_Distance = LL_Delay.NUD_Distance_Value

        If LL_Delay.MaxMS > 10 Then
            Do_Inc_Dec_Value(sign, new_Value_NUD_Distance, 1, 0)
        ElseIf LL_Delay.MaxMS = 0 Then
            Do_Inc_Dec_Value(sign, new_Value_NUD_Distance, 1, 0)
        Else

            Dim new_Distance_Samples As Integer
            new_Distance_Samples = LL_Delay.Distance_Samples + sign

            If new_Distance_Samples < 0 Then
                new_Distance_Samples = 0
            ElseIf new_Distance_Samples > LL_Delay.MaxSample And Not P_Class_Delay.MaxMS_Zero Then
                new_Distance_Samples = LL_Delay.MaxSample
            End If

            new_Value_NUD_Distance = LL_Delay.ConvertSamples2(new_Distance_Samples)

        End If

        ' Set before the new value is assigned, as the Enter and on/off paths also do.
        _Sync1_once_ = True

        LL_Delay.NUD_Distance_Value = new_Value_NUD_Distance
        Refresh_Elements()
        If Not IsGroup Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

        If Not IsNothing(Parent_Group_Setup_Delay) Then
            Parent_Group_Setup_Delay.Invalidate_CRCs()
        End If

    End Sub

#End Region
    Private Sub TB_Delay_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_Delay.KeyDown
        ' Arrow keys act only while the text parses as a number. Each press steps once, and
        ' Handled stops the text box from treating the key further.
        If IsNumeric(TB_Delay.Text) Then
            If e.KeyCode = Keys.Up Then
                If Not Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then Exit Sub
                Inc_Dec_Value(1, P_Class_Delay, IoC)
                e.Handled = True
            End If
            If e.KeyCode = Keys.Down Then
                If Not Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then Exit Sub
                Inc_Dec_Value(-1, P_Class_Delay, IoC)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter commits the typed value. If Handle_Password refuses, Refresh_Elements puts the stored
    ''' value back into the box.
    ''' </summary>
    Private Sub TB_Delay_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Delay.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            If Not Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
                Refresh_Elements()
                Exit Sub
            End If

            If IsNumeric(TB_Delay.Text) Then
                ' Non-numeric text is ignored and stays in the box unchanged.
                Dim x As Double = Convert.ToDouble(TB_Delay.Text)
                ' Shown in cm (Set_TB_Delay_Text), so typed in cm.
                If P_Class_Delay.MaxMeter < 10 And P_Class_Delay.Unit_Value = Class_Delay.Unit_Index_e.Meter Then x /= 100
                _Sync1_once_ = True
                P_Class_Delay.NUD_Distance_Value = x
                If Not IsGroup Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

                If Not IsNothing(Parent_Group_Setup_Delay) Then
                    Parent_Group_Setup_Delay.Invalidate_CRCs()
                End If

                Refresh_Elements()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Direction is used as the sign, so a caller passing ±1 steps one unit or one sample per
    ''' notch, and focus moves to the text box so that arrows and Enter work next.
    ''' </summary>
    Public Sub MyMouseWheel(Direction As Integer)
        If Not Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then Exit Sub
        Inc_Dec_Value(Direction, P_Class_Delay, IoC)
        If Not TB_Delay.Focused Then TB_Delay.Focus()
    End Sub

    ''' <summary>
    ''' View 1 cuts the height at the bottom of L_Delay_and_Unit, leaving GB_Units outside the
    ''' visible area; any other view includes GB_Units plus the margin.
    ''' </summary>
    Public Sub Set_Me_Size(view As Integer)
        Dim distance = G_Distance - 1
        If view = 1 Then
            Me.Size = New Size(Get_X(GB_Units) + distance, Get_Y(L_Delay_and_Unit))
        Else
            Me.Size = New Size(Get_X(GB_Units) + distance, Get_Y(GB_Units) + distance)
        End If
    End Sub

    ''' <summary>
    ''' Slots 1 to 4 hold the unit buttons so Init_Color can style them in one loop.
    ''' </summary>
    Dim RB(4) As MyRadioButton
    ''' <summary>
    ''' Styles the controls and stacks them top to bottom: the toggle, the text box, the label and
    ''' then the unit group, with margins from G_Distance and G_Distance_S.
    ''' </summary>
    Public Sub Init_Color()
        Dim Y_Offset = 0
        Dim Size_BTN As New Drawing.Size(100, 25)
        Dim distance = G_Distance - 1

        RB(1) = RB_meter
        RB(2) = RB_feet
        RB(3) = RB_ms
        RB(4) = RB_Sample

        TB_Delay.BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
        TB_Delay.ForeColor = A_Colors.Dark_220
        Dark_Label(L_Delay_and_Unit)


        For i = 1 To 4
            RB(i).BackColor = A_Colors.Dark_70
            RB(i).FlatAppearance.CheckedBackColor = A_Colors.Dark_150_Button_Fore_Disabled
            RB(i).FlatAppearance.BorderSize = 0
            RB(i).FlatAppearance.BorderColor = A_Colors.Dark_48_Button_Back_Enabled

            RB(i).Size = Size_BTN
            ' Buttons sit 27 pixels apart inside GB_Units, at y = 0, 27, 54 and 81.
            RB(i).Location = New Drawing.Point(0, (i - 1) * (Size_BTN.Height + 2))
            RB(i).Set_Color()

        Next

        ' Inputs get goldenrod and other IoC values get olive drab, so IoC must be set before this
        ' runs.
        CB_OnOff_In_Delay.My_Checked_BackColor = IIf(IoC = A_Communication.IoC_te.e_In, A_Colors.Color_Goldenrod, A_Colors.Color_OliveDrab)

        CB_OnOff_In_Delay.My_UnChecked_BackColor = A_Colors.Dark_70
        CB_OnOff_In_Delay.FlatAppearance.BorderSize = 0
        CB_OnOff_In_Delay.My_Checked_BorderColor = A_Colors.Dark_48_Button_Back_Enabled
        CB_OnOff_In_Delay.My_UnChecked_BorderColor = A_Colors.Dark_48_Button_Back_Enabled
        CB_OnOff_In_Delay.Use_Checked_for_Not_Cheched_BackColor = True
        CB_OnOff_In_Delay.Set_Color()

        GB_Units.My_Border_Color = Color.Transparent
        GB_Units.Size = New Drawing.Size(Get_X(RB_Sample), Get_Y(RB_Sample))


        Y_Offset += distance
        CB_OnOff_In_Delay.Size = Size_BTN
        CB_OnOff_In_Delay.Location = New Drawing.Point(distance, Y_Offset)

        Y_Offset += CB_OnOff_In_Delay.Height + G_Distance

        ' The box is sized to fit "888.0" in Font_20 and is centred horizontally under the toggle.
        TB_Delay.Size = TextRenderer.MeasureText("888.0", Font_20)
        TB_Delay.Location = New Drawing.Point(distance + Get_X_Center(TB_Delay, CB_OnOff_In_Delay), Y_Offset)
        TB_Delay.Font = Font_20
        TB_Delay.TextAlign = HorizontalAlignment.Center
        Y_Offset += TB_Delay.Height + G_Distance_S

        L_Delay_and_Unit.Size = New Drawing.Size(CB_OnOff_In_Delay.Width, 20)
        L_Delay_and_Unit.Location = New Drawing.Point(distance, Y_Offset)
        L_Delay_and_Unit.TextAlign = Drawing.ContentAlignment.MiddleCenter
        Y_Offset += L_Delay_and_Unit.Height + G_Distance_S

        GB_Units.Location = New Drawing.Point(distance, Y_Offset)
        GB_Units.Size = New Drawing.Size(Get_X(RB_Sample), Get_Y(RB_Sample))

        Y_Offset = Get_Y(GB_Units) + G_Distance

        Set_Me_Size(0)


        Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled

    End Sub


    Protected Overrides Sub SetVisibleCore(Value As Boolean)
        MyBase.SetVisibleCore(Value)
    End Sub

    ''' <summary>
    ''' IoC and IsGroup are assigned before Init_Color, which reads IoC to colour the toggle.
    ''' </summary>
    Public Sub New(_IoC As A_Communication.IoC_te, _IsGroup As Boolean)
        InitializeComponent()
        Try
            IoC = _IoC
            IsGroup = _IsGroup
            Init_Color()
        Catch ex As Exception

        End Try
    End Sub


End Class
