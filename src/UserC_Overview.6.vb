' Handles the link check boxes of the overview control, wheel stepping of per-input and
' per-channel settings, a periodic message pump, and the presetting of the copy and clear dialog.
' A link click unchecks the link boxes that conflict with it under the current input or channel
' count. It then rebuilds the shared activation flags and the crossover flag before Main_Graph_AoA
' is redrawn. Wheel stepping gets the input or channel number through SetInCh and
' Global_2_InputOrChannel_Nr, then passes the matching Main_Graph_AoA entry to the editor for that
' setting. Prepare_Kontext reads the global link bit masks through IsChInLink, presets KW_Kontext,
' and keeps its results in the bit-mask fields of this class; FromNr and SName must already be set
' when it runs.
#Region "Imports"

Imports LANREVIO.A_Communication
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.My.Resources
Imports LANREVIO.W_RC1_Funktionen

Imports LANREVIO.W_PC_Konfigurationen
Imports LANREVIO.Form_MsgBox
Imports LANREVIO.A_HID
Imports LANREVIO.A_Password

#End Region

Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

#Region "Define Properties "
#Region "Public Properties"
#End Region

#Region "Private Properties"
    ''' <summary>
    ''' Compared with "MyOVerView1" in Prepare_Kontext; when it matches, only the kind and number
    ''' are stored in the dialog and no check boxes are preset.
    ''' </summary>
    Dim SName As String

    ''' <summary>
    ''' Number of the input or channel the dialog acts on. Prepare_Kontext presets check boxes only
    ''' when it is 8 or less, and uses it both as the link bit position (FromNr - 1) and as the
    ''' check box index.
    ''' </summary>
    Dim FromNr As Byte
    ''' <summary>
    ''' Bit mask of target numbers, with bit n-1 standing for number n, so a Byte covers numbers 1
    ''' to 8. Prepare_Kontext only ORs bits into it, so bits from an earlier call stay set; this
    ''' file never clears it.
    ''' </summary>
    Dim CopyToNumbers As Byte
    ''' <summary>
    ''' Single-bit mask for an unlinked FromNr, e.g. FromNr 3 gives 1 &lt;&lt; 2 = 4.
    ''' Prepare_Kontext overwrites it instead of ORing.
    ''' </summary>
    Dim ClearNumbers As Byte

#End Region
#End Region

    ''' <summary>
    ''' Shared click handler for every input and channel link box. The box number comes from the
    ''' last two characters of the control name, so "B_Link34_In_03" gives 3; a control whose name
    ''' does not end in two digits makes the conversion fail. Boxes that conflict with the clicked
    ''' one are unchecked and recoloured, then the shared link state and the crossover flag are
    ''' rebuilt and the graph is redrawn.
    ''' </summary>
    Private Sub L_LinkAB_Click(sender As Object, e As EventArgs) Handles _
        B_LinkAB_Ch_01.Click,
        B_LinkAD_Ch_02.Click, B_LinkCD_Ch_03.Click, B_LinkAH_Ch_04.Click, B_LinkEF_Ch_05.Click, B_LinkEH_Ch_06.Click,
        B_FxLink_Ch_08.Click, B_LinkGH_Ch_07.Click, B_Link12_In_01.Click, B_Link14_In_02.Click, B_Link34_In_03.Click, B_Link18_In_04.Click,
        B_Link56_In_05.Click, B_Link58_In_06.Click, B_Link78_In_07.Click
        Dim SenderNr As Integer

        SenderNr = Convert.ToUInt32(Strings.Right(sender.Name, 2))
        ' Recolours the clicked box for its new state first. The clearing below runs whether the
        ' box has just been checked or unchecked.
        ChangeMyCBColors(sender, sender.checked)

        ' Input boxes carry "In_" in their names. Every other handled control is treated as a
        ' channel box, B_FxLink_Ch_08 included.
        If sender.name.contains("In_") Then
            ' The conflict rules depend on the number of available inputs: 3, 6, or any other
            ' count, which uses the seven-box layout.
            Select Case G_NrOfAvailableInputs
                ' With three inputs, boxes 1 to 3 exclude each other, so checking any one of them
                ' clears the other two.
                Case 3
                    Select Case SenderNr
                        Case 1
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                        Case 2
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                            In_Link(1).Checked = False : ChangeMyCBColors(In_Link(1), False)
                        Case 3
                            In_Link(1).Checked = False : ChangeMyCBColors(In_Link(1), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                    End Select
                ' With six inputs, box 6 clears boxes 1 to 5. Each of boxes 1 to 5 clears box 6
                ' and its direct neighbours, e.g. box 3 clears 2, 4 and 6, and box 5 clears 4 and
                ' 6.
                Case 6
                    Select Case SenderNr
                        Case 1
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                        Case 2
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                            In_Link(1).Checked = False : ChangeMyCBColors(In_Link(1), False)
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                        Case 3
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                        Case 4
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                            In_Link(5).Checked = False : ChangeMyCBColors(In_Link(5), False)
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                        Case 5
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                        Case 6
                            In_Link(1).Checked = False : ChangeMyCBColors(In_Link(1), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                            In_Link(5).Checked = False : ChangeMyCBColors(In_Link(5), False)
                    End Select
                ' Default layout: box 4 clears every other box from 1 to 7. Box 2 clears 1, 3 and
                ' 4, and box 6 clears 4, 5 and 7. Boxes 1 and 3 clear 2 and 4, and boxes 5 and 7
                ' clear 4 and 6. A number outside 1 to 7 clears nothing.
                Case Else
                    Select Case SenderNr
                        Case 2
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                            In_Link(1).Checked = False : ChangeMyCBColors(In_Link(1), False)
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                        Case 1, 3
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                        Case 6
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                            In_Link(5).Checked = False : ChangeMyCBColors(In_Link(5), False)
                            In_Link(7).Checked = False : ChangeMyCBColors(In_Link(7), False)
                        Case 5, 7
                            In_Link(4).Checked = False : ChangeMyCBColors(In_Link(4), False)
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                        Case 4
                            In_Link(1).Checked = False : ChangeMyCBColors(In_Link(1), False)
                            In_Link(2).Checked = False : ChangeMyCBColors(In_Link(2), False)
                            In_Link(3).Checked = False : ChangeMyCBColors(In_Link(3), False)
                            In_Link(5).Checked = False : ChangeMyCBColors(In_Link(5), False)
                            In_Link(6).Checked = False : ChangeMyCBColors(In_Link(6), False)
                            In_Link(7).Checked = False : ChangeMyCBColors(In_Link(7), False)
                    End Select
            End Select
        Else
            ' Channel rules follow the input rules with box 8 added. In every layout, box 8 and
            ' the numbered boxes exclude each other: checking box 8 clears all numbered boxes of
            ' that layout, and checking any numbered box clears box 8.
            Select Case G_NrOfAvailableChannels
                Case 3
                    Select Case SenderNr
                        Case 1
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                        Case 2
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                        Case 3
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                        Case 8
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                    End Select
                ' With six channels, the neighbour rule is the same as for six inputs, plus box 8
                ' in every case.
                Case 6
                    Select Case SenderNr
                        Case 1
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                        Case 2
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                        Case 3
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                        Case 4
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(5).Checked = False : ChangeMyCBColors(Ch_Link(5), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                        Case 5
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                        Case 6
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(5).Checked = False : ChangeMyCBColors(Ch_Link(5), False)
                        Case 8
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(5).Checked = False : ChangeMyCBColors(Ch_Link(5), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                    End Select
                ' In the default channel layout, box 4 clears every other box from 1 to 8, so it
                ' cannot be combined with any other link.
                Case Else
                    Select Case SenderNr
                        Case 2
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                        Case 1, 3
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                        Case 6
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(5).Checked = False : ChangeMyCBColors(Ch_Link(5), False)
                            Ch_Link(7).Checked = False : ChangeMyCBColors(Ch_Link(7), False)
                        Case 5, 7
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                        Case 4
                            Ch_Link(8).Checked = False : ChangeMyCBColors(Ch_Link(8), False)
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                            Ch_Link(5).Checked = False : ChangeMyCBColors(Ch_Link(5), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(7).Checked = False : ChangeMyCBColors(Ch_Link(7), False)
                        Case 8
                            Ch_Link(1).Checked = False : ChangeMyCBColors(Ch_Link(1), False)
                            Ch_Link(2).Checked = False : ChangeMyCBColors(Ch_Link(2), False)
                            Ch_Link(3).Checked = False : ChangeMyCBColors(Ch_Link(3), False)
                            Ch_Link(4).Checked = False : ChangeMyCBColors(Ch_Link(4), False)
                            Ch_Link(5).Checked = False : ChangeMyCBColors(Ch_Link(5), False)
                            Ch_Link(6).Checked = False : ChangeMyCBColors(Ch_Link(6), False)
                            Ch_Link(7).Checked = False : ChangeMyCBColors(Ch_Link(7), False)
                    End Select
            End Select

        End If

        ' Clears the remembered mouse-over kind and number before the flags are rebuilt and the
        ' graph is redrawn.
        Mouse_IoC_Old = A_Communication.IoC_te.e_no_In_or_Ch
        Mouse_IoC_Nr = A_Communication.IoC_Nr_te.e_IoC_Nr_nothing
        In_Link_activated = False
        Ch_Link_activated = False

        ' Both activation flags are rebuilt from False. Each becomes True when at least one of
        ' boxes 1 to 7 of its kind is checked. Box 8 is not scanned here; B_FxLink_Ch_08 is read
        ' on its own below.
        For Index As Integer = 1 To 7
            If In_Link(Index).Checked = True Then In_Link_activated = True
            If Ch_Link(Index).Checked = True Then Ch_Link_activated = True
        Next

        ' The crossover flag follows B_FxLink_Ch_08 and is updated before XOVER_Warning and the
        ' redraw are called.
        G_XOVER_is_active_F = B_FxLink_Ch_08.Checked
        XOVER_Warning()
        ' Redraws all curves of Main_Graph_AoA, so the plot shows the link state set above.
        Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
    End Sub

    ''' <summary>
    ''' Counts calls and pumps the Windows message queue with Application.DoEvents on every sixth
    ''' call. Starting from 0, calls one to five only increment. The sixth call reaches 6, stores it
    ''' in G_Main_Counter_Max and resets the counter to 0, and G_DoEvents_cnt counts the pumps.
    ''' DoEvents can run pending event handlers, so a caller may be re-entered from inside this
    ''' call.
    ''' </summary>
    Public Sub Inc_Main_Counter()
        G_Main_Counter += 1
        If G_Main_Counter > 5 Then
            G_Main_Counter_Max = G_Main_Counter
            G_Main_Counter = 0
            Application.DoEvents()
            G_DoEvents_cnt += 1
        End If

    End Sub

    ''' <summary>
    ''' Steps one setting of one input or channel by Direction. The sender's name picks the setting
    ''' and SetInCh supplies the number, so the sender must be a MyButton. A name that contains none
    ''' of the tested markers changes nothing after the password check.
    ''' </summary>
    Public Sub B_MouseWheel_2(ByVal sender As Object, ByVal Direction As Integer)

        ' Incremented before the password check, so wheel steps that the check rejects are counted
        ' too.
        EVAL_cnt_Graph += 1

        ' Leaves without changing anything when Handle_Password returns False for the
        ' Verify_if_RC_on check.
        If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then Exit Sub   '************* Passwort************************

        Dim InOrChNr As Integer
        Dim senderName As String

        ' SetInCh must run first: the next line reads Global_2_InputOrChannel_Nr, and that value
        ' is the index into every Main_Graph_AoA array below.
        SetInCh(CType(sender, MyButton).Name, False)
        InOrChNr = CType(Global_2_InputOrChannel_Nr, Integer)
        senderName = sender.name

        ' The markers are tested in order and the first match wins. "Delay_In" and "Delay_Ch" both
        ' contain "Delay_", so a new marker must not be a substring of one tested earlier.
        If senderName.Contains("Delay_In") Then
            ' Input and channel delays go to different editors, and Input_Or_Channel_e tells each
            ' editor which kind of array entry it receives.
            SW_In_Delay.P_UserC_Delay.Inc_Dec_Value(Direction, Main_Graph_AoA.Array_In_Delay_(InOrChNr), Input_Or_Channel_e.e_Input)
        ElseIf senderName.Contains("Delay_Ch") Then
            SW_Ch_Delay.P_UserC_Delay.Inc_Dec_Value(Direction, Main_Graph_AoA.Array_Ch_Delay____(InOrChNr), Input_Or_Channel_e.e_Channel)
        ElseIf senderName.Contains("GainDB_Ch") Then
            ' Gain, mute and phase share one array entry per channel, and one wheel step changes
            ' that entry through the gain editor.
            SW_Ch_Gain_Mute_Phase.P_UserC_Gain_Mute_Phase.Inc_Dec_Value(Direction, Main_Graph_AoA.Array_Ch_GainPhase(InOrChNr))
        ElseIf senderName.Contains("Limiter_Ch") Then
            SW_Ch_Limiter.P_UserC_Limiter.Inc_Dec_Value(Direction, Main_Graph_AoA.Array_Ch_Limiter__(InOrChNr))
        ElseIf senderName.Contains("LPF_Ch") Then
            ' The low-pass cut-off is filter slot 6 of the channel's EQ filter set; the editor
            ' steps its Fc____Single and shows the new value in the TB_Fc box it is given.
            With Main_Graph_AoA.Array_Ch_EQ_Filter(InOrChNr).P_Class_Single_Filter(6)
                SW_Ch_LPF.P_UserC_Filter.IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(Direction, .Fc____Single, SW_Ch_LPF.P_UserC_Filter.TB_Fc)
            End With
        ElseIf senderName.Contains("HPF_Ch") Then
            ' The high-pass cut-off is slot 7 of the same filter set; a different index would step
            ' another filter of that channel.
            With Main_Graph_AoA.Array_Ch_EQ_Filter(InOrChNr).P_Class_Single_Filter(7)
                SW_Ch_HPF.P_UserC_Filter.IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(Direction, .Fc____Single, SW_Ch_HPF.P_UserC_Filter.TB_Fc)
            End With
        End If

    End Sub

    Private Sub B_MouseWheel(sender As Object, e As MouseEventArgs) Handles _
    B_GainDB_Ch_02.MouseWheel, B_GainDB_Ch_03.MouseWheel, B_GainDB_Ch_04.MouseWheel, B_GainDB_Ch_01.MouseWheel,
    B_Limiter_Ch_02.MouseWheel, B_Limiter_Ch_03.MouseWheel, B_Limiter_Ch_04.MouseWheel, B_Limiter_Ch_01.MouseWheel,
    B_LPF_Ch_02.MouseWheel, B_LPF_Ch_03.MouseWheel, B_LPF_Ch_04.MouseWheel, B_LPF_Ch_01.MouseWheel,
    B_HPF_Ch_02.MouseWheel, B_HPF_Ch_03.MouseWheel, B_HPF_Ch_04.MouseWheel, B_HPF_Ch_01.MouseWheel,
    B_Delay_Ch_02.MouseWheel, B_Delay_Ch_01.MouseWheel, B_Delay_Ch_03.MouseWheel, B_Delay_Ch_04.MouseWheel,
    B_GainDB_Ch_08.MouseWheel, B_GainDB_Ch_07.MouseWheel, B_GainDB_Ch_06.MouseWheel, B_GainDB_Ch_05.MouseWheel,
    B_Limiter_Ch_08.MouseWheel, B_Limiter_Ch_07.MouseWheel, B_Limiter_Ch_06.MouseWheel, B_Limiter_Ch_05.MouseWheel,
    B_LPF_Ch_08.MouseWheel, B_LPF_Ch_07.MouseWheel, B_LPF_Ch_06.MouseWheel, B_LPF_Ch_05.MouseWheel,
    B_HPF_Ch_08.MouseWheel, B_HPF_Ch_07.MouseWheel, B_HPF_Ch_06.MouseWheel, B_HPF_Ch_05.MouseWheel,
    B_Delay_Ch_08.MouseWheel, B_Delay_Ch_07.MouseWheel, B_Delay_Ch_06.MouseWheel, B_Delay_Ch_05.MouseWheel,
    B_Delay_In_02.MouseWheel, B_Delay_In_03.MouseWheel, B_Delay_In_04.MouseWheel, B_Delay_In_01.MouseWheel,
    B_Delay_In_06.MouseWheel, B_Delay_In_07.MouseWheel, B_Delay_In_08.MouseWheel, B_Delay_In_05.MouseWheel

    End Sub

    Private Sub B_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    B_GainDB_Ch_04.MouseEnter, B_GainDB_Ch_02.MouseEnter, B_GainDB_Ch_03.MouseEnter, B_GainDB_Ch_01.MouseEnter,
    B_Limiter_Ch_02.MouseEnter, B_Limiter_Ch_03.MouseEnter, B_Limiter_Ch_04.MouseEnter, B_Limiter_Ch_01.MouseEnter,
    B_LPF_Ch_02.MouseEnter, B_LPF_Ch_03.MouseEnter, B_LPF_Ch_04.MouseEnter, B_LPF_Ch_01.MouseEnter,
    B_HPF_Ch_02.MouseEnter, B_HPF_Ch_03.MouseEnter, B_HPF_Ch_04.MouseEnter, B_HPF_Ch_01.MouseEnter,
    B_Delay_Ch_02.MouseEnter, B_Delay_Ch_03.MouseEnter, B_Delay_Ch_04.MouseEnter, B_Delay_Ch_01.MouseEnter,
    B_GainDB_Ch_08.MouseEnter, B_GainDB_Ch_07.MouseEnter, B_GainDB_Ch_06.MouseEnter, B_GainDB_Ch_05.MouseEnter,
    B_Limiter_Ch_08.MouseEnter, B_Limiter_Ch_07.MouseEnter, B_Limiter_Ch_06.MouseEnter, B_Limiter_Ch_05.MouseEnter,
    B_LPF_Ch_08.MouseEnter, B_LPF_Ch_07.MouseEnter, B_LPF_Ch_06.MouseEnter, B_LPF_Ch_05.MouseEnter,
    B_HPF_Ch_08.MouseEnter, B_HPF_Ch_07.MouseEnter, B_HPF_Ch_06.MouseEnter, B_HPF_Ch_05.MouseEnter,
    B_Delay_Ch_08.MouseEnter, B_Delay_Ch_07.MouseEnter, B_Delay_Ch_06.MouseEnter, B_Delay_Ch_05.MouseEnter,
    B_Delay_In_02.MouseEnter, B_Delay_In_03.MouseEnter, B_Delay_In_04.MouseEnter, B_Delay_In_01.MouseEnter,
    B_Delay_In_06.MouseEnter, B_Delay_In_07.MouseEnter, B_Delay_In_08.MouseEnter, B_Delay_In_05.MouseEnter
    End Sub

    Private Sub UC_Overview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
    End Sub

    ''' <summary>
    ''' Tells whether number InOrChNr is marked in the global input or channel link mask, where bit
    ''' InOrChNr - 1 stands for number InOrChNr. A number equal to SenderNr gives False, and a
    ''' TabType other than e_In or e_Ch falls through to the default False. Example:
    ''' Global_Ch_LinkBits = 10 (bits 1 and 3) gives True for channels 2 and 4 and False for 1 and
    ''' 3.
    ''' </summary>
    Private Function IsChInLink(InOrChNr As Byte, SenderNr As Byte, TabType As IoC_te) As Boolean

        Select Case TabType
            Case IoC_te.e_In
                If InOrChNr = SenderNr Then Return False
                ' Subtraction binds tighter than the shift, so this tests 1 << (InOrChNr - 1), and
                ' number 1 maps to bit 0.
                If (Global_In_LinkBits And 1 << InOrChNr - 1) <> 0 Then Return True
            Case IoC_te.e_Ch
                If InOrChNr = SenderNr Then Return False
                If (Global_Ch_LinkBits And 1 << InOrChNr - 1) <> 0 Then Return True
        End Select

    End Function

    ''' <summary>
    ''' Stores the kind and number in KW_Kontext, then presets its check boxes from the link masks.
    ''' A linked FromNr marks its link partners for both clearing and copying, while an unlinked one
    ''' marks only itself for clearing. Both paths enable B_Copy_Unit and B_Copy_IoC.
    ''' </summary>
    Private Sub Prepare_Kontext(IoC As IoC_te, IoCNr As IoC_Nr_te)
        KW_Kontext.IoC = IoC
        KW_Kontext.IoCNr = IoCNr


        ' The overview named "MyOVerView1" and a mono box (FromNr a pair such as 12) only store IoC
        ' and IoCNr in the dialog; no check boxes are preset for them.
        If SName <> "MyOVerView1" And FromNr <= 8 Then
            '*****************Wenn der angeklickte Kanal einen Link hat, wird er in allen rechtsstehenden Check_Boxes angezeigt!!!
            If IsChInLink(FromNr, 0, IoC) Then
                ' Reached only when FromNr's own link bit is set; the preceding test passes 0 as
                ' the sender, which no valid number equals. The numeric value of IoCNr bounds the
                ' scan. Example: FromNr 2, Global_Ch_LinkBits = 10 and a bound of 4 check only box
                ' 4 and add 8 to CopyToNumbers.
                For Index As Integer = 1 To CType(IoCNr, Byte)  'Ch8 soll den Ch4 anzeigen
                    ' Passing FromNr as the sender skips the clicked number itself, so only its
                    ' partners are marked.
                    If IsChInLink(CByte(Index), FromNr, IoC) Then   'ist Ch_Index in LinkBits? oder ist Ch4 in LinBits?
                        ' Bit Index - 1 marks partner Index as a copy target, matching the bit
                        ' layout that IsChInLink reads.
                        CopyToNumbers = CByte(CopyToNumbers Or 1 << (Index - 1))
                        KW_Kontext.CB_Clear(Index).Checked = True
                        KW_Kontext.CB_Copy(Index).Checked = True
                    End If
                Next

                ' Copy buttons are enabled only here and in the unlinked branch, so they stay as
                ' they were for "MyOVerView1" or a FromNr above 8.
                KW_Kontext.B_Copy_Unit.Enabled = True
                KW_Kontext.B_Copy_IoC.Enabled = True
            Else
                ' Unlinked case: only the clicked number is marked for clearing, e.g. FromNr 8
                ' gives 1 << 7 = 128, the top bit a Byte can hold.
                ClearNumbers = 1 << FromNr - 1
                KW_Kontext.CB_Clear(FromNr).Checked = True
                KW_Kontext.B_Copy_Unit.Enabled = True
                KW_Kontext.B_Copy_IoC.Enabled = True
            End If
        End If
    End Sub

End Class
