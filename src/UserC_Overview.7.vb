' Lets the user copy or clear processing settings of inputs and channels from a right-click
' context window, rename the input and channel labels, and register filter and gain hover markers.
' B_MouseDown reads the clicked control's name to fill shared state: the element kind, the sender
' name, the source number FromNr and the count IoCNr. It then styles and opens KW_Kontext.
' KW_Kontext later calls back into Kontext_Event, which reads that same state. So a right-click
' must always come before the callback. Every change is made in Preset(0) and then pushed out,
' recorded for undo and redrawn.
Imports LANREVIO.A_Communication
Imports LANREVIO.A_Seuerelemente

Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Which processing block (EQ, HPF, Delay and so on) the last right-click chose; Kontext_Event
    ''' reads it to pick the clear or copy routine. It keeps its old value when a name matches no
    ''' block.
    ''' </summary>
    Private MyElement As Param_Handler_te
    ''' <summary>
    ''' Name of the control last right-clicked, later passed to SetInCh by Kontext_Event.
    ''' </summary>
    Private MySender As String

    ''' <summary>
    ''' One handler serves every block button, the mono boxes and the control itself. All of them
    ''' update FromNr and SName, but only a right-click configures and opens the context window. The
    ''' numbered boxes CB_Copy and CB_Clear are indexed 1 to 8, one per input or channel.
    ''' </summary>
    Private Sub B_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
   B_GainDB_Ch_01.MouseDown, B_GainDB_Ch_02.MouseDown, B_GainDB_Ch_03.MouseDown, B_GainDB_Ch_04.MouseDown,
       B_EQOnOff_Ch_01.MouseDown, B_LimiterOnOff_Ch_01.MouseDown, B_Limiter_Ch_01.MouseDown, B_LPF_Ch_01.MouseDown, B_HPF_Ch_01.MouseDown,
       B_Delay_Ch_01.MouseDown, B_Delay_In_01.MouseDown,
       B_EQOnOff_In_01.MouseDown, B_Delay_In_04.MouseDown, B_EQOnOff_In_04.MouseDown, B_EQOnOff_In_03.MouseDown,
   B_Delay_In_03.MouseDown, B_EQOnOff_In_02.MouseDown, B_Delay_In_02.MouseDown,
       B_DelayOnOff_Ch_01.MouseDown, B_DelayOnOff_In_01.MouseDown, B_DelayOnOff_In_02.MouseDown, B_DelayOnOff_In_03.MouseDown, B_DelayOnOff_In_04.MouseDown,
       B_EQOnOff_Ch_02.MouseDown, B_LimiterOnOff_Ch_02.MouseDown, B_Limiter_Ch_02.MouseDown, B_LPF_Ch_02.MouseDown, B_HPF_Ch_02.MouseDown, B_Delay_Ch_02.MouseDown, B_DelayOnOff_Ch_02.MouseDown,
       B_Delay_Ch_03.MouseDown, B_HPF_Ch_03.MouseDown, B_DelayOnOff_Ch_03.MouseDown, B_Limiter_Ch_03.MouseDown, B_LimiterOnOff_Ch_03.MouseDown, B_EQOnOff_Ch_03.MouseDown, B_LPF_Ch_03.MouseDown,
       B_HPF_Ch_04.MouseDown, B_DelayOnOff_Ch_04.MouseDown, B_Limiter_Ch_04.MouseDown, B_Delay_Ch_04.MouseDown, B_LimiterOnOff_Ch_04.MouseDown, B_EQOnOff_Ch_04.MouseDown,
       B_LPFOnOff_Ch_01.MouseDown, B_LPFOnOff_Ch_02.MouseDown, B_LPFOnOff_Ch_03.MouseDown, B_LPFOnOff_Ch_04.MouseDown,
       B_HPFOnOff_Ch_01.MouseDown, B_HPFOnOff_Ch_02.MouseDown, B_HPFOnOff_Ch_03.MouseDown, B_HPFOnOff_Ch_04.MouseDown,
       B_EQ_Ch_01.MouseDown, B_EQ_Ch_04.MouseDown, B_EQ_Ch_02.MouseDown, B_EQ_Ch_03.MouseDown,
       B_EQ_In_01.MouseDown, B_EQ_In_02.MouseDown, B_EQ_In_03.MouseDown, B_EQ_In_04.MouseDown,
       B_Routing_Ch_01.MouseDown, B_Routing_Ch_02.MouseDown, B_Routing_Ch_03.MouseDown, B_Routing_Ch_04.MouseDown,
       CB_Mono12.MouseDown, CB_Mono34.MouseDown, B_Routing_Ch_08.MouseDown, B_Routing_Ch_07.MouseDown, B_Routing_Ch_06.MouseDown, B_Routing_Ch_05.MouseDown, B_EQ_In_08.MouseDown, B_EQ_In_07.MouseDown, B_EQ_In_06.MouseDown, B_EQ_In_05.MouseDown, B_EQ_Ch_08.MouseDown, B_EQ_Ch_07.MouseDown, B_EQ_Ch_06.MouseDown, B_EQ_Ch_05.MouseDown, B_HPFOnOff_Ch_05.MouseDown, B_HPFOnOff_Ch_06.MouseDown, B_HPFOnOff_Ch_07.MouseDown, B_HPFOnOff_Ch_08.MouseDown,
       B_LPFOnOff_Ch_05.MouseDown, B_LPFOnOff_Ch_06.MouseDown, B_LPFOnOff_Ch_07.MouseDown, B_LPFOnOff_Ch_08.MouseDown,
       B_LPF_Ch_08.MouseDown, B_EQOnOff_Ch_08.MouseDown, B_HPF_Ch_08.MouseDown, B_LimiterOnOff_Ch_08.MouseDown, B_DelayOnOff_Ch_08.MouseDown, B_Delay_Ch_08.MouseDown, B_Limiter_Ch_08.MouseDown,
       B_LPF_Ch_07.MouseDown, B_EQOnOff_Ch_07.MouseDown, B_LimiterOnOff_Ch_07.MouseDown, B_Delay_Ch_07.MouseDown, B_DelayOnOff_Ch_07.MouseDown, B_HPF_Ch_07.MouseDown,
       B_LPF_Ch_06.MouseDown, B_EQOnOff_Ch_06.MouseDown, B_LimiterOnOff_Ch_06.MouseDown, B_Limiter_Ch_06.MouseDown, B_DelayOnOff_Ch_06.MouseDown, B_HPF_Ch_06.MouseDown, B_Delay_Ch_06.MouseDown,
       B_DelayOnOff_In_08.MouseDown, B_DelayOnOff_In_07.MouseDown, B_DelayOnOff_In_06.MouseDown, CB_Mono78.MouseDown, CB_Mono56.MouseDown,
       B_DelayOnOff_In_05.MouseDown, B_DelayOnOff_Ch_05.MouseDown, B_Delay_In_06.MouseDown, B_EQOnOff_In_06.MouseDown,
       B_Delay_In_07.MouseDown, B_EQOnOff_In_07.MouseDown, B_Delay_In_08.MouseDown, B_EQOnOff_In_08.MouseDown, B_EQOnOff_In_05.MouseDown, B_Delay_In_05.MouseDown, B_Delay_Ch_05.MouseDown, B_HPF_Ch_05.MouseDown, B_LPF_Ch_05.MouseDown,
       B_Limiter_Ch_05.MouseDown, B_LimiterOnOff_Ch_05.MouseDown, B_EQOnOff_Ch_05.MouseDown,
       B_GainDB_Ch_08.MouseDown, B_GainDB_Ch_07.MouseDown, B_GainDB_Ch_06.MouseDown, B_GainDB_Ch_05.MouseDown,
       B_Limiter_Ch_07.MouseDown, B_LPF_Ch_04.MouseDown,
       Me.MouseDown

        Dim Element As String = ""
        Dim InOrCh As String = ""
        ' The copy-target count is reset on every press, whichever mouse button is used.
        CopyToNumbers = 0
        ' A press on the control's own background carries the control's name, which has no numeric
        ' suffix, so FromNr is forced to 1. Every other name ends in a two-digit number, for
        ' example "B_EQ_Ch_03" gives 3. For "CB_Mono56" it gives 56, which lies outside the 1 to 8
        ' box range.
        If sender.name = "UC_Overview1" Then
            FromNr = 1
        Else
            FromNr = Convert.ToByte(Strings.Right(sender.name, 2))
        End If
        SName = sender.name
        Dim IoC As A_Communication.IoC_te
        ' This reads the static Control.MouseButtons state at the moment of the event, not
        ' e.Button.
        If MouseButtons = Windows.Forms.MouseButtons.Right Then

            MySender = sender.name

            ' Every copy and clear box is put back to unchecked, enabled and the default colours
            ' before the branch below applies its own colour scheme. Without this, state from the
            ' previous opening would carry over.
            For n = 1 To 8
                KW_Kontext.CB_Copy(n).FlatAppearance.BorderSize = 0
                KW_Kontext.CB_Clear(n).FlatAppearance.BorderSize = 0
                KW_Kontext.CB_Copy(n).Checked = False
                KW_Kontext.CB_Clear(n).Checked = False
                KW_Kontext.CB_Copy(n).Enabled = True
                KW_Kontext.CB_Clear(n).Enabled = True
                KW_Kontext.CB_Copy(n).My_Enabled = True
                KW_Kontext.CB_Clear(n).My_Enabled = True

                KW_Kontext.CB_Copy(n).My_UnChecked_BackColor = Dark_37_Background
                KW_Kontext.CB_Clear(n).My_UnChecked_BackColor = Dark_37_Background

                KW_Kontext.CB_Copy(n).My_Checked_ForeColor = Color.White
                KW_Kontext.CB_Clear(n).My_Checked_ForeColor = Color.White
            Next

            ' Input names are tested before channel names. Names that contain neither "_In" nor
            ' "_Ch", such as the mono boxes or the control itself, fall through to the last
            ' branch.
            If InStr(sender.name, "_In") <> 0 Then
                For n = 1 To 8

                    KW_Kontext.CB_Copy(n).My_Checked_BackColor = Color_Goldenrod
                    KW_Kontext.CB_Clear(n).My_Checked_BackColor = Color_Goldenrod

                    KW_Kontext.CB_Copy(n).My_Disabled_Checked_BackColor = Get_Color_with_Factor(0.6, Color_Goldenrod)
                    KW_Kontext.CB_Copy(n).Set_Color()
                    KW_Kontext.CB_Clear(n).Set_Color()
                Next

                InOrCh = "Input"
                IoC = IoC_te.e_In
                IoCNr = G_NrOfAvailableInputs
                ' Substring tests map on/off buttons to their block, so "B_EQOnOff_In_02" and
                ' "B_EQ_In_02" both select the input EQ.
                If InStr(sender.name, "_EQ") <> 0 Then
                    MyElement = Param_Handler_te.e_In_EQ
                    Element = "EQ"
                ElseIf InStr(sender.name, "_Delay") <> 0 Then
                    MyElement = Param_Handler_te.e_In_Delay
                    Element = "Delay"
                End If
                ' The box of the clicked entry is locked, checked and bordered, marking the source
                ' that the copy routines receive as FromNr.
                KW_Kontext.CB_Copy(FromNr).My_Enabled = False
                KW_Kontext.CB_Copy(FromNr).FlatAppearance.BorderSize = 1
                KW_Kontext.CB_Copy(FromNr).Checked = True

            ElseIf InStr(sender.name, "_Ch") <> 0 Then

                For n = 1 To 8

                    KW_Kontext.CB_Copy(n).My_Checked_BackColor = Color_OliveDrab
                    KW_Kontext.CB_Clear(n).My_Checked_BackColor = Color_OliveDrab

                    KW_Kontext.CB_Copy(n).My_Disabled_Checked_BackColor = Get_Color_with_Factor(0.6, Color_OliveDrab)
                    KW_Kontext.CB_Copy(n).Set_Color()
                    KW_Kontext.CB_Clear(n).Set_Color()
                Next

                InOrCh = "Channel"
                IoC = IoC_te.e_Ch
                IoCNr = G_NrOfAvailableChannels

                ' The order of these tests matters only where one name contains two keys. "_Gain"
                ' matches "B_GainDB_...", and "_Delay" also matches the DelayOnOff buttons.
                If InStr(sender.name, "_EQ") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_EQ
                    Element = "EQ"
                ElseIf InStr(sender.name, "_HPF") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_HPF
                    Element = "HPF"
                ElseIf InStr(sender.name, "_LPF") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_LPF
                    Element = "LPF"
                ElseIf InStr(sender.name, "_Gain") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_Gain
                    Element = "Gain"
                ElseIf InStr(sender.name, "_Delay") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_Delay
                    Element = "Delay"
                ElseIf InStr(sender.name, "_Limiter") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_Limiter
                    Element = "Limiter"
                ElseIf InStr(sender.name, "_Routing") <> 0 Then
                    MyElement = Param_Handler_te.e_Ch_Routing
                    Element = "Routing"
                End If

                KW_Kontext.CB_Copy(FromNr).My_Enabled = False
                KW_Kontext.CB_Copy(FromNr).FlatAppearance.BorderSize = 1
                KW_Kontext.CB_Copy(FromNr).Checked = True
            Else
                ' For names without an input or channel marker, all boxes and the unit and channel
                ' buttons are disabled. Element and InOrCh stay empty, so the button captions
                ' become just "Copy " or "Clear ".
                For n = 1 To 8
                    KW_Kontext.CB_Copy(n).Enabled = False
                    KW_Kontext.CB_Clear(n).Enabled = False

                    KW_Kontext.CB_Copy(n).My_Checked_BackColor = Color.DarkGray
                    KW_Kontext.CB_Clear(n).My_Checked_BackColor = Color.DarkGray

                    KW_Kontext.CB_Copy(n).My_Checked_ForeColor = Color.DarkGray
                    KW_Kontext.CB_Clear(n).My_Checked_ForeColor = Color.DarkGray
                    KW_Kontext.CB_Copy(n).Set_Color()
                    KW_Kontext.CB_Clear(n).Set_Color()
                Next
                KW_Kontext.B_Clear_Unit.Enabled = False
                KW_Kontext.B_Clear_Channel.Enabled = False
                KW_Kontext.B_Copy_Unit.Enabled = False
                KW_Kontext.B_Copy_IoC.Enabled = False
            End If
            ' This runs after every branch, so the unit-copy button is disabled whenever the
            ' window opens from here.
            KW_Kontext.B_Copy_Unit.Enabled = False
            KW_Kontext.B_Copy_Unit.Text = "Copy " & Element
            KW_Kontext.B_Copy_IoC.Text = "Copy " & InOrCh

            ' The mono boxes are excluded because their FromNr (12, 34, 56 or 78) would index past
            ' the eight clear boxes. For all other senders, the clicked entry is pre-selected for
            ' clearing.
            If InStr(sender.name, "CB_Mono") = 0 Then KW_Kontext.CB_Clear(FromNr).Checked = True
            KW_Kontext.B_Clear_Unit.Text = "Clear " & Element
            KW_Kontext.B_Clear_Channel.Text = "Clear " & InOrCh

            ' IoC and IoCNr tell the context window whether to list inputs or channels and how
            ' many, matching the limit that Kontext_Event loops to.
            Prepare_Kontext(IoC, IoCNr)
            KW_Kontext.Refresh()

            KW_Kontext.Open()
        End If
    End Sub

    ''' <summary>
    ''' Builds the default label from a control name. A "B_In" prefix gives "Input " plus the last
    ''' character, so "B_Input_In_05" gives "Input 5". Otherwise the last digit is shifted by 16 in
    ''' character code, so "3" (51) becomes 67, "C", giving "Channel C". Only the final character is
    ''' used, so the mapping holds for suffixes 1 to 9.
    ''' </summary>
    Private Function Convert_NameToString(ByVal value As String) As String
        If Strings.Left(value, 4) = "B_In" Then
            Return "Input " & Strings.Right(value, 1)
        Else
            Return "Channel " & Chr(Asc(Strings.Right(value, 1)) + 16)
        End If
    End Function

    ''' <summary>
    ''' Sets a label and adapts its layout. When the text is at least as wide as the box in its
    ''' font, the full name goes into a tooltip and the text is left-aligned. Otherwise the tooltip
    ''' is cleared and the text centred.
    ''' </summary>
    Public Sub Set_InputOrChannel_Text(ByVal InputOrChannel_CB_l As MyCheckBox, name As String)
        InputOrChannel_CB_l.My_Text = name

        If TextRenderer.MeasureText(name, InputOrChannel_CB_l.Font).Width >= InputOrChannel_CB_l.Size.Width Then
            ToolTip1.SetToolTip(InputOrChannel_CB_l, name)
            InputOrChannel_CB_l.TextAlign = ContentAlignment.MiddleLeft
        Else
            ToolTip1.SetToolTip(InputOrChannel_CB_l, "")
            InputOrChannel_CB_l.TextAlign = ContentAlignment.MiddleCenter
        End If

    End Sub

    ''' <summary>
    ''' Applies a rename action to InputOrChannel_CB, or resets all sixteen labels. The reset-all
    ''' names match what Convert_NameToString yields for each control.
    ''' </summary>
    Public Sub Rename_Event(ByVal MyEvent As KW_Rename_not_used.eKontextEvent)

        Dim Was_Wird_Umbenannt As String
        Dim Akt_Name = InputOrChannel_CB.Name

        Select Case MyEvent

            Case KW_Rename_not_used.eKontextEvent.eRename

                ' The dialog header names the default label of the control, while the edit box
                ' starts with its current text. The new text is applied only when the dialog
                ' returns OK.
                Was_Wird_Umbenannt = Convert_NameToString(InputOrChannel_CB.Name)
                myDialog_ChangeName.Form_Header_Text = "Change Name of " & Was_Wird_Umbenannt
                myDialog_ChangeName.NewRENBELIXName.Text = InputOrChannel_CB.My_Text
                If myDialog_ChangeName.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Set_InputOrChannel_Text(InputOrChannel_CB, myDialog_ChangeName.NewRENBELIXName.Text)

            Case KW_Rename_not_used.eKontextEvent.eResetName
                Set_InputOrChannel_Text(InputOrChannel_CB, Convert_NameToString(InputOrChannel_CB.Name))

            Case KW_Rename_not_used.eKontextEvent.eResetAll
                Set_InputOrChannel_Text(B_Input_In_01, "Input 1")
                Set_InputOrChannel_Text(B_Input_In_02, "Input 2")
                Set_InputOrChannel_Text(B_Input_In_03, "Input 3")
                Set_InputOrChannel_Text(B_Input_In_04, "Input 4")
                Set_InputOrChannel_Text(B_Input_In_05, "Input 5")
                Set_InputOrChannel_Text(B_Input_In_06, "Input 6")
                Set_InputOrChannel_Text(B_Input_In_07, "Input 7")
                Set_InputOrChannel_Text(B_Input_In_08, "Input 8")
                Set_InputOrChannel_Text(B_Channel_Ch_01, "Channel A")
                Set_InputOrChannel_Text(B_Channel_Ch_02, "Channel B")
                Set_InputOrChannel_Text(B_Channel_Ch_03, "Channel C")
                Set_InputOrChannel_Text(B_Channel_Ch_04, "Channel D")
                Set_InputOrChannel_Text(B_Channel_Ch_05, "Channel E")
                Set_InputOrChannel_Text(B_Channel_Ch_06, "Channel F")
                Set_InputOrChannel_Text(B_Channel_Ch_07, "Channel G")
                Set_InputOrChannel_Text(B_Channel_Ch_08, "Channel H")

        End Select

    End Sub

    ''' <summary>
    ''' Carries out the action chosen in KW_Kontext, using MyElement, MySender, FromNr and IoCNr
    ''' from the last right-click. Each entry's bit in BitsClear or BitsCopy is bit Index-1. For
    ''' example, a mask of 5 (binary 101) selects entries 1 and 3. The shift binds tighter than And,
    ''' and a non-zero result counts as True.
    ''' </summary>
    Public Sub Kontext_Event(ByVal MyEvent As KW_Kontext.eKontextEvent)
        Dim IoC As A_Communication.IoC_te = KW_Kontext.IoC

        ' If Handle_Password returns False, the method exits here, before anything in Preset(0)
        ' changes.
        If Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then Exit Sub

        ' Clear-all is not tied to a single input or channel, so only the other actions pass the
        ' sender to SetInCh.
        If MyEvent <> KW_Kontext.eKontextEvent.eClear_All_Settings Then SetInCh(MySender, False)

        Select Case MyEvent

            Case KW_Kontext.eKontextEvent.eClear_Unit
                Select Case IoC
                    Case IoC_te.e_In
                        For Index = 1 To IoCNr
                            If KW_Kontext.BitsClear And 1 << (Index - 1) Then
                                Select Case MyElement
                                    Case Param_Handler_te.e_In_EQ
                                        ' Clearing one block resets only that block of each
                                        ' selected entry to its defaults in Preset(0).
                                        In_EQ_Default(Preset(0), Index)
                                    Case Param_Handler_te.e_In_Delay
                                        In_Delay_Default(Preset(0), Index)

                                End Select
                            End If
                        Next
                    Case IoC_te.e_Ch
                        For Index = 1 To IoCNr
                            If KW_Kontext.BitsClear And 1 << (Index - 1) Then
                                Select Case MyElement
                                    Case Param_Handler_te.e_Ch_HPF
                                        ' HPF, LPF, routing and whole-channel defaults also
                                        ' receive the available input and channel counts, unlike
                                        ' the other block defaults.
                                        Ch_HPF_Default(Preset(0), G_NrOfAvailableInputs, G_NrOfAvailableChannels, Index)
                                    Case Param_Handler_te.e_Ch_LPF
                                        Ch_LPF_Default(Preset(0), G_NrOfAvailableInputs, G_NrOfAvailableChannels, Index)
                                    Case Param_Handler_te.e_Ch_EQ
                                        Ch_EQ_Default(Preset(0), Index)
                                    Case Param_Handler_te.e_Ch_Limiter
                                        Ch_Limiter_Default(Preset(0), Index, False)
                                    Case Param_Handler_te.e_Ch_Delay
                                        Ch_Delay_Default(Preset(0), Index)
                                    Case Param_Handler_te.e_Ch_Routing
                                        Ch_Routing_Default(Preset(0), G_NrOfAvailableInputs, G_NrOfAvailableChannels, Index)
                                    ' Gain and phase share one default routine. The mouse-down
                                    ' handler never sets e_Ch_Phase, but it is handled here all
                                    ' the same.
                                    Case Param_Handler_te.e_Ch_Gain, Param_Handler_te.e_Ch_Phase
                                        Ch_MuteGainPhase_Default(Preset(0), Index, False)

                                End Select
                            End If
                        Next
                End Select

            ' Resets every block of each selected input or channel in one step.
            Case KW_Kontext.eKontextEvent.eClear_InputOrChannel
                For index = 1 To IoCNr
                    If KW_Kontext.BitsClear And 1 << (index - 1) Then
                        Select Case IoC
                            Case IoC_te.e_In
                                In_Default(Preset(0), index)
                            Case IoC_te.e_Ch
                                Ch_Default(Preset(0), G_NrOfAvailableInputs, G_NrOfAvailableChannels, index, False)
                        End Select
                    End If
                Next


            ' Each selected entry is passed together with FromNr, the entry whose copy box was
            ' locked when the window opened. Source and target both lie in Preset(0).
            Case KW_Kontext.eKontextEvent.eCopy_Unit
                For Index = 1 To IoCNr
                    If KW_Kontext.BitsCopy And 1 << (Index - 1) Then
                        Select Case IoC
                            Case IoC_te.e_In
                                Select Case MyElement
                                    Case Param_Handler_te.e_In_EQ
                                        CopyInputEQ(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_In_Delay
                                        CopyInputDelay(Preset(0), Preset(0), Index, FromNr)
                                End Select
                            Case IoC_te.e_Ch
                                Select Case MyElement
                                    Case Param_Handler_te.e_Ch_EQ
                                        CopyChannelEQ(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_Ch_HPF
                                        CopyChannelHPF(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_Ch_LPF
                                        CopyChannelLPF(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_Ch_Gain, Param_Handler_te.e_Ch_Phase
                                        CopyChannelGainPhase(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_Ch_Delay
                                        CopyChannelDelay(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_Ch_Limiter
                                        CopyChannelLimiter(Preset(0), Preset(0), Index, FromNr)
                                    Case Param_Handler_te.e_Ch_Routing
                                        CopyChannelRouting(Preset(0), Preset(0), Index, FromNr)
                                End Select
                        End Select
                    End If
                Next

            Case KW_Kontext.eKontextEvent.eCopy_InputOrChannel
                For Index = 1 To IoCNr
                    If KW_Kontext.BitsCopy And 1 << (Index - 1) Then
                        Select Case IoC
                            Case IoC_te.e_In
                                CopyInput(Preset(0), Preset(0), Index, FromNr)
                            Case IoC_te.e_Ch
                                CopyChannel(Preset(0), Preset(0), Index, FromNr)
                        End Select
                    End If
                Next

            Case KW_Kontext.eKontextEvent.eClear_All_Settings
                Dim D_Result As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.OK
                ' Confirmation is asked only when the working preset is marked modified. Otherwise
                ' the result stays OK and the reset proceeds without a prompt.
                If WorkingPresetModified_F Then D_Result = myDialog_Info.MyMsgBox("Do you want to clear the Settings?", MsgBoxStyle.OkCancel, "Clear all Settings", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
                If D_Result = DialogResult.OK Then
                    ' The default preset is rebuilt before the modified flag is cleared, so the
                    ' status and preset-name fields reflect a fresh state.
                    Init__Default_Preset()
                    Clear_SettingsModified_F()
                    RC1.Do_Fire_in_View_CheckChanged = False : RC1.Do_Fire_in_View_CheckChanged = True
                    RC1.TSS_Global_Status.Text = "Reset Settings done"
                    RC1.TSS_PresetName.Text = ""
                End If
        End Select

        ' These steps run after every action that passed the password check, including a cancelled
        ' clear-all. In order: the preset is sent, the main graph reloaded from Preset(0), an undo
        ' step added, and the views refreshed.
        If_RCon_SendPreset0toDSCandCallPCH("Reset Settings ...", W_RC1_Funktionen.e_SetPowerOnPreset.e_DoNotSet_PowerOn)
        Preset_to_Array__fix_to_Main_Graph(0)
        AddPresetToUndo(A_Undo.eUndoPosition.eNext)
        RC1.TSS_Global_Status.Text = G_StatusText

        My_Refresh_Overview(True)
        Refresh()
        Reopen_Small_Windows("all")
    End Sub

    ''' <summary>
    ''' Registers a hover marker for the HPF, LPF or gain button of the channel shown in the main
    ''' graph; buttons of other channels are ignored. The two-digit name suffix is converted
    ''' implicitly to a byte.
    ''' </summary>
    Private Sub Handle_XOver_Marker_leave_enter(ByVal sender As Object, _Event As A_MouseMove_Handler.Event_e)

        Dim Nr As Byte = Strings.Right(sender.name, 2)
        ' On/off buttons register the filter type, while the other filter buttons register the
        ' corner frequency.
        Dim FPT As e_FPT = IIf(sender.name.contains("OnOff"), e_FPT.Type, e_FPT.Fc)

        If Nr = G_Main_ChNr Then
            If sender.name.Contains("HPF") Then
                ' A filter marker is registered only while that filter is switched on. The HPF
                ' uses filter set 7 and the LPF uses set 6. The gain marker has no such condition
                ' and uses index 0.
                If Preset(0).Ch(Nr).Filter_Set(7).Filter_OnOff Then Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_HPF_Overview, 7, _Event, FPT)
            ElseIf sender.name.Contains("LPF") Then
                If Preset(0).Ch(Nr).Filter_Set(6).Filter_OnOff Then Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_LPF_Overview, 6, _Event, FPT)
            ElseIf sender.name.Contains("GainDB") Then
                Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_Gain, 0, _Event, e_FPT.Gain_EQ)
            End If
        End If

    End Sub

End Class
