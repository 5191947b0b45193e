''' <summary>
''' Editor of one channel HPF (filter slot 7) or LPF (slot 6): Fc box, type (BW / BS / LW) and slope.
''' Values go through the setters of Class_Single_Filter, which store them, sync them (Sync1, or
''' Sync_Group and the group graph in a group) and so give the undo step.
''' </summary>
Public Class UserC_Filter : Inherits UserControl

    Public IoC As A_Communication.IoC_te
    Public IsGroup As Boolean
    Public P_Class_Single_Filter As Class_Single_Filter
    Public Parent_Group_Setup_Filter As Group_Setup_Filter

    Const Vorgabe = "0123456789"

    Friend WithEvents TB_Fc As New TextBox
    Friend GB_Type As New MyGroupBox
    Friend GB_Slope As New MyGroupBox
    ''' <summary>
    ''' Indexed like FilterType_Index_e (1 Butterworth, 2 Bessel, 3 Linkwitz) and Slope_Index_e (0 = 6
    ''' dB … 7 = 48 dB).
    ''' </summary>
    Private RB_Type(3) As MyRadioButton
    Private RB_Slope(7) As MyRadioButton

    Public Sub Refresh_Elements()
        If IsNothing(P_Class_Single_Filter) Then Exit Sub
        Set_TB_Fc_text(False)
        For i = 1 To 3
            RB_Type(i).Checked = (P_Class_Single_Filter.Type___Index = i)
        Next
        For i = 0 To 7
            ' A 24 dB device offers the slopes up to index 3 only, as the Slope setter caps them.
            RB_Slope(i).Enabled = i <= 3 Or A_HID.Settings_RENBELIX_Max_Slope <> 24
            RB_Slope(i).Checked = (P_Class_Single_Filter.Slope__Index = i)
        Next
    End Sub

    Public Sub Open(_Class_Single_Filter As Class_Single_Filter)
        P_Class_Single_Filter = _Class_Single_Filter
        Refresh_Elements()
    End Sub

    Public Sub Set_TB_Fc_text(with_focus As Boolean)
        TB_Fc.Text = Math.Round(P_Class_Single_Filter.Fc____Single, P_Class_Single_Filter.Fc_DecimalPlaces)
        If with_focus Then
            TB_Fc.SelectAll()
            TB_Fc.Focus()
        End If
    End Sub

    Public Sub MyMouseWheel(Direction As Integer)
        ' As for the EQ bands, the wheel moves Fc only while the filter is on.
        If P_Class_Single_Filter.Filter_OnOff Then
            If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then Exit Sub
            IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(Direction, P_Class_Single_Filter.Fc____Single, TB_Fc)
        End If
    End Sub

    ''' <summary>
    ''' Steps Fc with the EQ bands' table and keeps it within 20 Hz … 20 kHz; the filter's setter then
    ''' applies its own limits. No password check here (callers do it). TB may be Nothing, as from the
    ''' graph's wheel, which also passes filters this control was not opened on.
    ''' </summary>
    Public Sub IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(sign As Integer, ByRef TargetValue As Decimal, TB As TextBox)
        Dim NewTargetValue As Decimal = TargetValue
        UserC_Single_PEQ.Get_New_Inc_And_Dec(NewTargetValue, sign)
        NewTargetValue = Math.Min(Math.Max(NewTargetValue, 20D), 20000D)

        _Sync1_once_ = True
        TargetValue = NewTargetValue
        If Not IsNothing(TB) Then
            TB.Text = Math.Round(NewTargetValue, 0)
            TB.SelectAll()
            TB.Focus()
        End If
        If Not IsGroup Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
    End Sub

    Private Sub TB_Fc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Fc.KeyPress
        ' Enter commits the typed Fc; a refused password or bad text shows the stored value again.
        If e.KeyChar = Convert.ToChar(13) Then
            Dim RetVal As Decimal
            If Decimal.TryParse(TB_Fc.Text, RetVal) AndAlso Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
                _Sync1_once_ = True
                P_Class_Single_Filter.Fc____Single = RetVal
                If Not IsGroup Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
            End If
            Set_TB_Fc_text(True)
            e.Handled = True
        ElseIf Not (Vorgabe.Contains(e.KeyChar) Or e.KeyChar = Convert.ToChar(8)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub RB_Click(sender As Object, e As EventArgs)
        If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
            Refresh_Elements()
            Exit Sub
        End If
        _Sync1_once_ = True
        If sender.Parent Is GB_Type Then
            P_Class_Single_Filter.Type___Index = Array.IndexOf(RB_Type, sender)
        Else
            P_Class_Single_Filter.Slope__Index = Array.IndexOf(RB_Slope, sender)
        End If
        ' Shows what the setters kept (the slope may be capped).
        Refresh_Elements()
        If Not IsGroup Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
    End Sub

    Private Function New_RB(GB As MyGroupBox, Text As String, X As Integer, Y As Integer, W As Integer) As MyRadioButton
        Dim RB As New MyRadioButton With {.My_Text = Text, .Appearance = Appearance.Button, .FlatStyle = FlatStyle.Flat,
            .Location = New Point(X, Y), .Size = New Size(W - 2, 25), .BackColor = Dark_70,
            .My_Checked_BackColor = IIf(IoC = A_Communication.IoC_te.e_In, Color_Goldenrod, Color_OliveDrab)}
        RB.FlatAppearance.BorderSize = 0
        RB.Set_Color()
        GB.Controls.Add(RB)
        AddHandler RB.Click, AddressOf RB_Click
        Return RB
    End Function

    Public Sub New(_IoC As A_Communication.IoC_te, _IsGroup As Boolean)
        IoC = _IoC
        IsGroup = _IsGroup
        Dim m As Integer = G_Distance - 1
        ' Three type buttons of 40 px or two slope columns of 60 px.
        Dim w As Integer = 120
        BackColor = Dark_48_Button_Back_Enabled

        TB_Fc.BorderStyle = BorderStyle.None
        TB_Fc.Font = Font_20
        TB_Fc.TextAlign = HorizontalAlignment.Center
        TB_Fc.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
        TB_Fc.ForeColor = Dark_220
        TB_Fc.Location = New Point(m, m)
        TB_Fc.Width = w - 25
        Dim L_Hz As New Label With {.Text = "Hz", .ForeColor = Dark_220, .AutoSize = True, .Location = New Point(Get_X(TB_Fc) + 2, Get_Y(TB_Fc) - 16)}
        Controls.AddRange({TB_Fc, L_Hz, GB_Type, GB_Slope})

        For Each GB As MyGroupBox In {GB_Type, GB_Slope}
            GB.ForeColor = Dark_220
            GB.My_Border_Color = Color.Transparent
        Next
        GB_Type.Text = "Type"
        GB_Type.Bounds = New Rectangle(m, Get_Y(TB_Fc) + G_Distance, w, 25 + 27)
        GB_Slope.Text = "Slope"
        GB_Slope.Bounds = New Rectangle(m, Get_Y(GB_Type) + G_Distance, w, 25 + 4 * 27)
        For i = 1 To 3
            RB_Type(i) = New_RB(GB_Type, FilterEQ_Names_2(i), (i - 1) * 40, 25, 40)
        Next
        ' Two slopes per row: 6 | 12, 18 | 24 …
        For i = 0 To 7
            RB_Slope(i) = New_RB(GB_Slope, Slope_Names(i), (i Mod 2) * 60, 25 + (i \ 2) * 27, 60)
        Next

        Size = New Size(Get_X(GB_Slope) + m, Get_Y(GB_Slope) + m)
    End Sub

End Class
