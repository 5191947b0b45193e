' Handles the overview panel's clicks: the per-input and per-channel on/off buttons (mute, EQ,
' delay, high/low-pass, limiter, channel), the four mono-pair boxes, and the boxes that pick the
' current input or channel. Every click goes through SetInCh, which reads the two-digit number at
' the end of the control's name, highlights the matching selection box and updates the shared
' selection globals and Main_Graph_AoA via GetGlobals. Only when that selection actually changes
' does it recompute the routing run, move the highlight rectangle, rebind open small windows and
' redraw curves. CheckBox_CheckedChanged then writes the toggled state into Main_Graph_AoA's
' arrays at that number, rewrites the button text from the stored value, syncs mono pairs and
' crossover markers, and refreshes the overview. Control names carry the logic: "_In"/"In_" versus
' "Ch_", the function keyword, and the last two digits.
Imports LANREVIO.A_Communication
Imports LANREVIO.A_FilterRoutines
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_Password
Imports LANREVIO.A_HID
Imports LANREVIO.A_MouseMove_Handler
Imports LANREVIO.W_RC1_Funktionen


Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' When True, the next CheckBox_CheckedChanged call skips the password check and the extra
    ''' inversion of Checked; that handler resets it to False.
    ''' </summary>
    Public Skip_OnClick As Boolean
    Private IoC_Color As Color
    ''' <summary>
    ''' Remembers the selection box that last received a right-button release.
    ''' </summary>
    Private InputOrChannel_CB As MyCheckBox
    ''' <summary>
    ''' Set True by GetGlobals when the input/channel kind changes; nothing in this class resets it.
    ''' </summary>
    Public G_IoC_changed As Boolean
    ''' <summary>
    ''' Set True by GetGlobals when the selected number changes; nothing in this class resets it.
    ''' </summary>
    Public G_IoCNr_changed As Boolean
    ''' <summary>
    ''' Bounds of the contiguous run of channels sharing the master channel's Routing, 0 when there
    ''' is no such run.
    ''' </summary>
    Private l_ChNr_from, l_ChNr_to As Integer
    ''' <summary>
    ''' True when the master channel shares its Routing with at least one adjacent channel.
    ''' </summary>
    Private G_ChNr_not_in_XOVER As Boolean



    ''' <summary>
    ''' Shared Click handler. When Click fires the box has already toggled, so the handler first
    ''' selects the element the button belongs to, then stores the state, rebuilds the button text
    ''' from the stored value and runs the follow-up syncs.
    ''' </summary>
    Public Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles B_EQOnOff_Ch_01.Click, B_LimiterOnOff_Ch_01.Click, B_MuteOnOff_In_01.Click, B_EQOnOff_In_01.Click, B_EQOnOff_In_04.Click, B_EQOnOff_In_03.Click, B_EQOnOff_In_02.Click, B_MuteOnOff_In_02.Click, B_MuteOnOff_In_03.Click, B_MuteOnOff_In_04.Click, B_DelayOnOff_Ch_01.Click, B_DelayOnOff_In_01.Click, B_DelayOnOff_In_02.Click, B_DelayOnOff_In_03.Click, B_DelayOnOff_In_04.Click, B_EQOnOff_Ch_02.Click, B_LimiterOnOff_Ch_02.Click, B_DelayOnOff_Ch_02.Click, B_DelayOnOff_Ch_03.Click, B_LimiterOnOff_Ch_03.Click, B_EQOnOff_Ch_03.Click, B_DelayOnOff_Ch_04.Click, B_LimiterOnOff_Ch_04.Click, B_EQOnOff_Ch_04.Click, B_LPFOnOff_Ch_01.Click, B_LPFOnOff_Ch_02.Click, B_LPFOnOff_Ch_03.Click, B_LPFOnOff_Ch_04.Click, B_HPFOnOff_Ch_01.Click, B_HPFOnOff_Ch_02.Click, B_HPFOnOff_Ch_03.Click, B_HPFOnOff_Ch_04.Click, CB_Mono12.Click, CB_Mono34.Click, B_HPFOnOff_Ch_05.Click, B_HPFOnOff_Ch_06.Click, B_HPFOnOff_Ch_07.Click, B_HPFOnOff_Ch_08.Click, B_LPFOnOff_Ch_05.Click, B_LPFOnOff_Ch_06.Click, B_LPFOnOff_Ch_07.Click, B_LPFOnOff_Ch_08.Click, B_EQOnOff_Ch_08.Click, B_LimiterOnOff_Ch_08.Click, B_DelayOnOff_Ch_08.Click, B_EQOnOff_Ch_07.Click, B_LimiterOnOff_Ch_07.Click, B_DelayOnOff_Ch_07.Click, B_EQOnOff_Ch_06.Click, B_LimiterOnOff_Ch_06.Click, B_DelayOnOff_Ch_06.Click, B_DelayOnOff_In_08.Click, B_DelayOnOff_In_07.Click, B_DelayOnOff_In_06.Click, CB_Mono78.Click, CB_Mono56.Click, B_DelayOnOff_In_05.Click, B_DelayOnOff_Ch_05.Click, B_MuteOnOff_In_08.Click, B_MuteOnOff_In_07.Click, B_MuteOnOff_In_06.Click, B_EQOnOff_In_06.Click, B_EQOnOff_In_07.Click, B_EQOnOff_In_08.Click, B_EQOnOff_In_05.Click, B_MuteOnOff_In_05.Click, B_LimiterOnOff_Ch_05.Click, B_EQOnOff_Ch_05.Click, B_ChannelOnOff_Ch_01.Click, B_ChannelOnOff_Ch_02.Click, B_ChannelOnOff_Ch_03.Click, B_ChannelOnOff_Ch_04.Click, B_ChannelOnOff_Ch_05.Click, B_ChannelOnOff_Ch_06.Click, B_ChannelOnOff_Ch_07.Click, B_ChannelOnOff_Ch_08.Click

        ' IN_State is never changed, so the is_IN_State = IN_State tests below always pass inside
        ' the input branches.
        Dim IN_State As Boolean = True               'FALSE means CH, the CheckBoxc element is set before OnClick-Event
        Dim G_is_Checked As Integer = 1
        Dim IN_was_checked As Boolean

        ' Checked has already flipped when Click runs, so its negation is the state before the
        ' click; it is captured before the password-driven flip below.
        IN_was_checked = Not sender.Checked

        Dim Object_Name As String = CType(sender, System.Windows.Forms.CheckBox).Name
        ' InStr returns a 1-based position or 0, so any name containing "_In" (B_MuteOnOff_In_03)
        ' gives True; channel buttons and the CB_Mono boxes give False. The match is
        ' case-sensitive.
        Dim is_IN_State As Boolean = InStr(Object_Name, "_In")

        Dim l_Box As MyCheckBox = sender

        ' Protected boxes must pass Handle_Password unless a caller set Skip_OnClick; on failure
        ' the handler leaves before anything is stored or synced.
        If l_Box.My_Check_PW Then
            If Not Skip_OnClick Then
                If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
                    Exit Sub
                End If
                ' After a passed check Checked is inverted once more; IN_was_checked keeps the
                ' value read before this.
                sender.checked = Not sender.Checked
            End If
        End If

        Skip_OnClick = False

        'Store the value of the Checkbox
        If sender Is CB_Mono12 Then
            Preset(0).Mono12 = CB_Mono12.Checked
        ElseIf sender Is CB_Mono34 Then
            Preset(0).Mono34 = CB_Mono34.Checked
        ElseIf sender Is CB_Mono56 Then
            Preset(0).Mono56 = CB_Mono56.Checked
        ElseIf sender Is CB_Mono78 Then
            Preset(0).Mono78 = CB_Mono78.Checked
        End If

        ' Must run before the array writes: it parses the trailing digits and sets
        ' Global_2_InputOrChannel_Nr and G_Main_InNr/G_Main_ChNr, which index everything below.
        ' B_LPFOnOff_Ch_06 selects channel 6.
        SetInCh(Object_Name)

        'Save Value in DA_Panel
        If Not is_IN_State Then
            ' Keyword tests are independent, and _Sync1_once_ is raised before each write. Channel
            ' on/off stores the new Checked state (Not IN_was_checked) while the other functions
            ' store the pre-click state; its text is set with Set_OffOn_Text rather than
            ' Set_OnOff_Text.
            If InStr(Object_Name, "Channel") Then
                _Sync1_once_ = True
                Main_Graph_AoA.Array_Ch_GainPhase(Global_2_InputOrChannel_Nr).Channel_OnOff = Not IN_was_checked
            End If
            If InStr(Object_Name, "EQ") Then
                _Sync1_once_ = True
                Main_Graph_AoA.Array_Ch_EQ_Filter(Global_2_InputOrChannel_Nr).EQ_Bank_OnOff = IN_was_checked
            End If
            If InStr(Object_Name, "LPF") Then
                _Sync1_once_ = True
                ' In the channel filter bank slot 6 is the low-pass filter and slot 7 the
                ' high-pass, as in Reopen_Small_Windows.
                Main_Graph_AoA.Array_Ch_EQ_Filter(Global_2_InputOrChannel_Nr).P_Class_Single_Filter(6).Filter_OnOff = IN_was_checked
            End If
            If InStr(Object_Name, "HPF") Then
                _Sync1_once_ = True
                Main_Graph_AoA.Array_Ch_EQ_Filter(Global_2_InputOrChannel_Nr).P_Class_Single_Filter(7).Filter_OnOff = IN_was_checked
            End If
            If InStr(Object_Name, "Limit") Then
                _Sync1_once_ = True
                Main_Graph_AoA.Array_Ch_Limiter__(Global_2_InputOrChannel_Nr).Limiter_OnOff = IN_was_checked
            End If
            If InStr(Object_Name, "Delay") Then
                _Sync1_once_ = True
                Main_Graph_AoA.Array_Ch_Delay____(Global_2_InputOrChannel_Nr).Delay_OnOff_with_sync = IN_was_checked
            End If
        Else
            If is_IN_State = IN_State Then
                If InStr(Object_Name, "Mute") Then
                    ' Mute uses G_Main_InNr, which SetInCh just set from the name; no graph array
                    ' is written for mute here.
                    Sync_Mute(G_Main_InNr)
                End If
                If InStr(Object_Name, "EQ") Then
                    _Sync1_once_ = True
                    Main_Graph_AoA.Array_In_EQ____(Global_2_InputOrChannel_Nr).EQ_Bank_OnOff = IN_was_checked
                End If
                If InStr(Object_Name, "Delay") Then
                    _Sync1_once_ = True
                    Main_Graph_AoA.Array_In_Delay_(Global_2_InputOrChannel_Nr).Delay_OnOff_with_sync = IN_was_checked
                End If
            End If
        End If

        ' Text is rebuilt from the stored value read back, through the per-number control arrays
        ' (Ch_EQOnOff and the like), so the label shows what the model holds; only the channel
        ' on/off button uses l_Box itself.
        If Not is_IN_State Then
            If InStr(Object_Name, "Channel") Then Set_OffOn_Text(l_Box, Main_Graph_AoA.Array_Ch_GainPhase(Global_2_InputOrChannel_Nr).Channel_OnOff)
            If InStr(Object_Name, "EQ") Then Set_OnOff_Text(Ch_EQOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_Ch_EQ_Filter(Global_2_InputOrChannel_Nr).EQ_Bank_OnOff)
            If InStr(Object_Name, "LPF") Then Set_OnOff_Text(Ch_LPFOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_Ch_EQ_Filter(Global_2_InputOrChannel_Nr).P_Class_Single_Filter(6).Filter_OnOff)
            If InStr(Object_Name, "HPF") Then Set_OnOff_Text(Ch_HPFOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_Ch_EQ_Filter(Global_2_InputOrChannel_Nr).P_Class_Single_Filter(7).Filter_OnOff)
            If InStr(Object_Name, "Limit") Then Set_OnOff_Text(Ch_LimitOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_Ch_Limiter__(Global_2_InputOrChannel_Nr).Limiter_OnOff)
            If InStr(Object_Name, "Delay") Then Set_OnOff_Text(Ch_DelayOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_Ch_Delay____(Global_2_InputOrChannel_Nr).Delay_OnOff_with_sync)
        Else
            If is_IN_State = IN_State Then
                If InStr(Object_Name, "EQ") Then Set_OnOff_Text(In_EQOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_In_EQ____(Global_2_InputOrChannel_Nr).EQ_Bank_OnOff)
                If InStr(Object_Name, "Delay") Then Set_OnOff_Text(In_DelayOnOff(Global_2_InputOrChannel_Nr), Main_Graph_AoA.Array_In_Delay_(Global_2_InputOrChannel_Nr).Delay_OnOff_with_sync)
            End If
        End If


        ' For a mono box Global_2_InputOrChannel_Nr is the pair's first input, because GetGlobals
        ' takes the digit at position 8 of CB_MonoNN (CB_Mono56 gives 5). Each pair passes its own
        ' parameter identifiers to Sync1.
        If (sender Is CB_Mono12) Then
            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Mono_Source, IoC_te.e_In, Global_2_InputOrChannel_Nr, OLD_RENBELIX_Parameter_13_te.eParamIn12MonoOnOff, 0, Detailed_Parameter_te.e_In_Mono_12_OnOff)
        ElseIf (sender Is CB_Mono34) Then
            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Mono_Source, IoC_te.e_In, Global_2_InputOrChannel_Nr, OLD_RENBELIX_Parameter_13_te.eParamIn34MonoOnOff, 0, Detailed_Parameter_te.e_In_Mono_34_OnOff)
        ElseIf (sender Is CB_Mono56) Then
            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Mono_Source, IoC_te.e_In, Global_2_InputOrChannel_Nr, OLD_RENBELIX_Parameter_13_te.eParamIn56MonoOnOff, 0, Detailed_Parameter_te.e_In_Mono_56_OnOff)
        ElseIf (sender Is CB_Mono78) Then
            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Mono_Source, IoC_te.e_In, Global_2_InputOrChannel_Nr, OLD_RENBELIX_Parameter_13_te.eParamIn78MonoOnOff, 0, Detailed_Parameter_te.e_In_Mono_78_OnOff)
        End If


        ' A high- or low-pass button that was checked before the click raises e_Enter on the
        ' crossover marker, otherwise e_Leave.
        If sender.name.contains("HPF") Or sender.name.contains("LPF") Then
            If IN_was_checked Then
                Handle_XOver_Marker_Click(sender, Event_e.e_Enter)
            Else
                Handle_XOver_Marker_Click(sender, Event_e.e_Leave)
            End If
        End If

        ' The full overview refresh runs last, after every state and text update.
        My_Refresh_Overview(False)
    End Sub


    'Subs and Functions
    Public Sub Set_InOrCh_CheckBox(ByVal name As String)
        ' Makes the 8 input and 8 channel selection boxes act as one radio group: all are
        ' unchecked except the named one, which is then checked. Mono names are ignored. The name
        ' must end in two digits (Convert.ToInt32 throws otherwise) giving 1 to 8; "In" anywhere
        ' selects the input row, so B_EQOnOff_Ch_03 checks Ch_Channel(3).
        If Not name.Contains("Mono") Then
            Dim Value As String = Strings.Right(name, 2)
            Dim Nr As Byte
            Dim IoC As IoC_te = IIf(name.Contains("In"), IoC_te.e_In, IoC_te.e_Ch)
            Nr = Convert.ToInt32(Value)
            Dim ButtonObj As MyCheckBox


            'Input
            For Index = 1 To 8
                If Not (IoC = IoC_te.e_In And Index = Nr) Then In_Input(Index).Checked = False
            Next Index

            'Channel
            For Index = 1 To 8
                If Not (IoC = IoC_te.e_Ch And Index = Nr) Then Ch_Channel(Index).Checked = False
            Next Index

            If IoC = IoC_te.e_In Then
                ButtonObj = In_Input(Nr)
            Else
                ButtonObj = Ch_Channel(Nr)
            End If
            ButtonObj.Checked = True

        End If
    End Sub


    Private Sub L_Input_Click(sender As Object, e As EventArgs) Handles B_Channel_Ch_01.Click, B_Input_In_01.Click, B_Input_In_02.Click, B_Input_In_03.Click, B_Input_In_04.Click, B_Channel_Ch_02.Click, B_Channel_Ch_03.Click, B_Channel_Ch_04.Click, B_Channel_Ch_08.Click, B_Channel_Ch_07.Click, B_Channel_Ch_06.Click, B_Input_In_08.Click, B_Input_In_07.Click, B_Input_In_06.Click, B_Input_In_05.Click, B_Channel_Ch_05.Click
        ' Selection boxes pass their own name straight to SetInCh.
        SetInCh(CType(sender, MyCheckBox).Name)
    End Sub

    ' Should be generic for Both Main Objects (IoC) In_Input(i) and Ch_Channel(i)
    Private Sub B_MouseClick(sender As Object, e As MouseEventArgs) Handles B_Channel_Ch_01.MouseUp, B_Input_In_01.MouseUp, B_Input_In_02.MouseUp, B_Input_In_03.MouseUp, B_Input_In_04.MouseUp, B_Channel_Ch_02.MouseUp, B_Channel_Ch_03.MouseUp, B_Channel_Ch_04.MouseUp, B_Channel_Ch_08.MouseUp, B_Channel_Ch_07.MouseUp, B_Channel_Ch_06.MouseUp, B_Input_In_08.MouseUp, B_Input_In_07.MouseUp, B_Input_In_06.MouseUp, B_Input_In_05.MouseUp, B_Channel_Ch_05.MouseUp
        ' Only a right-button release records the box; left clicks go through L_Input_Click.
        If e.Button = MouseButtons.Right Then
            InputOrChannel_CB = sender
        End If
    End Sub


    ''' <summary>
    ''' Updates the shared selection from a control name and reports a change. Inputs and channels
    ''' keep separate numbers (G_Main_InNr, G_Main_ChNr), so switching kind restores the last number
    ''' of that kind. With input 2 current, "B_EQOnOff_In_02" returns False and "B_EQOnOff_Ch_02"
    ''' returns True; reopen forces True.
    ''' </summary>
    Public Function GetGlobals(ByVal Value As String, Optional ByVal reopen As Boolean = False) As Boolean
        Dim _New As Boolean

        Dim old_Global_IoC = Global_1_InputOrChannel
        Dim old_Global_IoC_Nr = Global_2_InputOrChannel_Nr
        ' Implicit string-to-Integer conversion of the last two characters; a non-numeric tail
        ' throws.
        Dim NrString As Integer = Strings.Right(Value, 2)

        ' "In_" is tested before "Ch_", so a name containing both counts as an input.
        If Value.Contains("In_") Then
            ' Compared before assignment; the change flags are only ever set True here.
            If G_Main_InNr <> NrString Then G_IoCNr_changed = True

            G_Main_InNr = NrString
            If Global_1_InputOrChannel <> IoC_te.e_In Then G_IoC_changed = True

            Global_1_InputOrChannel = IoC_te.e_In
            Global_2_InputOrChannel_Nr = G_Main_InNr

            Main_Graph_AoA.IoC = IoC_te.e_In
            Main_Graph_AoA.IoCNr = G_Main_InNr

        ElseIf Value.Contains("Ch_") Then
            If G_Main_ChNr <> NrString Then G_IoCNr_changed = True

            G_Main_ChNr = NrString
            If Global_1_InputOrChannel <> IoC_te.e_Ch Then G_IoC_changed = True

            Global_1_InputOrChannel = IoC_te.e_Ch
            Global_2_InputOrChannel_Nr = G_Main_ChNr

            Main_Graph_AoA.IoC = IoC_te.e_Ch
            Main_Graph_AoA.IoCNr = G_Main_ChNr

        ElseIf Value.Contains("Mono") Then
            ' Mono names yield one digit at position 8: "CB_Mono34" gives 3. This branch leaves
            ' Main_Graph_AoA and the change flags untouched.
            G_Main_InNr = Mid(Value, 8, 1)
            Global_1_InputOrChannel = IoC_te.e_In
            Global_2_InputOrChannel_Nr = G_Main_InNr
        End If


        If Global_1_InputOrChannel <> old_Global_IoC Or Global_2_InputOrChannel_Nr <> old_Global_IoC_Nr Then _New = True

        Return _New Or reopen
    End Function

    Public Sub Refresh_Elements()

        SW_Ch_HPF.Refresh_Elements()
        SW_Ch_LPF.Refresh_Elements()
        SW_Ch_Limiter.Refresh_Elements()
        SW_Ch_Gain_Mute_Phase.Refresh_Elements()
        SW_Ch_EQ_Bank.Refresh_Elements()
        SW_Ch_Delay.Refresh_Elements()
        SW_In_EQ_Bank.Refresh_Elements()
        SW_In_Delay.Refresh_Elements()
        SW_Ch_Routing.Refresh_Elements()
    End Sub

    ''' <summary>
    ''' Rebinds each visible small window to the objects of the current channel (G_Main_ChNr) or
    ''' input (G_Main_InNr); hidden windows are skipped. "Ch" in the value reopens the channel set,
    ''' "In" the input set, "all" both; CB_Mono names contain neither, so nothing reopens.
    ''' </summary>
    Public Sub Reopen_Small_Windows(ByVal value As String)

        If value.Contains("Ch") Or value.Contains("all") Then
            If SW_Ch_HPF.Visible Then SW_Ch_HPF.Open(Main_Graph_AoA.Array_Ch_EQ_Filter(G_Main_ChNr).P_Class_Single_Filter(7))
            If SW_Ch_LPF.Visible Then SW_Ch_LPF.Open(Main_Graph_AoA.Array_Ch_EQ_Filter(G_Main_ChNr).P_Class_Single_Filter(6))
            If SW_Ch_Limiter.Visible Then SW_Ch_Limiter.Open(Main_Graph_AoA.Array_Ch_Limiter__(G_Main_ChNr))
            If SW_Ch_Gain_Mute_Phase.Visible Then SW_Ch_Gain_Mute_Phase.Open(Main_Graph_AoA.Array_Ch_GainPhase(G_Main_ChNr))
            If SW_Ch_Routing.Visible Then SW_Ch_Routing.Open(Main_Graph_AoA.Array_Ch_Routing__(G_Main_ChNr))
            If SW_Ch_EQ_Bank.Visible Then SW_Ch_EQ_Bank.Open_Ch_EQ(Main_Graph_AoA.Array_Ch_EQ_Filter(G_Main_ChNr))
            If SW_Ch_Delay.Visible Then SW_Ch_Delay.Open(Main_Graph_AoA.Array_Ch_Delay____(G_Main_ChNr))
        End If

        If value.Contains("In") Or value.Contains("all") Then
            If SW_In_EQ_Bank.Visible Then SW_In_EQ_Bank.Open(Main_Graph_AoA.Array_In_EQ____(G_Main_InNr))
            If SW_In_Delay.Visible Then SW_In_Delay.Open(Main_Graph_AoA.Array_In_Delay_(G_Main_InNr))
        End If

    End Sub

    ''' <summary>
    ''' Runs only when a channel is selected: finds the contiguous run of channels whose Routing
    ''' equals the master channel's and flags them SameRoutingAsMaster. XOVER_Warning is called
    ''' either way.
    ''' </summary>
    Public Sub Get_Same_Routing_as_Master_Channel() 'Changed by IoCNr, IoC

        Dim ch_Nr As Integer
        Dim Routing_Temp As e_Routing
        Dim Routing_Group As Integer
        Dim break As Boolean

        If Global_1_InputOrChannel = IoC_te.e_Ch Then

            ch_Nr = G_Main_ChNr
            Routing_Temp = Preset(0).Ch(ch_Nr).Routing


            ' Adjacent pairs with equal Routing share the current group number, a change of
            ' Routing bumps the number, and isolated channels stay 0. Routings A,A,B,C,C give
            ' 1,1,0,3,3.
            Routing_Group = 1
            Preset(0).Ch(1).IsInA_RoutingNr = 0
            For Index = 1 To G_NrOfAvailableChannels - 1
                Preset(0).Ch(Index + 1).IsInA_RoutingNr = 0
                If Preset(0).Ch(Index).Routing = Preset(0).Ch(Index + 1).Routing Then
                    Preset(0).Ch(Index).IsInA_RoutingNr = Routing_Group
                    Preset(0).Ch(Index + 1).IsInA_RoutingNr = Routing_Group
                Else
                    Routing_Group = Routing_Group + 1
                End If
            Next Index


            l_ChNr_from = 0
            l_ChNr_to = 0


            'Set Lower Limit
            Do
                ch_Nr = ch_Nr - 1
                If Preset(0).Ch(ch_Nr).Routing = Routing_Temp Then
                    l_ChNr_from = ch_Nr
                Else
                    break = True
                End If
            Loop Until ch_Nr <= 1 Or break

            break = False
            ' Without a lower match the upward walk starts at the master; otherwise it starts at
            ' l_ChNr_from and passes back through the master, which matches.
            If l_ChNr_from = 0 Then
                ch_Nr = G_Main_ChNr
            Else
                ch_Nr = l_ChNr_from
            End If

            'Set Higher Limit
            Do
                ch_Nr = ch_Nr + 1
                ' The bound check keeps the index within G_NrOfAvailableChannels; l_ChNr_to ends
                ' as the highest contiguous match, or 0.
                If ch_Nr <= G_NrOfAvailableChannels Then
                    If Preset(0).Ch(ch_Nr).Routing = Routing_Temp Then
                        l_ChNr_to = ch_Nr
                    Else
                        break = True
                    End If
                Else
                    break = True
                End If
            Loop Until ch_Nr >= G_NrOfAvailableChannels Or break

            ' A run found only above the master starts at the master.
            If l_ChNr_to > 0 And l_ChNr_from = 0 Then
                l_ChNr_from = G_Main_ChNr
            End If

            For Nr = 1 To G_NrOfAvailableChannels

                If G_RENBELIX23 Then
                    ' With G_RENBELIX23 every channel is flagged, whatever its Routing.
                    Preset(0).Ch(Nr).SameRoutingAsMaster = True
                Else
                    ' With routings A,A,B,C,C, master 5 gives from 4 and to 5, flagging channels 4
                    ' and 5; master 3 gives 0 and 0, flagging none here.
                    Preset(0).Ch(Nr).SameRoutingAsMaster = IIf(Nr >= l_ChNr_from And Nr <= l_ChNr_to, True, False)
                End If

            Next

            'Special case: Ch_Nr is not constraint by XOver
            If l_ChNr_from > 0 Then
                ' A run with the master gives True; otherwise only the master itself is flagged
                ' (master 3 above) and the flag is False.
                G_ChNr_not_in_XOVER = True
            Else
                Preset(0).Ch(G_Main_ChNr).SameRoutingAsMaster = True
                G_ChNr_not_in_XOVER = False
            End If

        End If

        ' Also reached for inputs, with the fields left from the last channel computation.
        XOVER_Warning()
    End Sub


    ''' <summary>
    ''' Central selection routine. Names whose last two characters are not a positive number do
    ''' nothing, since TryParse leaves Pos at 0. With reopen, both numbers and Main_Graph_AoA.IoCNr
    ''' are reset to 1 before GetGlobals applies the name's number, and GetGlobals then returns
    ''' True.
    ''' </summary>
    Sub SetInCh(ByVal name As String, Optional reopen As Boolean = False)
        Dim Value As String = Strings.Right(name, 2)
        Dim Pos As Integer

        Integer.TryParse(Value, Pos)

        If Pos > 0 Then

            If reopen Then
                G_Main_InNr = 1
                G_Main_ChNr = 1
                Main_Graph_AoA.IoCNr = IoC_Nr_te.e_IoC_Nr_1
            End If

            ' "_Mono" names count as inputs.
            If name.Contains("In_") Or name.Contains("_Mono") Then
                Mouse_IoC = IoC_te.e_In
            Else
                Mouse_IoC = IoC_te.e_Ch
            End If

            Set_InOrCh_CheckBox(name)

            ' GetGlobals must come first: the routing search, highlight rectangle and window
            ' rebinding read the globals it sets. The block runs only on a real change or on
            ' reopen.
            If GetGlobals(name, reopen) Then

                Get_Same_Routing_as_Master_Channel()
                InvalidateRect_InCh(name)
                Reopen_Small_Windows(IIf(reopen, "all", name))

                RC1.HandleLinkAndViewButtons()

                ' Curves are redrawn unless DoNotDrawFilterCourves_F is set.
                If Not DoNotDrawFilterCourves_F Then
                    Debug.WriteLine("DRAW GRAPH: Call from 'SetInCh'")
                    Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
                End If

            End If

        End If
    End Sub

    Sub SetInCh_for_small_Window(ByVal Value As String, ByVal do_refresh_overview As Boolean)
    End Sub

    ''' <summary>
    ''' Moves the highlight rectangle to the selected row: the old area is invalidated so it
    ''' repaints without the highlight, a new one is computed from two controls bounding the row,
    ''' and that area is invalidated too. Skipped for Mono names and when Mouse_IoC is not above 0.
    ''' </summary>
    Private Sub InvalidateRect_InCh(ByVal name As String)
        If Not name.Contains("Mono") Then
            If Mouse_IoC > 0 Then
                Dim Object_In_1, Object_In_2 As Object
                Dim Name_In_Ch_1, Name_In_Ch_2 As String


                ' The previous rectangle is kept before being replaced; an X of 0 means it was
                ' never set, and it is then not invalidated.
                InCh_Inval_idate_Area_old = InCh_Invalidate_Area

                Select Case Mouse_IoC
                    Case IoC_te.e_In

                        If G_NrOfAvailableInputs > 1 Then
                            ' Semi-transparent highlight (alpha 80) when more than one input is
                            ' available, black otherwise.
                            IoC_Color = Color.FromArgb(80, 218, 165, 32)
                        Else
                            IoC_Color = Color.Black
                        End If


                        ' The row's left anchor is the delay display or the delay on/off button,
                        ' depending on G_7_Seg_Version_with_Delay; the right anchor is the input
                        ' EQ control.
                        If G_7_Seg_Version_with_Delay Then
                            Object_In_1 = In_Delay(Global_2_InputOrChannel_Nr)
                        Else
                            Object_In_1 = In_DelayOnOff(Global_2_InputOrChannel_Nr)
                        End If
                        Object_In_2 = In_EQ(Global_2_InputOrChannel_Nr)

                    Case Else

                        If G_NrOfAvailableChannels > 1 Then
                            IoC_Color = Color.FromArgb(80, 107, 142, 35)
                        Else
                            IoC_Color = Color.Black
                        End If

                        ' Channel rows start at the gain control when G_RENBELIX23 is set or only
                        ' one input exists, otherwise at the routing control; both end at the
                        ' delay control.
                        If G_RENBELIX23 Or G_NrOfAvailableInputs = 1 Then
                            Object_In_1 = Ch_Gain(Global_2_InputOrChannel_Nr)
                            Object_In_2 = Ch_Delay(Global_2_InputOrChannel_Nr)
                        Else
                            Object_In_1 = Ch_Routing(Global_2_InputOrChannel_Nr)
                            Object_In_2 = Ch_Delay(Global_2_InputOrChannel_Nr)
                        End If


                End Select
                Name_In_Ch_1 = Object_In_1.name
                Name_In_Ch_2 = Object_In_2.name


                'Forget Picture obtained by PrtSc
                If InCh_Invalidate_Area.X > 0 Then Me.Invalidate(InCh_Invalidate_Area)

                'Set new Limits
                InCh_Invalidate_Area.X = Object_In_1.Location.X - 4                         '=START
                InCh_Invalidate_Area.Y = Object_In_1.Location.Y - 5                         '=START
                ' Margins: 4 px left of and 5 px above the first control, 3 px past the second's
                ' right edge and 5 px below its bottom. First at (100,50), second at (300,50)
                ' sized 40x20: X=96, Y=45, Width=300+40+5-96-2=247, Height=50+20+5-45=30.
                InCh_Invalidate_Area.Width = Object_In_2.Location.X + Object_In_2.Size.Width + 5 - InCh_Invalidate_Area.X - 2    '=LAENGE + 2 * disp
                InCh_Invalidate_Area.Height = Object_In_2.Location.Y + Object_In_2.Size.Height + 5 - InCh_Invalidate_Area.Y       '=LAENGE + 2 * disp

                XXXYYY()

                'Start getting screen shot
                Me.Invalidate(InCh_Invalidate_Area)

            End If
        End If
    End Sub

End Class
