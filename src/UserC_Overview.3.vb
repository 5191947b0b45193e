' Lays out and refreshes an overview panel of input and channel controls from the preset data in
' Main_Graph_AoA and the status of the master device, and routes clicks on its buttons to the
' matching editor windows. Overview_ChangeModel sets model- and size-dependent labels, link
' captions and visibility, and My_Refresh_Overview rewrites every button's text, colour and
' enabled state from the parameter objects. Enabled states are read back from the "On" text of the
' on/off buttons, so texts must be written before enabling. The OnDrawRouting and
' Refresh_Overview_with_Refresh_F flags are one-shot requests that the next refresh consumes and
' clears.
#Disable Warning IDE1006 ' Naming Styles
Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' One-shot request, set by the source click below, that makes the next My_Refresh_Overview
    ''' invalidate the routing drawing and then clear it.
    ''' </summary>
    Public OnDrawRouting As Boolean
    ''' <summary>
    ''' Held True for the span of My_Refresh_Overview in which button texts and states are
    ''' rewritten, and set back to False before the name labels are filled in.
    ''' </summary>
    Private DoNotHandle_Steuerelemente As Boolean

    ''' <summary>
    ''' When True, the next My_Refresh_Overview forces a full Me.Refresh even if its argument is
    ''' False, then clears this flag.
    ''' </summary>
    Public Refresh_Overview_with_Refresh_F As Boolean

    Private IoCNr As Byte

    ''' <summary>
    ''' Formats a limiter threshold in dB, with one decimal below 10 and none from 10 upward, so -6
    ''' gives "-6.0 dB", 0 gives "0.0 dB" and 12.4 gives "+12 dB". Every negative value, however
    ''' large, takes the one-decimal branch.
    ''' </summary>
    Public Function Get_LimiterThresh_Text(MyButton As MyButton, Limiter As Class_Limiter) As String
        Dim Zahl As Double = Limiter.Threshold__dB

        Select Case Zahl
            Case Is < 10
                Return Zahl.ToString("+0.0;-0.0;0.0") & " dB"
            Case Else
                Return Zahl.ToString("+0;-0;0") & " dB"
        End Select
    End Function

    ''' <summary>
    ''' Zone-mixer mode is read from the master device's status bit. With no master device (index
    ''' -1) it is forced off, which hides the mixer and its fader label and titles the column
    ''' "Routing".
    ''' </summary>
    Private Sub Handle_Zone_Mixer()
        If A_HID.G_MasterRENBELIX > -1 Then
            A_Filterkurven.G_Zone_Mixer = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).d_Bit_Zone_Mixer
        Else
            A_Filterkurven.G_Zone_Mixer = False
        End If
        UC_Mixer1.Visible = A_Filterkurven.G_Zone_Mixer
        L_XX_Fader.Visible = A_Filterkurven.G_Zone_Mixer

        If A_Filterkurven.G_Zone_Mixer Then
            L_Ch_Routing.Text = "Zone"
        Else
            L_Ch_Routing.Text = "Routing"
        End If
    End Sub

    ''' <summary>
    ''' Applies the layout for the current model and input/channel counts. It falls back to the
    ''' model from the settings and an LCD display type when no master device is present, and ends
    ''' by resetting links and closing the link window.
    ''' </summary>
    Public Sub Overview_ChangeModel()

        Dim l_RENBELIX_Model_Nr As A_Communication.RENBELIX_Model_Nr_e = A_HID.Settings_RENBELIX_Model
        Dim l_Display_Type As A_HID.LED_Display_types_e = A_HID.LED_Display_types_e.e_LCD_Display
        Dim Delay_X_Text As Integer

        If RC1.Debug_Write_FunctionNames Then Debug.WriteLine("FUNCTION: Overview_ChangeModel")

        If A_HID.G_MasterRENBELIX > -1 Then
            l_RENBELIX_Model_Nr = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).RENBELIX_Model_Nr
            l_Display_Type = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Display_Type
        End If

        ' Zone mode must be known before the layout call and before the routing label is rewritten
        ' further down.
        Handle_Zone_Mixer()
        Overview_Set_Object_Locations(True)


        ' Centres the delay column label over its buttons. Example: button X 100, step 40, label
        ' width 80 gives 100 - (80 - 40) / 2 = 80. The "/" yields a Double that is rounded to even
        ' when stored in the Integer.
        If W_RC1_Funktionen.G_7_Seg_Version_with_Delay Then
            Dim Step_Size As Integer = Me.In_Delay(1).Width
            Dim Gap As Integer = L_In_Delay.Width
            Delay_X_Text = Me.In_Delay(1).Location.X - (Gap - Step_Size) / 2
        Else
            ' Without the 7-segment delay variant the step spans both the delay button and its
            ' on/off button, and the label is centred from the on/off button's X.
            Dim Step_Size As Integer = Me.In_Delay(1).Width + Me.In_DelayOnOff(1).Width
            Dim Gap As Integer = L_In_Delay.Width
            Delay_X_Text = Me.In_DelayOnOff(1).Location.X - (Gap - Step_Size) / 2
        End If


        L_In_Delay.Location = New Point(Delay_X_Text, L_In_Delay.Location.Y)

        ' IIf evaluates both branches before choosing, so every expression passed to it here must
        ' be valid in all cases.
        Dim Only_One_Channel As Boolean = IIf(G_NrOfAvailableInputs = 1 And G_NrOfAvailableChannels = 1, True, False)

        L_In_Mono.Text = IIf(G_Input_Source, "Source", IIf(G_NrOfAvailableInputs = 1, "", "Mono"))

        ' This overwrites the caption set in Handle_Zone_Mixer, keeping the same zone/routing
        ' choice but blanking it when there is only one input.
        L_Ch_Routing.Text = IIf(G_NrOfAvailableInputs = 1, "", IIf(A_Filterkurven.G_Zone_Mixer, "Zone", "Routing"))
        L_In_Link.Text = IIf(G_NrOfAvailableInputs = 1, "", "Link")
        L_Ch_Link.Text = IIf(G_NrOfAvailableChannels = 1, "", "Link")
        B_FxLink_Ch_08.Visible = IIf(G_NrOfAvailableChannels = 1, False, True)


        L_Ch_Delay.Text = IIf(Only_One_Channel, "", "Driver Delay")

        ' Link buttons are captioned by input count. With 3 inputs, button 3 becomes "1-3", is
        ' shown and is moved to the X of the first link button. With 6, button 6 is "1-6". Any
        ' other count gets the eight-input captions.
        If G_NrOfAvailableInputs = 3 Then
            In_Link(2).My_Text = "2+3"
            In_Link(3).My_Text = "1-3"
            In_Link(3).Visible = True
            In_Link(3).Location = New Point(Me.B_Link12_In_01.Location.X, 63 + 2 * DY_Path + In_Y_Offset)
        ElseIf G_NrOfAvailableInputs = 6 Then
            In_Link(2).My_Text = "1-3"
            In_Link(3).My_Text = "3+4"
            In_Link(4).My_Text = "4-6"
            In_Link(5).My_Text = "5+6"
            In_Link(6).My_Text = "1-6"
            In_Link(6).Visible = True
        Else
            In_Link(2).My_Text = "1-4"
            In_Link(3).My_Text = "3+4"
            In_Link(4).My_Text = "1-8"
            In_Link(5).My_Text = "5+6"
            In_Link(6).My_Text = "5-8"
        End If

        ' Channel link captions follow the same scheme as the inputs, using letters A to H instead
        ' of numbers.
        If G_NrOfAvailableChannels = 3 Then

            Ch_Link(2).My_Text = "B+C"
            Ch_Link(3).My_Text = "A-C"
            Ch_Link(3).Visible = True
        ElseIf G_NrOfAvailableChannels = 6 Then
            Ch_Link(2).My_Text = "A-C"
            Ch_Link(3).My_Text = "C+D"
            Ch_Link(4).My_Text = "D-F"
            Ch_Link(5).My_Text = "E+F"
            Ch_Link(6).My_Text = "A-F"
            Ch_Link(6).Visible = True
        Else
            Ch_Link(2).My_Text = "A-D"
            Ch_Link(3).My_Text = "C+D"
            Ch_Link(4).My_Text = "A-H"
            Ch_Link(5).My_Text = "E+F"
            Ch_Link(6).My_Text = "E-H"

        End If

        ' This model family overrides the generic settings above, so the block must stay after
        ' them. The low-pass controls for channels 1 and 2 appear only on the PRO model, and
        ' routing, input link and channel 3 delay are hidden.
        If G_RENBELIX23 Then
            Dim LowPassVisible As Boolean = IIf(l_RENBELIX_Model_Nr = A_Communication.RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO, True, False)

            Ch_LPFOnOff(1).Visible = LowPassVisible
            Ch_LPFOnOff(2).Visible = LowPassVisible

            Ch_LPF(1).Visible = LowPassVisible
            Ch_LPF(2).Visible = LowPassVisible

            Ch_Delay(3).Visible = False
            Ch_DelayOnOff(3).Visible = False


            Ch_Routing(1).Visible = False
            Ch_Routing(2).Visible = False
            Ch_Routing(3).Visible = False
            L_Ch_Routing.Text = ""

            L_In_Link.Text = ""
            In_Link(1).Visible = False
            Ch_Link(1).Visible = True
            Ch_Link(2).Visible = False
            Ch_Link(3).Visible = False

        End If

        ' Runs after the link captions and visibility have changed, so that no link state from the
        ' previous layout remains and the link window starts closed.
        Link_Reset_All()
        ChangeLinkWindowState(False)


    End Sub

    ''' <summary>
    ''' The gain is stored in tenths of a dB, so -35 shows "-3.5" without a unit and only exactly 0
    ''' shows "0 dB". The button is enabled only while Channel_OnOff is False, the same inversion
    ''' EnableChannel receives.
    ''' </summary>
    Public Sub Set_Gain(MyButton As MyButton, Channel As Class_Gain_Mute_Phase, IoCNr As IoC_Nr_te, DP As A_Communication.Detailed_Parameter_te)
        If Channel.Gain_10____dB <> 0 Then
            MyButton.My_Text = (Channel.Gain_10____dB / 10).ToString("+0.0;-0.0;0.0")
        Else
            MyButton.My_Text = "0 dB"
        End If
        MyButton.My_Enabled = Not Channel.Channel_OnOff
        MyButton.Invalidate()

    End Sub


    ''' <summary>
    ''' Under RC1's alternate input-routing flag the button shows only "MR" or "R", depending on the
    ''' multiple-routing menu item. Otherwise it shows the text derived from the channel's routing
    ''' value.
    ''' </summary>
    Private Sub Set_Routing(MyButton As MyButton, Channel As Class_Routing, IoCNr As IoC_Nr_te, DP As A_Communication.Detailed_Parameter_te)

        If RC1.NewFunctionForTeldaRio_InputRouting Then
            If RC1.Menu_Utilities_MultipleInputRouting.Checked Then
                MyButton.My_Text = "MR"
            Else
                MyButton.My_Text = "R"
            End If
        Else
            MyButton.My_Text = RoutingText_MonoInput(Channel.Routing)
        End If

    End Sub


    ''' <summary>
    ''' Rewrites every overview control from the current parameter objects. with_refresh, or a
    ''' pending Refresh_Overview_with_Refresh_F, adds a synchronous repaint at the end.
    ''' </summary>
    Public Sub My_Refresh_Overview(with_refresh As Boolean)
        ' Cleared at entry, so a new refresh request raised while this runs stays set for a later
        ' pass.
        G_Refresh_Overview_F = False

        If RC1.Debug_Write_FunctionNames Then Debug.WriteLine("FUNCTION: My_Refresh_Overview")

        ' Paired with Delta_Time_Take(5, 1) at the end, which brackets the whole refresh.
        Delta_Time_Take(5, 0)
        DoNotHandle_Steuerelemente = True

        Get_Same_Routing_as_Master_Channel()

        Set_OnOff_Text_And_Check_Mono(RC1.UC_Overview1.CB_Mono12, Preset(0).Mono12, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.Detailed_Parameter_te.e_Detailed_Param_Nothing)
        Set_OnOff_Text_And_Check_Mono(RC1.UC_Overview1.CB_Mono34, Preset(0).Mono34, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.Detailed_Parameter_te.e_Detailed_Param_Nothing)
        Set_OnOff_Text_And_Check_Mono(RC1.UC_Overview1.CB_Mono56, Preset(0).Mono56, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.Detailed_Parameter_te.e_Detailed_Param_Nothing)
        Set_OnOff_Text_And_Check_Mono(RC1.UC_Overview1.CB_Mono78, Preset(0).Mono78, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.Detailed_Parameter_te.e_Detailed_Param_Nothing)

        L_In_Mute.Visible = W_RC1_Funktionen.G_Encoder_Volume

        If W_RC1_Funktionen.G_Input_Source Then

        Else

        End If


        ' Inputs are 1-based and only the first G_NrOfAvailableInputs are touched. Controls above
        ' that count keep their previous state.
        For i As Integer = 1 To G_NrOfAvailableInputs


            If W_RC1_Funktionen.G_Input_Source Then
                In_Source(i).Text = W_RC1_Funktionen.Main_Graph_AoA.Array_In_Source(i).Source_String(Preset(0).In(i).Input_Source)
            End If


            ' Mute buttons need both remote control and encoder volume. A mute is disabled for
            ' input i when its combine mode is e_EncVol_locked.
            If G_RemoteControlOn_F And W_RC1_Funktionen.G_Encoder_Volume Then
                Set_OnOff_Text_And_Check(In_MuteOnOff(i), RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(i), A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.Detailed_Parameter_te.e_Detailed_Param_Nothing)

                In_MuteOnOff(i).My_Enabled = Not Convert.ToBoolean(RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(i) = Combine_e.e_EncVol_locked)
            Else
                In_MuteOnOff(i).Visible = False
            End If

            In_MuteOnOff(i).Visible = (W_RC1_Funktionen.G_Encoder_Volume And G_RemoteControlOn_F)


            Set_OnOff_Text_And_Check(In_DelayOnOff(i), Main_Graph_AoA.Array_In_Delay_(i).Delay_OnOff_with_sync, CType(i, IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_In_Delay_ms)

            Set_OnOff_Text_And_Check(In_EQOnOff(i), Main_Graph_AoA.Array_In_EQ____(i).EQ_Bank_OnOff, CType(i, IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_In_EQ_OnOff)

            SetDelayText(In_Delay(i), Main_Graph_AoA.Array_In_Delay_(i), CType(i, IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_In_Delay_ms)

            SetMyButtonColors(In_EQ(i), Main_Graph_AoA.Array_In_EQ____(i).EQ_Bank_OnOff, CType(i, IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_In_EQ_OnOff)
        Next


        ' This has to run after the loop above, because the enable state is read from the "On"
        ' text that loop wrote. In the 7-segment variant the delay is always enabled.
        For i As Integer = 1 To G_NrOfAvailableInputs

            In_Delay(i).My_Enabled = In_DelayOnOff(i).My_Text.Contains("On")
            If W_RC1_Funktionen.G_7_Seg_Version_with_Delay Then In_Delay(i).My_Enabled = True

            In_EQ(i).My_Enabled = In_EQOnOff(i).My_Text.Contains("On")

        Next


        ' Filter slot 7 is used as the high-pass filter and slot 6 as the low-pass filter here, as
        ' in the click handler. Changing one requires changing both.
        For z As Integer = 1 To G_NrOfAvailableChannels

            Set_OffOn_Text_And_Check(Ch_ChannelOnOff(z), Main_Graph_AoA.Array_Ch_GainPhase(z).Channel_OnOff, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Gain)

            Set_OnOff_Text_And_Check(Ch_EQOnOff(z), Main_Graph_AoA.Array_Ch_EQ_Filter(z).EQ_Bank_OnOff, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_EQ_OnOff)

            Set_OnOff_Text_And_Check(Ch_HPFOnOff(z), Main_Graph_AoA.Array_Ch_EQ_Filter(z).P_Class_Single_Filter(7).Filter_OnOff, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_HPF_Type)
            Set_OnOff_Text_And_Check(Ch_LPFOnOff(z), Main_Graph_AoA.Array_Ch_EQ_Filter(z).P_Class_Single_Filter(6).Filter_OnOff, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_LPF_Type)

            Set_OnOff_Text_And_Check(Ch_LimitOnOff(z), Main_Graph_AoA.Array_Ch_Limiter__(z).Limiter_OnOff, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Limiter_OnOff)

            Set_OnOff_Text_And_Check(Ch_DelayOnOff(z), Main_Graph_AoA.Array_Ch_Delay____(z).Delay_OnOff_with_sync, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Delay_OnOff)

            Set_Gain(Ch_Gain(z), Main_Graph_AoA.Array_Ch_GainPhase(z), CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Gain)

            Set_Routing(Ch_Routing(z), Main_Graph_AoA.Array_Ch_Routing__(z), CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Routing)

            Set_FilterNameAndFc_Text(Ch_LPF(z), Main_Graph_AoA.Array_Ch_EQ_Filter(z).P_Class_Single_Filter(6), CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_LPF_Type)
            Set_FilterNameAndFc_Text(Ch_HPF(z), Main_Graph_AoA.Array_Ch_EQ_Filter(z).P_Class_Single_Filter(7), CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_HPF_Type)

            Set_LimiterThresh_Text(Ch_Limiter(z), Main_Graph_AoA.Array_Ch_Limiter__(z), CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Limiter_OnOff)

            SetDelayText(Ch_Delay(z), Main_Graph_AoA.Array_Ch_Delay____(z), CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_Delay_OnOff)
            SetMyButtonColors(Ch_EQ(z), Main_Graph_AoA.Array_Ch_EQ_Filter(z).EQ_Bank_OnOff, CType(z, A_Communication.IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_EQ_OnOff)


            ' Kept last in the loop, because EnableChannel reads the on/off texts written above.
            ' The channel's controls are enabled when Channel_OnOff is False.
            EnableChannel(CByte(z), Not Main_Graph_AoA.Array_Ch_GainPhase(z).Channel_OnOff)

        Next

        Refresh_Elements()
        DoNotHandle_Steuerelemente = False

        ' The device name arrays are 0-based while the controls are 1-based, hence i + 1.
        For i As Integer = 0 To G_NrOfAvailableInputs - 1

            If G_MasterRENBELIX > -1 Then
                Set_InputOrChannel_Text(In_Input(i + 1), RENBELIX_Status(G_MasterRENBELIX).Names_Input(i))
            Else
                Set_InputOrChannel_Text(In_Input(i + 1), "Input " & i + 1)
            End If

        Next

        For i As Integer = 0 To G_NrOfAvailableChannels - 1

            If G_MasterRENBELIX > -1 Then
                Set_InputOrChannel_Text(Ch_Channel(i + 1), RENBELIX_Status(G_MasterRENBELIX).Names_Channel(i))
            Else
                ' Without a master device, channels are lettered from Chr(65): i = 0 gives
                ' "Channel A" and i = 7 gives "Channel H".
                Set_InputOrChannel_Text(Ch_Channel(i + 1), "Channel " & Chr(64 + i + 1))
            End If


        Next


        ' Consumes the one-shot routing redraw request, for example the one set after a source
        ' button click.
        If OnDrawRouting Then
            OnDrawRouting = False
            Overview_Routing_Inval_idate()
        End If

        If Refresh_Overview_with_Refresh_F Or with_refresh Then
            Refresh_Overview_with_Refresh_F = False
            Me.Refresh()
        End If

        Delta_Time_Take(5, 1)
    End Sub

    ''' <summary>
    ''' Shared handler for the per-row buttons. Every name ends in a two-digit row number, and the
    ''' substring tests below decide which editor window opens.
    ''' </summary>
    Private Sub Elements_Click(sender As Object, e As EventArgs) Handles B_Delay_In_01.Click, B_Delay_In_02.Click, B_Delay_In_03.Click, B_Delay_In_04.Click, B_Delay_In_05.Click, B_Delay_In_06.Click, B_Delay_In_07.Click, B_Delay_In_08.Click, B_Source_In_01.Click, B_Source_In_02.Click, B_Source_In_03.Click, B_Source_In_04.Click, B_Source_In_05.Click, B_Source_In_06.Click, B_Source_In_07.Click, B_Source_In_08.Click, B_EQ_In_01.Click, B_EQ_In_02.Click, B_EQ_In_03.Click, B_EQ_In_04.Click, B_EQ_In_05.Click, B_EQ_In_06.Click, B_EQ_In_07.Click, B_EQ_In_08.Click, B_Routing_Ch_01.Click, B_Routing_Ch_02.Click, B_Routing_Ch_03.Click, B_Routing_Ch_04.Click, B_Routing_Ch_05.Click, B_Routing_Ch_06.Click, B_Routing_Ch_07.Click, B_Routing_Ch_08.Click, B_GainDB_Ch_01.Click, B_GainDB_Ch_02.Click, B_GainDB_Ch_03.Click, B_GainDB_Ch_04.Click, B_GainDB_Ch_05.Click, B_GainDB_Ch_06.Click, B_GainDB_Ch_07.Click, B_GainDB_Ch_08.Click, B_Volume_In_01.Click, B_Volume_In_02.Click, B_Volume_In_03.Click, B_Volume_In_04.Click, B_Volume_In_05.Click, B_Volume_In_06.Click, B_Volume_In_07.Click, B_Volume_In_08.Click, B_LPF_Ch_01.Click, B_LPF_Ch_02.Click, B_LPF_Ch_03.Click, B_LPF_Ch_04.Click, B_LPF_Ch_05.Click, B_LPF_Ch_06.Click, B_LPF_Ch_07.Click, B_LPF_Ch_08.Click, B_EQ_Ch_01.Click, B_EQ_Ch_02.Click, B_EQ_Ch_03.Click, B_EQ_Ch_04.Click, B_EQ_Ch_05.Click, B_EQ_Ch_06.Click, B_EQ_Ch_07.Click, B_EQ_Ch_08.Click, B_HPF_Ch_01.Click, B_HPF_Ch_02.Click, B_HPF_Ch_03.Click, B_HPF_Ch_04.Click, B_HPF_Ch_05.Click, B_HPF_Ch_06.Click, B_HPF_Ch_07.Click, B_HPF_Ch_08.Click, B_Limiter_Ch_01.Click, B_Limiter_Ch_02.Click, B_Limiter_Ch_03.Click, B_Limiter_Ch_04.Click, B_Limiter_Ch_05.Click, B_Limiter_Ch_06.Click, B_Limiter_Ch_07.Click, B_Limiter_Ch_08.Click, B_Delay_Ch_01.Click, B_Delay_Ch_02.Click, B_Delay_Ch_03.Click, B_Delay_Ch_04.Click, B_Delay_Ch_05.Click, B_Delay_Ch_06.Click, B_Delay_Ch_07.Click, B_Delay_Ch_08.Click
        If TypeOf sender Is MyButton Then


            Dim ClickedButton As MyButton = CType(sender, MyButton)
            SetInCh(ClickedButton.Name, False)
        End If


        Dim s As String = sender.name
        ' The last two characters of the name are the row number, so "B_EQ_Ch_03" gives 3, which
        ' indexes the 1-based arrays. sender.name is late-bound.
        Dim ChNr As Integer = Convert.ToInt32(Microsoft.VisualBasic.Right(s, 2))

        ' The order of the tests matters only where one pattern could occur inside another. "Gain"
        ' alone is enough to match the gain buttons.
        If s.Contains("Delay_In") Then
            SW_In_Delay.Open(Main_Graph_AoA.Array_In_Delay_(ChNr))
        ElseIf s.Contains("EQ_In") Then
            SW_In_EQ_Bank.Open(Main_Graph_AoA.Array_In_EQ____(ChNr))

        ElseIf s.Contains("Routing_Ch") Then
            SW_Ch_Routing.Open(Main_Graph_AoA.Array_Ch_Routing__(ChNr))

        ElseIf s.Contains("Gain") Then
            SW_Ch_Gain_Mute_Phase.Open(Main_Graph_AoA.Array_Ch_GainPhase(ChNr))

        ElseIf s.Contains("HPF_Ch") Then
            SW_Ch_HPF.Open(Main_Graph_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(7))

        ElseIf s.Contains("LPF_Ch") Then
            SW_Ch_LPF.Open(Main_Graph_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(6))

        ElseIf s.Contains("EQ_Ch") Then
            SW_Ch_EQ_Bank.Open_Ch_EQ(Main_Graph_AoA.Array_Ch_EQ_Filter(ChNr))

        ElseIf s.Contains("Limiter_Ch") Then
            SW_Ch_Limiter.Open(Main_Graph_AoA.Array_Ch_Limiter__(ChNr))

        ElseIf s.Contains("Delay_Ch") Then
            SW_Ch_Delay.Open(Main_Graph_AoA.Array_Ch_Delay____(ChNr))

        ElseIf s.Contains("Source_In") Then

            ' The source button opens no window. It steps to the next source and requests a
            ' routing redraw on the next refresh.
            Main_Graph_AoA.Array_In_Source(ChNr).Increment_Source_and_Sync()

            RC1.UC_Overview1.OnDrawRouting = True


        End If

    End Sub


    ''' <summary>
    ''' state = False disables every control of the channel. When True, each value button is enabled
    ''' only if its on/off partner's text contains "On", so the texts must already be set. EQ on/off
    ''' additionally requires Get_Locked to return True.
    ''' </summary>
    Private Sub EnableChannel(ChNr As Byte, state As Boolean)
        Ch_EQOnOff(ChNr).Enabled = state And A_Factory_Param_Limit.Get_Locked(G_MasterRENBELIX, CType(ChNr, IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_EQ_OnOff)
        Ch_EQOnOff(ChNr).My_Enabled = state And A_Factory_Param_Limit.Get_Locked(G_MasterRENBELIX, CType(ChNr, IoC_Nr_te), A_Communication.Detailed_Parameter_te.e_Ch_EQ_OnOff)

        Ch_LPFOnOff(ChNr).My_Enabled = state
        Ch_HPFOnOff(ChNr).My_Enabled = state
        Ch_LimitOnOff(ChNr).My_Enabled = state
        Ch_DelayOnOff(ChNr).My_Enabled = state
        Ch_Gain(ChNr).My_Enabled = state
        Ch_LPF(ChNr).My_Enabled = Ch_LPFOnOff(ChNr).My_Text.Contains("On") And state
        Ch_HPF(ChNr).My_Enabled = Ch_HPFOnOff(ChNr).My_Text.Contains("On") And state
        Ch_EQ(ChNr).My_Enabled = Ch_EQOnOff(ChNr).My_Text.Contains("On") And state
        Ch_Limiter(ChNr).My_Enabled = Ch_LimitOnOff(ChNr).My_Text.Contains("On") And state
        Ch_Delay(ChNr).My_Enabled = Ch_DelayOnOff(ChNr).My_Text.Contains("On") And state

    End Sub

    ''' <summary>
    ''' Toggles the mute of the main input G_Main_InNr rather than of MuteNr. MuteNr only selects
    ''' the combine mode whose group receives the same new mute value.
    ''' </summary>
    Private Sub Sync_Mute(MuteNr As Integer)

        RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(G_Main_InNr) = Not RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(G_Main_InNr)
        G_Mute_Checked = RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(G_Main_InNr)


        Dim Combine As Combine_e = RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(MuteNr)

        'Invert MutButtons
        If Combine = Combine_e.e_EncVol_Comb_1 Or Combine = Combine_e.e_EncVol_Comb_2 Then
            For i As Integer = 1 To G_NrOfAvailableInputs

                ' The main input is always included, and other inputs are included only while the
                ' volume encoder is on and they share the combine mode. Each change marks
                ' RENBELIX_Mute_changed at index MuteNr.
                If (RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(i) = Combine And RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff) Or i = G_Main_InNr Then

                    RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Mute_changed(MuteNr) = True
                    RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(i) = G_Mute_Checked
                End If

            Next
        End If

        ' Sets _Sync1_once_ just before the Sync1 call that sends the main input's mute, and then
        ' invalidates the mute display of the master device.
        _Sync1_once_ = True
        Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, G_Main_InNr, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, A_Communication.Detailed_Parameter_te.e_In_EncVol_Mute)

        Invalidate_Volume_Mute_changed(G_MasterRENBELIX)

    End Sub

End Class
