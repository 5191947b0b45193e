''' <summary>
''' A user control that shows and edits one channel's gain, phase and on/off state, which are held
''' in a Class_Gain_Mute_Phase object. Open stores that object, and Refresh_Elements copies its
''' values into the track bar and the two check buttons. Each user action writes the changed value
''' back to the same object and sets _Sync1_once_. Outside group mode it then refreshes the
''' overview, and it invalidates the parent group's CRCs when a parent is set. The handlers read
''' P_Class_Gain_Mute_Phase without checking it, so Open must run before user input arrives.
''' </summary>
Public Class UserC_Gain_Mute_Phase

    Public IoC As A_Communication.IoC_te
    Public IsGroup As Boolean
    Public P_Class_Gain_Mute_Phase As Class_Gain_Mute_Phase
    Public Parent_Group_Setup_Gain_Mute_Phase As Group_Setup_Gain_Mute_Phase

    Private Sub Set_L_Gain__Text()
        ' Gain is stored in tenths of a dB: 35 shows as "+3.5" and -120 as "-12.0". Zero uses the
        ' third format section and shows "0.0" with no sign.
        L_Gain.Text = ((TB_Gain.Value / 10.0).ToString("+0.0;-0.0;0.0"))
    End Sub
    Private Sub Set_CB_Text()
        CB_Phase___OnOff.My_Text = IIf(CB_Phase___OnOff.Checked, "On", "Off")
        CB_Channel_OnOff.My_Text = IIf(CB_Channel_OnOff.Checked, "On", "Off")
    End Sub
    Public Sub Refresh_Elements()
        ' Before Open has supplied an object, nothing is refreshed.
        If Not IsNothing(P_Class_Gain_Mute_Phase) Then
            TB_Gain.Value = P_Class_Gain_Mute_Phase.Gain_10____dB
            CB_Phase___OnOff.Checked = P_Class_Gain_Mute_Phase.Phase___OnOff
            ' The channel button shows the inverse of Channel_OnOff, so it is checked while the
            ' channel is off. CB_Click inverts the value again when writing it back, which keeps
            ' the two consistent.
            CB_Channel_OnOff.Checked = Not P_Class_Gain_Mute_Phase.Channel_OnOff
            Set_L_Gain__Text()
            Set_CB_Text()
        End If
    End Sub

    Public Sub Open(P_Channel As Class_Gain_Mute_Phase)
        P_Class_Gain_Mute_Phase = P_Channel
        Refresh_Elements()
    End Sub

    Private Sub TB_Gain_MeValueChanged_new(sender As Object) Handles TB_Gain.MeValueChanged_new
        ' Every writer in this control sets _Sync1_once_ immediately before changing the stored
        ' values.
        _Sync1_once_ = True
        P_Class_Gain_Mute_Phase.Gain_10____dB = TB_Gain.Value
        Set_L_Gain__Text()
        If IsGroup = False Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
        If Not IsNothing(Parent_Group_Setup_Gain_Mute_Phase) Then Parent_Group_Setup_Gain_Mute_Phase.Invalidate_CRCs()
    End Sub

    Public Sub MyMouseWheel(Direction As Integer)
        ' The track bar is stepped first. Its resulting value is then pushed to the model exactly
        ' as the value-changed handler does.
        TB_Gain.Change_Value(Direction, False)
        _Sync1_once_ = True
        P_Class_Gain_Mute_Phase.Gain_10____dB = TB_Gain.Value
        Set_L_Gain__Text()
        If IsGroup = False Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
        If Not IsNothing(Parent_Group_Setup_Gain_Mute_Phase) Then Parent_Group_Setup_Gain_Mute_Phase.Invalidate_CRCs()
    End Sub

    Private Sub CB_Click(sender As Object, e As EventArgs) Handles CB_Phase___OnOff.Click, CB_Channel_OnOff.Click

        ' For buttons flagged My_Check_PW, a failed password check leaves the handler before
        ' anything is written. On success, the Checked state is toggled here. Sender is an Object,
        ' so these members are resolved late-bound.
        If sender.My_Check_PW Then
            If A_Password.Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then Exit Sub
            sender.Checked = Not sender.Checked
        End If

        If sender Is CB_Phase___OnOff Then
            _Sync1_once_ = True
            P_Class_Gain_Mute_Phase.Phase___OnOff = CB_Phase___OnOff.Checked
        ElseIf sender Is CB_Channel_OnOff Then
            _Sync1_once_ = True
            P_Class_Gain_Mute_Phase.Channel_OnOff = Not CB_Channel_OnOff.Checked
        End If

        Set_CB_Text()
        If IsGroup = False Then
            ' Only the overview gain element at this channel's IoCNr is repainted, rather than the
            ' whole overview.
            RC1.UC_Overview1.Ch_Gain(P_Class_Gain_Mute_Phase.IoCNr).Invalidate()
        End If
        If Not IsNothing(Parent_Group_Setup_Gain_Mute_Phase) Then Parent_Group_Setup_Gain_Mute_Phase.Invalidate_CRCs()
    End Sub

    Private Sub L_Gain_Click(sender As Object, e As EventArgs) Handles L_Gain.Click, L_dB.Click, L_Gain2.Click

        ' Clicking any of the three gain labels resets the gain to 0.
        TB_Gain.Value = 0

        _Sync1_once_ = True
        P_Class_Gain_Mute_Phase.Gain_10____dB = 0
        Set_L_Gain__Text()
        If IsGroup = False Then
            RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
        End If
        If Not IsNothing(Parent_Group_Setup_Gain_Mute_Phase) Then Parent_Group_Setup_Gain_Mute_Phase.Invalidate_CRCs()
    End Sub

    ''' <summary>
    ''' Steps the gain of the given channel, not necessarily the one opened here. It neither touches
    ''' TB_Gain nor updates the label.
    ''' </summary>
    Public Sub Inc_Dec_Value(sign As Integer, LL_Channel As Class_Gain_Mute_Phase)
        Dim X As Decimal
        Dim Dd_Value As Decimal = LL_Channel.Gain_10____dB
        ' A value with a fractional part first snaps to a whole number: 12.5 becomes 13 with a
        ' positive sign and 12 otherwise. A whole value moves by sign, so 12 with sign -1 gives
        ' 11.
        If Math.Abs(LL_Channel.Gain_10____dB - Math.Round(LL_Channel.Gain_10____dB, 0)) > 0.001 Then
            If sign > 0 Then
                X = Math.Truncate(LL_Channel.Gain_10____dB) + 1
            Else
                X = Math.Truncate(LL_Channel.Gain_10____dB)
            End If
        Else
            X = Dd_Value + sign * 1
            X = Math.Truncate(X / 1) * 1
        End If

        ' Going up past TrackBar_Gain_Maximum leaves the gain unchanged by rewriting its own
        ' value. Going down past TrackBar_Gain_Minimum sets the gain to the minimum.
        If sign > 0 Then
            If X <= LL_Channel.TrackBar_Gain_Maximum Then
                _Sync1_once_ = True
                LL_Channel.Gain_10____dB = X
            Else
                _Sync1_once_ = True
                LL_Channel.Gain_10____dB = LL_Channel.Gain_10____dB
            End If
        Else
            If X >= LL_Channel.TrackBar_Gain_Minimum Then
                _Sync1_once_ = True
                LL_Channel.Gain_10____dB = X
            Else
                _Sync1_once_ = True
                LL_Channel.Gain_10____dB = LL_Channel.TrackBar_Gain_Minimum
            End If
        End If

        If IsGroup = False Then
            RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
        End If
    End Sub

    Public Sub Set_Me_Size(view As Integer)
        Dim m As Integer = G_Distance - 1
        ' View 1 ends the height at Get_Y of L_Gain, while other views extend to the phase button
        ' plus the margin. Both views use the same width.
        If view = 1 Then
            Me.Size = New Size(Get_X(CB_Phase___OnOff) + m, Get_Y(L_Gain))
        Else
            Me.Size = New Size(Get_X(CB_Phase___OnOff) + m, Get_Y(CB_Phase___OnOff) + m)
        End If
    End Sub
    ''' <summary>
    ''' Lays out the child controls top to bottom, with yp tracking the next free vertical position.
    ''' </summary>
    Private Sub Init_Color()
        Dim margin As Integer = 5
        Dim Width As Integer = 60
        Dim Height As Integer = 40
        Dim H_Gain As Integer = 150

        Dim m As Integer = G_Distance - 1
        Dim yp As Integer = m
        CB_Channel_OnOff.Top = yp      ''OK
        CB_Channel_OnOff.Height = 27
        yp = yp + CB_Channel_OnOff.Height + G_Distance_S

        L_Gain2.Height = 16
        L_Gain2.Location = New Point(1, yp)      'OK
        L_Gain2.TextAlign = ContentAlignment.MiddleCenter
        yp = yp + L_Gain2.Height

        L_Gain.BackColor = Color.Transparent
        L_Gain.Font = Font_20    'OK
        ' L_Gain is sized to fit "+15.0" in Font_20 and then widened by Get_Width_Uprounded.
        ' L_Phase and both check buttons copy this width.
        L_Gain.Size = TextRenderer.MeasureText("+15.0", L_Gain.Font)
        L_Gain.Width = Get_Width_Uprounded(L_Gain.Width, 10)
        L_Gain.Location = New Point(m - 14, yp)       'OK
        L_Gain.TextAlign = ContentAlignment.MiddleRight

        L_dB.BackColor = Color.Transparent
        L_dB.Location = New Point(Get_X(L_Gain) - 10, Get_Y(L_Gain) - L_dB.Height - 4)      'OK
        yp = yp + L_Gain.Height

        TB_Gain.Size = New Size(40, H_Gain)
        TB_Gain.Location = New Point(Get_X_Center(TB_Gain, L_Gain) + 10, yp)      'OK
        yp = yp + TB_Gain.Height + G_Distance_S

        L_Phase.Width = L_Gain.Width
        L_Phase.Height = 16
        L_Phase.Location = New Point(m, yp)      'OK
        L_Phase.TextAlign = ContentAlignment.MiddleCenter
        yp = yp + L_Phase.Height + margin

        CB_Phase___OnOff.Location = New Point(margin, yp)
        CB_Phase___OnOff.Width = L_Gain.Width
        CB_Phase___OnOff.Height = 25
        ' Setting Left replaces the X from the Location just above, so only the Y there is used.
        CB_Phase___OnOff.Left = m

        CB_Channel_OnOff.Width = L_Gain.Width
        CB_Channel_OnOff.Height = 25
        ' CB_Channel_OnOff keeps the Top it was given at the start of the layout.
        CB_Channel_OnOff.Left = m

        CB_Channel_OnOff.My_Checked_BackColor = Color_OliveDrab
        CB_Channel_OnOff.My_UnChecked_BackColor = Dark_70
        CB_Channel_OnOff.FlatAppearance.BorderSize = 0
        CB_Channel_OnOff.My_Checked_BorderColor = Dark_48_Button_Back_Enabled
        CB_Channel_OnOff.My_UnChecked_BorderColor = Dark_48_Button_Back_Enabled
        CB_Channel_OnOff.Use_Checked_for_Not_Cheched_BackColor = True
        CB_Channel_OnOff.Set_Color()

        CB_Phase___OnOff.My_Checked_BackColor = Dark_Header_Color_DarkBlue
        CB_Phase___OnOff.My_UnChecked_BackColor = Dark_70
        CB_Phase___OnOff.FlatAppearance.BorderSize = 1
        CB_Phase___OnOff.My_Checked_BorderColor = Dark_48_Button_Back_Enabled
        CB_Phase___OnOff.My_UnChecked_BorderColor = Dark_48_Button_Back_Enabled
        CB_Phase___OnOff.Use_Checked_for_Not_Cheched_BackColor = True
        CB_Phase___OnOff.Set_Color()

        Dark_Label(L_Phase)
        Dark_Label(L_Gain)
        Dark_Label(L_dB)
        Dark_Label(L_Gain2)

        Me.BackColor = Dark_48_Button_Back_Enabled
        ' The control's width is L_Gain's width plus the margin on each side. L_Gain2 is then
        ' stretched to nearly the full width.
        Me.Width = L_Gain.Width + 2 * m
        Me.Height = Get_Y(CB_Phase___OnOff) + m
        L_Gain2.Width = Me.Width - 2
    End Sub

    Public Sub New(_IoC As A_Communication.IoC_te, _IsGroup As Boolean)
        InitializeComponent()
        ' Any exception from storing the arguments or from Init_Color is caught and ignored, so
        ' construction always finishes.
        Try
            IoC = _IoC
            IsGroup = _IsGroup
            Init_Color()
        Catch ex As Exception

        End Try
    End Sub
End Class
