Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Public G_XOVER_is_active_F As Boolean ' For faster write access to the global flag
#Region "Declared variables"
    Dim In_Link_activated As Boolean
    Dim Ch_Link_activated As Boolean

    Dim OldChNr As Byte
    Dim OldFiNr As Byte
    Dim KeepLinkWindow_MouseInGraph As Boolean
    Dim Mouse_IoC_Old As IoC_te
    Dim Mouse_IoC_Changed As Boolean
    Dim Mouse_IoC_Nr As IoC_Nr_te
    Dim Mouse_IoC_Nr_Old As IoC_Nr_te
    Dim Mouse_IoC_Nr_Changed As Boolean
#End Region

#Region "Element_Mouse_Enter"
    Public Element_Name As String
    Public Element_Name_Old As String
    Public Element_Name_Changes As Boolean
    Public Element_Name_Full As String
    Public Mouse_ChNr As Integer
    Public Mouse_FiNr As Integer
    Public G_ChNr_not_in_current_XOVER_range As Boolean

    ''' <summary>
    ''' Returns the highlight rectangle for the column of the named control and writes X, W and
    ''' possibly H back to the caller. Net effect: X is 4 px left of the first button, and W is the
    ''' button widths plus 7. Buttons of 40 and 20 px at X 100 give X 96, W 67. Y is taken as given,
    ''' plus In_Y_Offset for inputs.
    ''' </summary>
    Private Function Link_Frame_get_X_and_Width(ByVal Name As String, ByRef W As Integer, ByRef H As Integer, ByRef X As Integer, ByRef Y As Integer) As Drawing.Rectangle
        ' Get the size of each input and channel field (widthes are not the same)

        Dim IncreaseHeight As Boolean
        ' Relies on case-sensitive matching: "Routing" holds only a lowercase "in", so its channel
        ' names fall through to the Else.
        If InStr(Name, "In") <> 0 Then
            If InStr(Name, "Delay") <> 0 Then
                If W_RC1_Funktionen.G_7_Seg_Version_with_Delay Then ' 7-Segment
                    X = B_Delay_In_01.Location.X - 5
                    W = B_Delay_In_01.Size.Width + 9
                Else
                    ' Graphic-Version (in delay mode or Aux-Link-Mode)
                    X = B_DelayOnOff_In_01.Location.X - 5
                    W = B_Delay_In_01.Size.Width + B_DelayOnOff_In_01.Size.Width + 9
                End If

            ElseIf InStr(Name, "EQ") <> 0 Then
                W = B_EQ_In_01.Size.Width + B_EQOnOff_In_01.Size.Width + 9
                X = B_EQOnOff_In_01.Location.X - 5
            End If
            Y += In_Y_Offset
        Else
            If InStr(Name, "Gain") <> 0 Then
                W = B_GainDB_Ch_01.Size.Width + 9
                X = B_GainDB_Ch_01.Left - 5

            ElseIf InStr(Name, "LPF") <> 0 Then
                IncreaseHeight = True
                ' In the Gain_Channel view the LPF/HPF frame spans the mute and gain buttons
                ' instead of the filter buttons.
                If G_Winkel_Parameter = e_FPT.Gain_Channel Then
                    W = B_MuteOnOff_In_01.Size.Width + B_GainDB_Ch_01.Size.Width + 9
                    X = B_MuteOnOff_In_01.Location.X - 5
                Else
                    W = B_LPF_Ch_01.Size.Width + B_LPFOnOff_Ch_01.Size.Width + 9
                    X = B_LPFOnOff_Ch_01.Location.X - 5
                End If

            ElseIf InStr(Name, "HPF") <> 0 Then
                IncreaseHeight = True
                If G_Winkel_Parameter = e_FPT.Gain_Channel Then
                    W = B_MuteOnOff_In_01.Size.Width + B_GainDB_Ch_01.Size.Width + 9
                    X = B_MuteOnOff_In_01.Location.X - 5
                Else
                    W = B_HPF_Ch_01.Size.Width + B_HPFOnOff_Ch_01.Size.Width + 9
                    X = B_HPFOnOff_Ch_01.Location.X - 5
                End If

            ElseIf InStr(Name, "EQ") <> 0 Then
                W = B_EQ_Ch_01.Size.Width + B_EQOnOff_Ch_01.Size.Width + 9
                X = B_EQOnOff_Ch_01.Location.X - 5

            ElseIf InStr(Name, "Limit") <> 0 Then
                W = B_Limiter_Ch_01.Size.Width + B_LimiterOnOff_Ch_01.Size.Width + 9
                X = B_LimiterOnOff_Ch_01.Location.X - 5

            ElseIf InStr(Name, "Delay") <> 0 Then
                W = B_Delay_Ch_01.Size.Width + B_DelayOnOff_Ch_01.Size.Width + 9
                X = B_DelayOnOff_Ch_01.Location.X - 5

            ElseIf InStr(Name, "Routing") <> 0 Then
                W = B_Routing_Ch_01.Size.Width + 9
                X = B_Routing_Ch_01.Location.X - 5
            End If
        End If

        ' LPF/HPF frames are one pixel taller.
        If IncreaseHeight Then H += 1

        ' When no branch matched, X and W still get +1 and -2 on top of the caller's values.
        X += 1
        W -= 2
        Return New Drawing.Rectangle(X, Y, W, H)
    End Function

    ''' <summary>
    ''' Derives from a control name such as "B_Delay_Ch_03" the element kind, the In/Ch type and the
    ''' number. It then finds the checked link group containing that number and its first and last
    ''' member. Any exception is swallowed, and fields written before the failure keep their new
    ''' values.
    ''' </summary>
    Public Sub Handle_Global_Link_Nr_and_Bits(ByVal Name As String)
        Try
            Dim Moni As Boolean
            Element_Name_Full = Name

            Element_Name_Old = Element_Name
            ' Example: "B_HPFOnOff_Ch_02" loses "_02", then "_Ch", "B_" and "OnOff", giving "HPF",
            ' so an on/off box and its value button count as one element. A name under 3
            ' characters throws here.
            Element_Name = Microsoft.VisualBasic.Left(Name, Len(Name) - 3) 'cut off _Ch_88
            Element_Name = Replace(Element_Name, "_Ch", "") ' remove channel flag
            Element_Name = Replace(Element_Name, "_In", "") ' remove input flag
            Element_Name = Replace(Element_Name, "Ch_", "") ' remove channel flag
            Element_Name = Replace(Element_Name, "In_", "") ' remove input flag
            Element_Name = Replace(Element_Name, "B_", "") ' remove type flag
            Element_Name = Replace(Element_Name, "OnOff", "") ' remove Onoff flag
            Element_Name_Changes = IIf(Element_Name_Old = Element_Name, False, True)
            ' Mute and GainDB count as one element, so moving between them does not trigger a
            ' redraw.
            If Element_Name_Old = "Mute" And Element_Name = "GainDB" _
             Or Element_Name = "Mute" And Element_Name_Old = "GainDB" Then
                Element_Name_Changes = False 'Exception for Mute and Gain Control (both are dealing with DSP#+Ch/In)
            End If

            Mouse_IoC_Old = Mouse_IoC
            ' Any position InStr returns above 0 counts as True, so a name containing "In_" is an
            ' input.
            Mouse_IoC = IIf(InStr(Name, "In_"), IoC_te.e_In, IoC_te.e_Ch) ' get type (Input or Ch)
            Mouse_IoC_Changed = IIf(Mouse_IoC_Old = Mouse_IoC, False, True)

            Mouse_IoC_Nr_Old = Mouse_IoC_Nr
            ' Must compare before the next line overwrites Mouse_IoC_Nr. The last two characters
            ' must be digits, else this throws and the rest of the routine is skipped.
            Mouse_IoC_Nr_Changed = IIf(Mouse_IoC_Nr <> Convert.ToByte(Microsoft.VisualBasic.Right(Name, 2)), True, False)
            Mouse_IoC_Nr = Convert.ToByte(Microsoft.VisualBasic.Right(Name, 2)) ' read number

            ' Handle variables
            If InStr(Name, "In_") Then ' Layer-> link mode activated
                ' Standard for active Input
                Mouse_IoC = IoC_te.e_In
                ' Cleared first, so a number found in no checked link ends with link 0 and no
                ' bits.
                Global_In_LinkBits = eChLinkBits.eChLinkBit________
                Global_In_LinkNr = 0
                Select Case G_NrOfAvailableInputs
                    Case 3
                        For i = 1 To 3
                            If In_Link(i).Checked Then ' Search in all areas (determined by LinkFromTo Array, but use always 7)
                                ' Bit (number - 1) marks membership: number 3 tests mask 4. Every
                                ' checked link is tried and a later match overwrites an earlier
                                ' one, so the highest-numbered link containing the number wins.
                                If (Link_Bits_3(i) And 2 ^ (Mouse_IoC_Nr - 1)) Then ' Check if this array contains the clicked channel
                                    Global_In_LinkBits = Link_Bits_3(i) ' Comes as decimal -> that has to be covertedt
                                    Global_In_LinkNr = i ' If found, deliver From&To Array nr
                                End If
                            End If
                        Next
                    Case 6
                        For i = 1 To 6
                            If In_Link(i).Checked Then ' Search in all areas (determined by LinkFromTo Array, but use always 7)
                                If (Link_Bits_6(i) And 2 ^ (Mouse_IoC_Nr - 1)) Then ' Check if this array contains the clicked channel
                                    Global_In_LinkBits = Link_Bits_6(i) ' Comes as decimal -> that has to be covertedt
                                    Global_In_LinkNr = i ' If found, deliver From&To Array nr
                                End If
                            End If
                        Next
                    Case Else
                        For i = 1 To 7
                            If In_Link(i).Checked Then ' Search in all areas (determined by LinkFromTo Array, but use always 7)
                                If (Link_Bits_n(i) And 2 ^ (Mouse_IoC_Nr - 1)) Then ' Check if this array contains the clicked channel
                                    Global_In_LinkBits = Link_Bits_n(i) ' Comes as decimal -> that has to be covertedt
                                    Global_In_LinkNr = i ' If found, deliver From&To Array nr
                                End If
                            End If
                        Next
                End Select
                If G_RENBELIX23 Then
                    ' On RENBELIX23 any input always maps to link 1 with fixed bits, whether or not a
                    ' link box is checked.
                    Global_7_LinkNr = 1 'Overwrite variable to get the whole frame
                    Global_In_LinkNr = 1
                    Global_7_LinkBits = eChLinkBits.eChLinkBit______BA ' Overwrite variable to get the whole frame
                    Global_In_LinkBits = eChLinkBits.eChLinkBit______BA ' Overwrite variable to get the whole frame
                Else
                    ' Set the global variable to luck always into the 7 variable  (7-Version)
                    Global_7_LinkNr = Global_In_LinkNr
                    Global_7_LinkBits = Global_In_LinkBits
                End If

                'Find Low and High number of the current Link/FIlter in use (in our case Input)
                For i = 0 To G_NrOfAvailableInputs
                    ' From is the 1-based number of the first set bit, To that of the last set bit
                    ' in the run: bits 6 (binary 0110) give from 2, to 3. A later run overwrites
                    ' both. With no bits set neither value is written, so the previous ones
                    ' remain. The input scan runs one bit past the last input, so a run ending at
                    ' the top input is closed by that extra step.
                    If ((1 << i) And Global_In_LinkBits) > 0 And Moni = False Then ' find first entry
                        Moni = True
                        Global_In_LinkNr_from = i + 1
                    End If
                    If ((1 << i) And Global_In_LinkBits) = 0 And Moni Then ' find first negative entry (after it was found positive) after previous found positive entry
                        Moni = False
                        Global_In_LinkNr_to = i
                    End If
                Next i
                ' If to = from (it happens if all bits are set), then set To to maxNr
                If Global_In_LinkNr_from > 0 And Global_In_LinkNr_to = 0 Then Global_In_LinkNr_to = G_NrOfAvailableInputs


                In_Link_activated = True
                Ch_Link_activated = False

                LinkWindow_TabType = IoC_te.e_In

            ElseIf InStr(Name, "Ch_") Then ' Layer -> link mode activated
                ' Standard for active Channel
                Mouse_IoC = IoC_te.e_Ch
                Global_Ch_LinkBits = eChLinkBits.eChLinkBit________
                Global_Ch_LinkNr = 0
                Select Case G_NrOfAvailableChannels
                    Case 3
                        For i = 1 To 3
                            If Ch_Link(i).Checked Then ' Search in all areas (determined by LinkFromTo Array, but use always 7)
                                If (Link_Bits_3(i) And 2 ^ (Mouse_IoC_Nr - 1)) Then
                                    ' Check if this Rectangle contains the clicked Channel
                                    Global_Ch_LinkBits = Link_Bits_3(i) ' Comes as decimal -> that has to be covertedt
                                    Global_Ch_LinkNr = i ' If found, deliver From&To Array nr
                                End If
                            End If
                        Next
                    Case 6
                        For i = 1 To 6
                            If Ch_Link(i).Checked Then ' Search in all areas (determined by LinkFromTo Array, but use always 7)
                                If (Link_Bits_6(i) And 2 ^ (Mouse_IoC_Nr - 1)) Then
                                    ' Check if this array contains the clicked Channel
                                    Global_Ch_LinkBits = Link_Bits_6(i) ' Comes as decimal -> that has to be covertedt
                                    Global_Ch_LinkNr = i ' If found, deliver From&To Array nr
                                End If
                            End If
                        Next
                    Case Else
                        For i = 1 To 7
                            If Ch_Link(i).Checked Then ' Search in all areas (determined by LinkFromTo Array, but use always 7)
                                If (Link_Bits_n(i) And 2 ^ (Mouse_IoC_Nr - 1)) Then
                                    ' Check if this Rectangle contains the clicked Channel
                                    Global_Ch_LinkBits = Link_Bits_n(i) ' Comes as decimal -> that has to be covertedt
                                    Global_Ch_LinkNr = i ' If found, deliver From&To Array nr
                                End If
                            End If
                        Next
                End Select
                ' Set the global variable to luck always into the 7 variable  (7-Version)
                If G_RENBELIX23 Then
                    ' Channel 3 on RENBELIX23 is kept out of any link. With Global_7_LinkNr at 0,
                    ' Element_Mouse_Enter draws no link frame for it.
                    If Not Mouse_IoC_Nr = IoC_Nr_te.e_IoC_Nr_3 Then
                        If G_XOVER_is_active_F Then
                            ' Nothing to set
                        End If
                        Global_7_LinkNr = Global_Ch_LinkNr
                        Global_7_LinkBits = Global_Ch_LinkBits
                    Else
                        ' 3=Subwoofer in RENBELIX23
                        Global_7_LinkNr = 0
                        Global_Ch_LinkNr = 0
                        Global_7_LinkBits = eChLinkBits.eChLinkBit________ ' Overwrite variable to get the whole frame
                        Global_Ch_LinkBits = eChLinkBits.eChLinkBit________ ' Overwrite variable to get the whole frame
                    End If
                Else
                    Global_7_LinkNr = Global_Ch_LinkNr
                    Global_7_LinkBits = Global_Ch_LinkBits
                End If
                'Find Low and High number of the current Link in use (in channel case (delay, EQ etc))
                Global_Ch_LinkNr_to = 0
                For i = 0 To G_NrOfAvailableChannels - 1
                    ' This scan stops at the last channel, so a group reaching it never gets To
                    ' from the loop. The fallback below sets it only when To is still 0.
                    If ((1 << i) And Global_Ch_LinkBits) > 0 And Moni = False Then ' find first entry
                        Moni = True
                        Global_Ch_LinkNr_from = i + 1
                    End If
                    If ((1 << i) And Global_Ch_LinkBits) = 0 And Moni Then ' find first negative entry (after it was found positive) after previous found positive entry
                        Moni = False
                        Global_Ch_LinkNr_to = i
                    End If
                Next i
                ' If to = from (it happens if all bits are set), then set To to maxNr
                If Global_Ch_LinkNr_from > 0 And Global_Ch_LinkNr_to = 0 Then Global_Ch_LinkNr_to = G_NrOfAvailableChannels
                In_Link_activated = False
                Ch_Link_activated = True


                LinkWindow_TabType = IoC_te.e_Ch

            Else
                ' Names with neither "In_" nor "Ch_" clear only the input link; the channel link
                ' and the Global_7 values stay as they were.
                Global_In_LinkBits = eChLinkBits.eChLinkBit________
                Global_In_LinkNr = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws the highlight frame for the hovered control. With a link and XOVER off it frames the
    ''' link group. With XOVER on it frames the crossover filter pair or the single filter. Names
    ''' containing "Mono" are ignored, and errors are swallowed.
    ''' </summary>
    Public Sub Element_Mouse_Enter(ByVal Name As String, ByVal state As Boolean)
        Dim Y As Integer, X As Integer, W As Integer, H As Integer
        Dim Y_from As Integer, Y_to As Integer
        Dim Rect1 As Drawing.Rectangle, Rect2 As Drawing.Rectangle
        Dim SameLayer_NoLink As Boolean
        Try
            If Not Name.Contains("Mono") Then
                KeepLinkWindow_MouseInGraph = state
                Handle_Global_Link_Nr_and_Bits(Name)
                ' Redraws only when the element kind, In/Ch type, number or the parameter flag
                ' changed, so moving within one element causes no redraw.
                If Element_Name_Changes Or Mouse_IoC_Changed Or Mouse_IoC_Nr_Changed Or G_Winkel_Parameter_changed_F Then
                    If Mouse_IoC_Nr > 0 And Not G_XOVER_is_active_F And Global_7_LinkNr > 0 Then
                        ' Must be set before Link_Frame_get_X_and_Width, which reads it to size
                        ' LPF/HPF frames.
                        G_Winkel_Parameter = IIf(Name.Contains("Gain"), e_FPT.Gain_Channel, e_FPT.Fc)
                        If Global_7_LinkNr > 0 Then
                            Select Case G_NrOfAvailableChannels
                                Case 3
                                    ' Link numbers start at 1 but Link_fr and Link_to are indexed
                                    ' from 0, hence the minus 1.
                                    Y_from = Ch_Delay(Link_fr_3(Global_7_LinkNr - 1)).Location.Y - 5
                                    Y_to = Ch_Delay(Link_to_3(Global_7_LinkNr - 1)).Location.Y
                                Case 6
                                    Y_from = Ch_Delay(Link_fr_6(Global_7_LinkNr - 1)).Location.Y - 5
                                    Y_to = Ch_Delay(Link_to_6(Global_7_LinkNr - 1)).Location.Y
                                Case Else
                                    Y_from = Ch_Delay(Link_fr_n(Global_7_LinkNr - 1)).Location.Y - 5
                                    Y_to = Ch_Delay(Link_to_n(Global_7_LinkNr - 1)).Location.Y
                            End Select
                        Else
                            Y_from = Ch_Delay(Mouse_IoC_Nr).Location.Y - 5
                            Y_to = Ch_Delay(Mouse_IoC_Nr).Location.Y
                        End If
                        ' The frame runs from 7 px above the first row to 6 px below the last.
                        ' Rows at 100 and 160 with 20 px buttons give Y 93 and H 93, ending at
                        ' 186.
                        Y = Y_from - 2
                        H = Y_to + B_Delay_Ch_01.Size.Height + 5 - Y_from + 3
                        If Mouse_IoC = IoC_te.e_Ch And Name.Contains("Ch_") And Not Ch_Link_activated Then SameLayer_NoLink = True
                        If Mouse_IoC = IoC_te.e_In And Name.Contains("In_") And Not In_Link_activated Then SameLayer_NoLink = True
                        ' W, H, X and Y are passed by reference and come back overwritten; later
                        ' calls in this method start from these values.
                        Rect1 = Link_Frame_get_X_and_Width(Name, W, H, X, Y)
                        If G_RENBELIX23 And (Name.Contains("HPF") Or Name.Contains("LPF")) And G_XOVER_is_active_F Then
                            If Name.Contains("HPF_Ch_01") Or Name.Contains("HPF_Ch_02") Or Name.Contains("HPF_Ch_01") Or Name.Contains("HPF_Ch_02") _
                             Or Name.Contains("HPFOnOff_Ch_01") Or Name.Contains("HPFOnOff_Ch_02") Or Name.Contains("HPFOnOff_Ch_01") Or Name.Contains("HPFOnOff_Ch_02") Then
                                G_FxLink_ChA = 1
                                G_FxLink_ChB = 3
                                Y = Ch_Delay(3).Location.Y - 5
                                H = B_Delay_Ch_01.Size.Height + 5 + 5
                                Rect2 = Link_Frame_get_X_and_Width("Ch" & IIf(Name.Contains("LPF"), "HPF", "LPF"), W, H, X, Y)
                            ElseIf Name.Contains("LPF_Ch_03") Or Name.Contains("LPFOnOff_Ch_03") Then
                                G_FxLink_ChA = 3
                                G_FxLink_ChB = 1
                                Y = Ch_Delay(1).Location.Y - 5
                                H = (Ch_Delay(2).Location.Y - Ch_Delay(1).Location.Y) + B_Delay_Ch_02.Size.Height + 5 + 5
                                Rect2 = Rect1
                                Rect1 = Link_Frame_get_X_and_Width("Ch" & IIf(Name.Contains("LPF"), "HPF", "LPF"), W, H, X, Y)
                            End If
                        End If
                        If Not SameLayer_NoLink Then
                            ' A default Rectangle has X 0, so X > 0 marks a rectangle as computed.
                            ' A frame starting at X 0 or less is not drawn.
                            If Rect1.X > 0 And Rect2.X > 0 Then
                                Me_Invalidate_New(Rect1, Rect2, "Link Window normal")
                            ElseIf Rect1.X > 0 Then
                                Me_Invalidate_New(Rect1, Nothing, "Link Window normal")
                            End If
                        End If
                    ElseIf G_XOVER_is_active_F Then
                        Dim ChNr As Integer
                        If Name.Contains("LPF") Or Name.Contains("HPF") Then
                            ' 6 stands for LPF and 7 for HPF, the same numbering MouseEnter_e puts
                            ' into Mouse_FiNr.
                            Dim FiNr As Byte = IIf(Name.Contains("LPF"), 6, 7)
                            Handle_G_FxLink_from_Overview(CByte(Mouse_IoC_Nr), FiNr)
                            G_Winkel_Parameter = e_FPT.Fc
                            ' G_FxLink_ChA and G_FxLink_ChB are read after the call; ChA above 0
                            ' selects the two-filter frame.
                            If G_FxLink_ChA > 0 Then
                                ' Stored so the single-filter path below redraws only when the
                                ' channel or filter differs from the last frame drawn.
                                OldChNr = CByte(Mouse_IoC_Nr)
                                OldFiNr = FiNr
                                Dim ChA As Byte = G_FxLink_ChA
                                Dim ChB As Byte = G_FxLink_ChB
                                If G_RENBELIX23 Then
                                    Y = Ch_Delay(1).Location.Y - 7
                                    ' On RENBELIX23 the HPF frame covers rows 1 and 2. With 20 px
                                    ' buttons H is 2 × 33 + 4 = 70, starting 7 px above row 1. The
                                    ' LPF frame below covers row 3 alone.
                                    H = 2 * (B_Delay_Ch_01.Size.Height + 5 + 8) + 4
                                    Rect1 = Link_Frame_get_X_and_Width("B_HPF_Ch_01", W, H, X, Y)
                                Else
                                    Y = Ch_Delay(ChA).Location.Y - 7
                                    H = B_Delay_Ch_01.Size.Height + 5 + 8
                                    Rect1 = Link_Frame_get_X_and_Width(Name, W, H, X, Y)
                                End If
                                If G_RENBELIX23 Then
                                    Y = Ch_Delay(3).Location.Y - 7
                                    H = B_Delay_Ch_01.Size.Height + 5 + 8
                                    Rect2 = Link_Frame_get_X_and_Width("ChLPF", W, H, X, Y)
                                Else
                                    Y = Ch_Delay(ChB).Location.Y - 7
                                    H = B_Delay_Ch_01.Size.Height + 5 + 8
                                    Rect2 = Link_Frame_get_X_and_Width("Ch" & IIf(Name.Contains("LPF"), "HPF", "LPF"), W, H, X, Y)
                                End If
                                ' The pair is always handed over with the leftmost rectangle
                                ' first, whichever filter is hovered.
                                If Rect1.X > Rect2.X Then
                                    Dim Rect_Temp As Drawing.Rectangle = Rect2
                                    Rect2 = Rect1
                                    Rect1 = Rect_Temp
                                End If
                                Me_Invalidate_New(Rect1, Rect2, "Link Window XOVER 2 Filter")
                            Else
                                ' Skips the redraw while the mouse stays on the same channel and
                                ' filter.
                                If Not OldChNr = Mouse_IoC_Nr Or Not OldFiNr = FiNr Then
                                    OldChNr = CByte(Mouse_IoC_Nr)
                                    OldFiNr = FiNr
                                    Y_from = Ch_Delay(Mouse_IoC_Nr).Location.Y - 7
                                    Y_to = Ch_Delay(Mouse_IoC_Nr).Location.Y
                                    If G_RENBELIX23 And Name.Contains("LPF") Then
                                        Y = Ch_Delay(1).Location.Y - 7
                                        H = 2 * (B_Delay_Ch_01.Size.Height + 5 + 8) + 4
                                    Else
                                        Y = Y_from
                                        H = Y_to + B_Delay_Ch_01.Size.Height + 5 - Y_from + 1
                                    End If
                                    Rect1 = Link_Frame_get_X_and_Width(Name, W, H, X, Y)
                                    Me_Invalidate_New(Rect1, Nothing, "Link Window XOVER 1 Filter")
                                End If
                            End If
                        End If
                        ' Runs for every name reaching this branch, filter or not, input names
                        ' included. A suffix that is not two digits throws, and the catch ends the
                        ' call.
                        ChNr = Convert.ToInt32(Microsoft.VisualBasic.Right(Name, 2))
                        G_ChNr_not_in_current_XOVER_range = Not Convert.ToBoolean(ChNr >= l_ChNr_from And ChNr <= l_ChNr_to)
                        If Name.Contains("Ch") Then
                            If Not ChNr = G_Main_ChNr Then
                                ' Only channels inside l_ChNr_from..l_ChNr_to and other than the
                                ' main channel are passed on.
                                If ChNr >= l_ChNr_from And ChNr <= l_ChNr_to Then RC1.UC_Overview1.SetInCh("Ch_" & Microsoft.VisualBasic.Right(Name, 2), False)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler for all overview controls. The sender's Name encodes kind, In/Ch and number, and
    ''' names other than the Mono boxes must end in two digits to be processed.
    ''' </summary>
    Private Sub MouseEnter_e(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_GainDB_Ch_01.MouseEnter _
      , B_GainDB_Ch_02.MouseEnter, B_GainDB_Ch_03.MouseEnter, B_GainDB_Ch_04.MouseEnter, B_EQOnOff_Ch_01.MouseEnter _
      , B_LimiterOnOff_Ch_01.MouseEnter, B_MuteOnOff_In_01.MouseEnter, B_Limiter_Ch_01.MouseEnter, B_LPF_Ch_01.MouseEnter _
      , B_HPF_Ch_01.MouseEnter, B_Delay_Ch_01.MouseEnter, B_Delay_In_01.MouseEnter, B_EQOnOff_In_01.MouseEnter _
      , B_Delay_In_04.MouseEnter, B_EQOnOff_In_04.MouseEnter, B_EQOnOff_In_03.MouseEnter, B_Delay_In_03.MouseEnter _
      , B_EQOnOff_In_02.MouseEnter, B_Delay_In_02.MouseEnter, B_MuteOnOff_In_02.MouseEnter, B_MuteOnOff_In_03.MouseEnter _
      , B_MuteOnOff_In_04.MouseEnter, B_DelayOnOff_Ch_01.MouseEnter, B_DelayOnOff_In_01.MouseEnter, B_DelayOnOff_In_02.MouseEnter _
      , B_DelayOnOff_In_03.MouseEnter, B_DelayOnOff_In_04.MouseEnter, B_EQOnOff_Ch_02.MouseEnter, B_LimiterOnOff_Ch_02.MouseEnter _
      , B_Limiter_Ch_02.MouseEnter, B_LPF_Ch_02.MouseEnter, B_HPF_Ch_02.MouseEnter, B_Delay_Ch_02.MouseEnter _
      , B_DelayOnOff_Ch_02.MouseEnter, B_Delay_Ch_03.MouseEnter, B_HPF_Ch_03.MouseEnter, B_DelayOnOff_Ch_03.MouseEnter _
      , B_Limiter_Ch_03.MouseEnter, B_LimiterOnOff_Ch_03.MouseEnter, B_EQOnOff_Ch_03.MouseEnter, B_LPF_Ch_03.MouseEnter _
      , B_HPF_Ch_04.MouseEnter, B_DelayOnOff_Ch_04.MouseEnter, B_Limiter_Ch_04.MouseEnter, B_Delay_Ch_04.MouseEnter _
      , B_LimiterOnOff_Ch_04.MouseEnter, B_EQOnOff_Ch_04.MouseEnter, B_LPFOnOff_Ch_01.MouseEnter, B_LPFOnOff_Ch_02.MouseEnter _
      , B_LPFOnOff_Ch_03.MouseEnter, B_LPFOnOff_Ch_04.MouseEnter, B_HPFOnOff_Ch_01.MouseEnter, B_HPFOnOff_Ch_02.MouseEnter _
      , B_HPFOnOff_Ch_03.MouseEnter, B_HPFOnOff_Ch_04.MouseEnter, B_EQ_Ch_01.MouseEnter, B_EQ_Ch_04.MouseEnter _
      , B_EQ_Ch_02.MouseEnter, B_EQ_Ch_03.MouseEnter, B_EQ_In_01.MouseEnter, B_EQ_In_02.MouseEnter _
      , B_EQ_In_03.MouseEnter, B_EQ_In_04.MouseEnter, B_Routing_Ch_01.MouseEnter, B_Routing_Ch_02.MouseEnter _
      , B_Routing_Ch_03.MouseEnter, B_Routing_Ch_04.MouseEnter, CB_Mono12.MouseEnter, CB_Mono34.MouseEnter _
      , B_Routing_Ch_08.MouseEnter, B_Routing_Ch_07.MouseEnter, B_Routing_Ch_06.MouseEnter, B_Routing_Ch_05.MouseEnter _
      , B_EQ_In_08.MouseEnter, B_EQ_In_07.MouseEnter, B_EQ_In_06.MouseEnter, B_EQ_In_05.MouseEnter _
      , B_EQ_Ch_08.MouseEnter, B_EQ_Ch_07.MouseEnter, B_EQ_Ch_06.MouseEnter, B_EQ_Ch_05.MouseEnter _
      , B_HPFOnOff_Ch_05.MouseEnter, B_HPFOnOff_Ch_06.MouseEnter, B_HPFOnOff_Ch_07.MouseEnter, B_HPFOnOff_Ch_08.MouseEnter _
      , B_LPFOnOff_Ch_05.MouseEnter, B_LPFOnOff_Ch_06.MouseEnter, B_LPFOnOff_Ch_07.MouseEnter, B_LPFOnOff_Ch_08.MouseEnter _
      , B_LPF_Ch_08.MouseEnter, B_EQOnOff_Ch_08.MouseEnter, B_HPF_Ch_08.MouseEnter, B_LimiterOnOff_Ch_08.MouseEnter _
      , B_DelayOnOff_Ch_08.MouseEnter, B_Delay_Ch_08.MouseEnter, B_Limiter_Ch_08.MouseEnter, B_LPF_Ch_07.MouseEnter _
      , B_EQOnOff_Ch_07.MouseEnter, B_LimiterOnOff_Ch_07.MouseEnter, B_Delay_Ch_07.MouseEnter, B_DelayOnOff_Ch_07.MouseEnter _
      , B_HPF_Ch_07.MouseEnter, B_LPF_Ch_06.MouseEnter, B_EQOnOff_Ch_06.MouseEnter, B_LimiterOnOff_Ch_06.MouseEnter _
      , B_Limiter_Ch_06.MouseEnter, B_DelayOnOff_Ch_06.MouseEnter, B_HPF_Ch_06.MouseEnter, B_Delay_Ch_06.MouseEnter _
      , B_DelayOnOff_In_08.MouseEnter, B_DelayOnOff_In_07.MouseEnter, B_DelayOnOff_In_06.MouseEnter, CB_Mono78.MouseEnter _
      , CB_Mono56.MouseEnter, B_DelayOnOff_In_05.MouseEnter, B_DelayOnOff_Ch_05.MouseEnter, B_MuteOnOff_In_08.MouseEnter _
      , B_MuteOnOff_In_07.MouseEnter, B_MuteOnOff_In_06.MouseEnter, B_Delay_In_06.MouseEnter, B_EQOnOff_In_06.MouseEnter _
      , B_Delay_In_07.MouseEnter, B_EQOnOff_In_07.MouseEnter, B_Delay_In_08.MouseEnter, B_EQOnOff_In_08.MouseEnter _
      , B_EQOnOff_In_05.MouseEnter, B_Delay_In_05.MouseEnter, B_Delay_Ch_05.MouseEnter, B_HPF_Ch_05.MouseEnter _
      , B_LPF_Ch_05.MouseEnter, B_Limiter_Ch_05.MouseEnter, B_MuteOnOff_In_05.MouseEnter, B_LimiterOnOff_Ch_05.MouseEnter _
      , B_EQOnOff_Ch_05.MouseEnter, B_GainDB_Ch_08.MouseEnter, B_GainDB_Ch_07.MouseEnter, B_GainDB_Ch_06.MouseEnter _
      , B_GainDB_Ch_05.MouseEnter, B_Limiter_Ch_07.MouseEnter, B_LPF_Ch_04.MouseEnter, B_ChannelOnOff_Ch_01.MouseEnter _
      , B_ChannelOnOff_Ch_02.MouseEnter, B_ChannelOnOff_Ch_03.MouseEnter, B_ChannelOnOff_Ch_04.MouseEnter, B_ChannelOnOff_Ch_05.MouseEnter _
      , B_ChannelOnOff_Ch_06.MouseEnter, B_ChannelOnOff_Ch_07.MouseEnter, B_ChannelOnOff_Ch_08.MouseEnter

        Dim Name_Str As String = sender.name.ToString
        If Name_Str.Contains("Ch") Then
            Mouse_ChNr = Convert.ToInt32(Microsoft.VisualBasic.Right(Name_Str, 2)) ' Channel number
            ' Any control other than LPF gets 7, including gain, EQ and delay controls.
            Mouse_FiNr = IIf(Name_Str.Contains("LPF"), 6, 7) ' Filter/Function number
            EVAL_WINDOW.TB_MiniFloat.Text = Mouse_ChNr
        End If
        ' Passing False clears KeepLinkWindow_MouseInGraph on every entry.
        Element_Mouse_Enter(sender.name.ToString, False)
    End Sub
    Private Sub ChangeMyCBColors(ByVal MB As MyCheckBox, ByVal state As Boolean)
        MB.Checked = state
    End Sub
    Private Sub ChangeMyButtonColors(ByVal MB As MyButton, ByVal state As Boolean)
        MB.My_Enabled = state
    End Sub
#End Region

    ''' <summary>
    ''' Unchecks input link boxes 1 to 7 and channel link boxes 1 to 8, so In_Link needs index 7 and
    ''' Ch_Link index 8. With all boxes unchecked the link search finds nothing until one is checked
    ''' again. The XOVER flag is cleared too.
    ''' </summary>
    Public Sub Link_Reset_All()
        For i = 1 To 7
            ChangeMyCBColors(In_Link(i), False)
        Next
        For i = 1 To 8
            ChangeMyCBColors(Ch_Link(i), False)
        Next
        Global_In_LinkNr = 0 ' Do not start with a link
        Global_In_LinkBits = eChLinkBits.eChLinkBit________ ' Do not start with a link
        Global_Ch_LinkNr = 0
        Global_Ch_LinkBits = eChLinkBits.eChLinkBit________ ' Do not start with a link
        Global_7_LinkNr = 0
        Global_7_LinkBits = eChLinkBits.eChLinkBit________ ' Do not start with a link
        In_Link_activated = False
        Ch_Link_activated = False
        G_XOVER_is_active_F = False ' For faster write access to the global flag
    End Sub

    ''' <summary>
    ''' Shows the warning only when the XOVER flag of RC1.UC_Overview1 is set, the main channel's
    ''' routing number is not above 0, and G_RENBELIX23 is False. The flag is read from that instance,
    ''' not from Me.
    ''' </summary>
    Private Sub XOVER_Warning()
        Dim XO_war As Boolean = RC1.UC_Overview1.G_XOVER_is_active_F
        If RC1.UC_Overview1.G_XOVER_is_active_F Then
            If Preset(0).Ch(G_Main_ChNr).IsInA_RoutingNr > 0 Then XO_war = False
        End If
        'Show warning if RENBELIX23 is in low route mode and RENBELIX1 Gain is changed
        XO_war = XO_war And Not G_RENBELIX23
        L_XOVER_Warning.Text = "No side Channel with the same Routing"
        L_XOVER_Warning.Visible = XO_war
    End Sub

End Class
