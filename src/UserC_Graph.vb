''' <summary>
''' Interactive frequency-response chart for one input or channel: it draws a curve per filter, lets
''' the user pick a filter by hovering near its Fc point, and edits that filter by dragging or with
''' the wheel. Each pointer move converts the position to dB and Hz, finds the nearest active Fc
''' point, and classifies distance and angle to it into a parameter type that also sets the cursor.
''' A press freezes the pointer and filter values; while a button is held, values are recomputed
''' from that frozen base plus the pointer delta and written through Graph_Change_Value, which flags
''' the change and triggers a redraw. Wheel messages reach Chart1_MouseWheel_2 through WndProc, and
''' a release after a drag that changed a value adds an undo entry. UC_Graph_InitMe must run first,
''' since every handler reads Graph_AoA and Preset_Zero.
''' </summary>
Public Class UserC_Graph
    Inherits UserControl

    ''' <summary>
    ''' Set by Graph_Change_Value whenever a written value differs from the old one. Chart1_MouseUp
    ''' adds an undo entry only when this and Mouse_Moved are both True, then clears it so the next
    ''' drag starts from False.
    ''' </summary>
    Public Graph_Value_Changed As Boolean

    ''' <summary>
    ''' Assigned from l_AoA.A_Preset in UC_Graph_InitMe. Hit testing and line and label styling read
    ''' Fc pixel positions, point indices, on/off switches, types and gains from its In and Ch
    ''' filter sets, while edits are written through the Graph_AoA filter arrays.
    ''' </summary>
    Public Preset_Zero As A_FilterRoutines.S_Preset

    ''' <summary>
    ''' Supplies the shown kind (IoC) and number (IoCNr), group mode, the chart scale values and the
    ''' filter and gain arrays that edits go to. It is set in UC_Graph_InitMe, and every mouse,
    ''' wheel and scale handler dereferences it, so it must be assigned before the control receives
    ''' input.
    ''' </summary>
    Public Graph_AoA As Array_of_Arrays_C                    ' User Arrays of Klasses
    ' RENBELIX Inputs and channels Filter

    Public G_FilterNr As Integer
    ''' <summary>
    ''' Previous selection, kept by Set_FilterEQ_Nr so Set_EQ_Line_and_Lable_Attributes can give the
    ''' filter that lost the selection its normal look again; the channel branch of that method
    ''' resets it to 0 afterwards.
    ''' </summary>
    Public G_FilterNr_old As Integer
    ''' <summary>
    ''' Raised by Set_FilterEQ_Nr on every real change of G_FilterNr. Chart1_MouseMove uses it to
    ''' raise the parameter-type event and restyle the lines, Call_UC_Overview1_Element_Mouse_Enter
    ''' uses it to notify the overview, and both the move path and the wheel step clear it.
    ''' </summary>
    Public G_FilterNr_changed_F As Boolean
    ''' <summary>
    ''' Result of Find_the_next_Filter: the filter number 1 to 7 whose Fc point is nearest the
    ''' pointer, or 0 when none qualifies or the pointer is outside the scale range.
    ''' Calculate_Winkel_zur_Maus resets it to 0 when that point is 65 pixels or more away, and
    ''' Chart1_MouseMove then selects it.
    ''' </summary>
    Public G_FilterNr_closest As Integer
    ''' <summary>
    ''' True when Calculate_Winkel_zur_Maus ends with a different closest filter than the one saved
    ''' at the start of Find_the_next_Filter.
    ''' </summary>
    Public G_FilterNr_closest_changed_F As Boolean

    Enum GlobalChNr_te
        eChNrA
        eChNrB
        eChNrC
        eChNrD
    End Enum

    Dim My_Name As String = "UC_Graph"
    ''' <summary>
    ''' Filter gain in dB captured on a left press. FilterSelectHandler2 sets the gain to the table
    ''' value reached from this base plus the total vertical drag, so the result depends on the
    ''' pointer's distance from the press point rather than on accumulated small steps.
    ''' </summary>
    Dim Gain_Freeze As Single
    ''' <summary>
    ''' Channel gain in dB (the stored tenths divided by 10) captured on a left press; it is the
    ''' base for Gain_Channel drags on channel filters 6 and 7 in FilterSelectHandler2.
    ''' </summary>
    Dim Gain_Freeze_Filter As Single
    ''' <summary>
    ''' Channel gain in dB captured on a right press; Change_Q adds the vertical drag to it when the
    ''' selection on a channel is 0, 6 or 7.
    ''' </summary>
    Dim ChGain_Freeze As Single
    ''' <summary>
    ''' Q table index at the press. Drags compute the new index as this base plus a step count, and
    ''' MoveIndex shifts this base when the result runs past either end of the table.
    ''' </summary>
    Dim Q_Index_Freeze As Long
    ''' <summary>
    ''' Notch gain table index at the press, used like Q_Index_Freeze: new index = this base + whole
    ''' dB dragged, clamped by MoveIndex.
    ''' </summary>
    Dim Gain_Index_Freeze As Long

    ''' <summary>
    ''' Pointer frequency in Hz. The X axis holds log10 of the frequency, so this is 10 raised to
    ''' the axis value; an axis value of 3 gives 1000 Hz.
    ''' </summary>
    Dim Mouse_Freq_Hz As Single
    Dim Freq_Hz_Delta As Single
    Dim Freq_Hz_Freeze As Single
    ''' <summary>
    ''' Raw X axis value under the pointer, that is log10 of Mouse_Freq_Hz (3 for 1000 Hz).
    ''' </summary>
    Dim Mouse_Fc_Hz_Linear As Single
    ''' <summary>
    ''' Horizontal drag in decades: Mouse_Fc_Hz_Linear minus log10 of the pointer frequency at the
    ''' press. FilterSelectHandler2 adds it to Fc_Hz_Linear_Freeze, so a drag scales Fc by the ratio
    ''' the pointer moved: pressing at 1000 Hz over a filter at 200 Hz and moving to 2000 Hz gives a
    ''' delta of about 0.301 and a new Fc of 400 Hz.
    ''' </summary>
    Dim Fc_Hz_Linear_Delta As Single
    ''' <summary>
    ''' log10 of the selected filter's Fc at the press, the base the horizontal drag is added to.
    ''' </summary>
    Dim Fc_Hz_Linear_Freeze As Single
    Dim Mouse_Amp_dB As Single
    Dim Amp_dB_Delta As Single
    ''' <summary>
    ''' Pointer level at the press; Amp_dB_Delta is measured from it and drives every vertical drag,
    ''' whether gain, Q index or channel gain.
    ''' </summary>
    Dim Amp_dB_Freeze As Single

    ''' <summary>
    ''' Cleared on each press and set by Chart1_MouseMove when the pointer reaches a new pixel, so a
    ''' click without movement adds no undo entry on release.
    ''' </summary>
    Dim Mouse_Moved As Boolean
    ''' <summary>
    ''' Pointer pixel coordinates from which the distance and angle calculations measure to the
    ''' stored Fc pixel positions.
    ''' </summary>
    Dim Mouse_Pixel_X As Integer
    Dim Mouse_Pixel_Y As Integer

    Public Event FreqAndAmp2(ByVal Freq As Double, ByVal Amp As Double)
    ''' <summary>
    ''' Last pointer position in chart client coordinates. Get_Mouse_to_Amp_Freq_Fc_and_calc_Delta
    ''' does nothing while the position repeats, so repeated events at the same spot cost no
    ''' recalculation.
    ''' </summary>
    Private Old_Mouse_X As Integer
    Private Old_Mouse_Y As Integer

    Private MousePosition_old As Point

    Private last_val As Single
    ''' <summary>
    ''' Re-entrancy guard shared by Chart1_MouseMove and Chart1_MouseWheel_2. Graph_Change_Value
    ''' pumps the message loop with DoEvents, so without it a second move or wheel event could start
    ''' while one is still writing values.
    ''' </summary>
    Private ongoing As Boolean


    Private cnt_me As Integer

    ''' <summary>
    ''' Fc point pixel coordinates of the filter last measured by
    ''' Set_Global_Delta_X_Y_R_A_from_PointFc_to_Mouse.
    ''' </summary>
    Public G_Fc_Pixel_X As Integer
    Public G_Fc_Pixel_Y As Integer
    ''' <summary>
    ''' Fc point minus pointer position in pixels; a positive Y delta means the pointer is above the
    ''' Fc point on screen, since pixel Y grows downward.
    ''' </summary>
    Public G_Delta_Pixel_X As Integer
    Public G_Delta_Pixel_Y As Integer
    ''' <summary>
    ''' Distance in pixels from the pointer to the last measured Fc point; Calculate_Winkel_zur_Maus
    ''' treats 65 pixels as the limit for editing that filter.
    ''' </summary>
    Public G_Radius As Integer
    ''' <summary>
    ''' Angle of the pointer-to-Fc line in whole degrees, kept as a magnitude from 0 (horizontal) to
    ''' 90 (vertical); whether the pointer is above or below is held in G_Angel_Sign.
    ''' </summary>
    Public G_Angel As Integer
    Public G_Angel_Sign As Integer
    ''' <summary>
    ''' Compared before and after Calculate_Winkel_zur_Maus to detect a change; Set_Chart1_Cursor
    ''' shows the crossover cursor for Fc only while it is above 0.
    ''' </summary>
    Public G_Radius_closest As Integer

    ''' <summary>
    ''' Closest filter from the previous move, saved at the start of Find_the_next_Filter before the
    ''' new search overwrites G_FilterNr_closest.
    ''' </summary>
    Private l_G_FilterNr_closest_old As Integer = G_FilterNr_closest

    ''' <summary>
    ''' Set when Find_the_next_Filter switches the shown channel through the overview;
    ''' Chart1_MouseMove then skips the restyling call for that move and clears the flag.
    ''' </summary>
    Dim l_IoCNr_changed As Boolean

    Enum MouseinGraphState
        Enter
        Leave
        MoveWithButton
        JustMove
    End Enum


    Enum IsSelected_e
        is_nothing
        not_selected
        selected
    End Enum


    ''' <summary>
    ''' Names under which the chart's image collection knows each bitmap, indexed 0 to 7 per channel
    ''' or input; Output_Graph_Password refers to the protected image only through its name in
    ''' Res_SettingsProtected(0).
    ''' </summary>
    Public Res_Ch_Image_mute As String() = New String() {"myImage01", "myImage02", "myImage03", "myImage04", "myImage05", "myImage06", "myImage07", "myImage08"}
    Public Res_Ch_Image As String() = New String() {"myImage41", "myImage42", "myImage43", "myImage44", "myImage45", "myImage46", "myImage47", "myImage48"}
    Public Res_In_Image As String() = New String() {"myImage21", "myImage22", "myImage23", "myImage24", "myImage25", "myImage26", "myImage27", "myImage28"}
    Public Res_InS_Image As String() = New String() {"myImage31", "myImage32"}

    Public Res_Ch_Image_selected_mute As String() = New String() {"myImage301", "myImage302", "myImage303", "myImage304", "myImage305", "myImage306", "myImage307", "myImage308"}
    Public Res_Ch_Image_selected As String() = New String() {"myImage101", "myImage102", "myImage103", "myImage104", "myImage105", "myImage106", "myImage107", "myImage108"}
    Public Res_In_Image_selected As String() = New String() {"myImage201", "myImage202", "myImage203", "myImage204", "myImage205", "myImage206", "myImage207", "myImage208"}

    Public Res_SettingsProtected As String() = New String() {"SettingsProtected"}

    Public Res_no_input_selected_LightGray2 As String() = New String() {"no_input_selected_LightGray2"}

    ''' <summary>
    ''' Each NamedImage pairs a name from the arrays above with a resource bitmap. Field
    ''' initializers run in declaration order, so the name arrays must stay declared before these;
    ''' UC_Graph_InitMe adds each of them to Chart1.Images.
    ''' </summary>
    Dim foo_Res_ChA_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(0), My.Resources.ChA_mute)
    Dim foo_Res_ChB_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(1), My.Resources.ChB_mute)
    Dim foo_Res_ChC_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(2), My.Resources.ChC_mute)
    Dim foo_Res_ChD_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(3), My.Resources.ChD_mute)
    Dim foo_Res_ChE_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(4), My.Resources.ChE_mute)
    Dim foo_Res_ChF_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(5), My.Resources.ChF_mute)
    Dim foo_Res_ChG_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(6), My.Resources.ChG_mute)
    Dim foo_Res_ChH_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_mute(7), My.Resources.ChH_mute)
    Dim foo_Res_ChA_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(0), My.Resources.ChA_selected_mute)
    Dim foo_Res_ChB_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(1), My.Resources.ChB_selected_mute)
    Dim foo_Res_ChC_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(2), My.Resources.ChC_selected_mute)
    Dim foo_Res_ChD_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(3), My.Resources.ChD_selected_mute)
    Dim foo_Res_ChE_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(4), My.Resources.ChE_selected_mute)
    Dim foo_Res_ChF_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(5), My.Resources.ChF_selected_mute)
    Dim foo_Res_ChG_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(6), My.Resources.ChG_selected_mute)
    Dim foo_Res_ChH_selected_mute As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected_mute(7), My.Resources.ChH_selected_mute)

    Dim foo_Res_ChA As New DataVisualization.Charting.NamedImage(Res_Ch_Image(0), My.Resources.ChA)
    Dim foo_Res_ChB As New DataVisualization.Charting.NamedImage(Res_Ch_Image(1), My.Resources.ChB)
    Dim foo_Res_ChC As New DataVisualization.Charting.NamedImage(Res_Ch_Image(2), My.Resources.ChC)
    Dim foo_Res_ChD As New DataVisualization.Charting.NamedImage(Res_Ch_Image(3), My.Resources.ChD)
    Dim foo_Res_ChE As New DataVisualization.Charting.NamedImage(Res_Ch_Image(4), My.Resources.ChE)
    Dim foo_Res_ChF As New DataVisualization.Charting.NamedImage(Res_Ch_Image(5), My.Resources.ChF)
    Dim foo_Res_ChG As New DataVisualization.Charting.NamedImage(Res_Ch_Image(6), My.Resources.ChG)
    Dim foo_Res_ChH As New DataVisualization.Charting.NamedImage(Res_Ch_Image(7), My.Resources.ChH)
    Dim foo_Res_ChA_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(0), My.Resources.ChA_selected)
    Dim foo_Res_ChB_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(1), My.Resources.ChB_selected)
    Dim foo_Res_ChC_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(2), My.Resources.ChC_selected)
    Dim foo_Res_ChD_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(3), My.Resources.ChD_selected)
    Dim foo_Res_ChE_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(4), My.Resources.ChE_selected)
    Dim foo_Res_ChF_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(5), My.Resources.ChF_selected)
    Dim foo_Res_ChG_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(6), My.Resources.ChG_selected)
    Dim foo_Res_ChH_selected As New DataVisualization.Charting.NamedImage(Res_Ch_Image_selected(7), My.Resources.ChH_selected)

    Dim foo_Res_In1 As New DataVisualization.Charting.NamedImage(Res_In_Image(0), My.Resources.In1)
    Dim foo_Res_In2 As New DataVisualization.Charting.NamedImage(Res_In_Image(1), My.Resources.In2)
    Dim foo_Res_In3 As New DataVisualization.Charting.NamedImage(Res_In_Image(2), My.Resources.In3)
    Dim foo_Res_In4 As New DataVisualization.Charting.NamedImage(Res_In_Image(3), My.Resources.In4)
    Dim foo_Res_In5 As New DataVisualization.Charting.NamedImage(Res_In_Image(4), My.Resources.In5)
    Dim foo_Res_In6 As New DataVisualization.Charting.NamedImage(Res_In_Image(5), My.Resources.In6)
    Dim foo_Res_In7 As New DataVisualization.Charting.NamedImage(Res_In_Image(6), My.Resources.In7)
    Dim foo_Res_In8 As New DataVisualization.Charting.NamedImage(Res_In_Image(7), My.Resources.In8)

    Dim foo_Res_In1_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(0), My.Resources.In1_selected)
    Dim foo_Res_In2_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(1), My.Resources.In2_selected)
    Dim foo_Res_In3_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(2), My.Resources.In3_selected)
    Dim foo_Res_In4_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(3), My.Resources.In4_selected)
    Dim foo_Res_In5_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(4), My.Resources.In5_selected)
    Dim foo_Res_In6_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(5), My.Resources.In6_selected)
    Dim foo_Res_In7_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(6), My.Resources.In7_selected)
    Dim foo_Res_In8_selected As New DataVisualization.Charting.NamedImage(Res_In_Image_selected(7), My.Resources.In8_selected)

    Dim foo_settings_protected As New DataVisualization.Charting.NamedImage(Res_SettingsProtected(0), My.Resources.SettingsProtected)

    Dim foo_Res_no_input_selected_LightGray2 As New DataVisualization.Charting.NamedImage(Res_no_input_selected_LightGray2(0), My.Resources.no_input_selected_LightGray2)

    ''' <summary>
    ''' Entries 1 to 13 are filled only by Dark_Graph; Position_Lables does nothing while L_dB(1) is
    ''' Nothing.
    ''' </summary>
    Dim L_dB(13) As Label 'now only 13 the 14th label 'LightSaber' will be set as invisible

    ''' <summary>
    ''' Frequencies in Hz for the X axis labels, with the same index as L_dB; index 0 is never
    ''' placed, since Position_Lables loops from 1.
    ''' </summary>
    Dim V_dB As Double() = {0, 20, 30, 50, 100, 200, 300, 500, 1000, 2000, 3000, 5000, 10000, 20000}
    Public TB_dBScale_Value As Integer

    ''' <summary>
    ''' Half of the visible dB range before Y_Scale_IntervallOffset is added, as last passed to
    ''' yScaleValuesChanged; Position_Y_Lables and Change_Y2_Scaling read it.
    ''' </summary>
    Public Scale_dB_Single As Single 'muss eventuell raus

    ''' <summary>
    ''' The 31 dB labels created by Add_Y_Lable and positioned by Position_Y_Lables.
    ''' </summary>
    Dim L_Y_dB() As Label

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)


    End Sub

    ''' <summary>
    ''' Sends the pointer frequency rounded to whole Hz and the level rounded to 0.1 dB to the main
    ''' window; Direct_FreqAndAmp2 below does the same for calls inside this control.
    ''' </summary>
    Public Sub DoRaiseEvent()

        RC1.Direct_FreqAndAmp2(Math.Round(Mouse_Freq_Hz), Math.Round(Mouse_Amp_dB, 1))

    End Sub

    Sub Direct_FreqAndAmp2()

        RC1.Direct_FreqAndAmp2(Math.Round(Mouse_Freq_Hz), Math.Round(Mouse_Amp_dB, 1))       ' displays Mouse Freq and Amp in main Window

    End Sub

    ''' <summary>
    ''' Selects a filter from outside the graph: it makes FilterEQ_Nr current, restyles the lines if
    ''' the graph shows the same kind (input or channel) as the caller, then sets the parameter type
    ''' to MeNothing when Leave is True or to FPT otherwise and raises the parameter-type event with
    ''' it.
    ''' </summary>
    Sub SingleEQDemandsGraph(ByVal FilterEQ_Nr As Byte, ByVal Leave As Boolean, ByVal IoC As A_Communication.IoC_te, ByVal FPT As A_Communication.e_FPT)

        Set_FilterEQ_Nr(FilterEQ_Nr)

        ' Series names and preset arrays differ between inputs and channels, so restyling for the
        ' other kind would address the wrong curves.
        If Graph_AoA.IoC = IoC Then

            Set_EQ_Line_and_Lable_Attributes(-1, IsSelected_e.is_nothing)

        End If

        If Leave Then
            G_Winkel_Parameter = A_Communication.e_FPT.MeNothing

        Else
            G_Winkel_Parameter = FPT

        End If

        A_Filterkurven.Set_FilterParameterType_RaiseEvent(G_Winkel_Parameter)

    End Sub

    ''' <summary>
    ''' Starts a drag. The parameter type is saved first so Chart1_MouseUp can restore it, since a
    ''' press may switch it to Q or FC_and_Gain. The pointer and filter values are then frozen, and
    ''' FilterSelectHandler2 and Change_Q measure every later drag step from these frozen values.
    ''' </summary>
    Private Sub Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles Chart1.MouseDown

        G_Winkel_Parameter_Previous = G_Winkel_Parameter


        ' When the password check fails, nothing is frozen and no edit state is set, though
        ' G_Winkel_Parameter_Previous has already been saved.
        If A_Password.Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then Exit Sub

        G_Make_Undo = A_Undo.eUndoPosition.eNothing
        Mouse_Moved = False
        G_Mouse_Button_Pressed = True

        ' Set Global Vars after mousebutton was pushed
        Dim My_Q_Index As Long
        Dim My_Gain_Index As Long
        Dim My_Fc_Point As Single
        Dim My_Gain_10____dB As Single

        ' Everything below needs a selection of 0 or more; -1, set in group mode when the pointer
        ' leaves the chart, skips freezing entirely.
        If G_FilterNr >= 0 Then

            Set_EQ_Line_and_Lable_Attributes(-1, IsSelected_e.is_nothing)


            ' Input filters: the right button turns an Fc or Gain_EQ hover into Q and keeps other
            ' types; the left button edits Fc and gain together as FC_and_Gain.
            If Graph_AoA.IoC = A_Communication.IoC_te.e_In And G_FilterNr > 0 Then

                If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then

                    If G_Winkel_Parameter = A_Communication.e_FPT.Fc Or
                        G_Winkel_Parameter = A_Communication.e_FPT.Gain_EQ Then
                        G_Winkel_Parameter = A_Communication.e_FPT.Q
                    End If
                    Chart1.Cursor = Cursors.SizeNS
                Else
                    Chart1.Cursor = Cursors.SizeAll
                    G_Winkel_Parameter = A_Communication.e_FPT.FC_and_Gain
                End If

                My_Q_Index = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Q_Index
                My_Fc_Point = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single
                My_Gain_Index = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain_Index
                My_Gain_10____dB = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single
            End If

            If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch And G_FilterNr > 0 Then

                ' Channel filters 6 and 7 keep the type chosen on hover, so a drag on them changes
                ' only Fc or the channel gain, as FilterSelectHandler2 decides from that type.
                If G_FilterNr <> 7 And G_FilterNr <> 6 Then

                    If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then

                        If G_Winkel_Parameter = A_Communication.e_FPT.Fc Or
                            G_Winkel_Parameter = A_Communication.e_FPT.Gain_EQ Then
                            G_Winkel_Parameter = A_Communication.e_FPT.Q
                        End If
                        Chart1.Cursor = Cursors.SizeNS
                    Else
                        Chart1.Cursor = Cursors.SizeAll
                        G_Winkel_Parameter = A_Communication.e_FPT.FC_and_Gain
                    End If

                End If

                My_Q_Index = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Q_Index
                My_Fc_Point = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single
                My_Gain_Index = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain_Index
                My_Gain_10____dB = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single
            End If

            ' Left press: freeze the pointer position, log10 of Fc, the gain and the table
            ' indices. Because the drag adds the pointer's decade offset to the filter's own log
            ' Fc, the filter does not jump to the pointer frequency on the first move.
            If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then

                Freq_Hz_Freeze = Mouse_Freq_Hz
                Amp_dB_Freeze = Mouse_Amp_dB
                Fc_Hz_Linear_Freeze = Math.Log10(My_Fc_Point)

                Gain_Index_Freeze = My_Gain_Index
                Gain_Freeze = My_Gain_10____dB
                ' Channel gain is stored in tenths of a dB, so it is divided by 10 here. Only a shown
                ' channel has one: at the start the graph shows no input or channel (IoCNr nothing).
                If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then Gain_Freeze_Filter = Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB / 10

                Q_Index_Freeze = My_Q_Index
            End If

            ' Right press: only the vertical base and the Q index are frozen, since right drags
            ' change Q or, on channels, the channel gain.
            If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then

                Amp_dB_Freeze = Mouse_Amp_dB
                If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then ChGain_Freeze = Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB / 10
                Q_Index_Freeze = My_Q_Index
            End If
        End If

        ' Selection 0 on a channel means no filter: a right drag there changes the channel gain,
        ' which Change_Q handles in its branch for 0, 6 and 7.
        If G_FilterNr = 0 And Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

            If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then

                Amp_dB_Freeze = Mouse_Amp_dB
                ChGain_Freeze = Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB / 10

            End If
        End If

        ' Shows the pointer frequency and level in the main window at once.
        Direct_FreqAndAmp2()

    End Sub

    ''' <summary>
    ''' Maps the parameter type to a cursor; types without a case, such as FC_and_Gain, keep the
    ''' current cursor, which the press has already set.
    ''' </summary>
    Private Sub Set_Chart1_Cursor()

        Select Case G_Winkel_Parameter

            Case A_Communication.e_FPT.Fc

                If G_Radius_closest > 0 Then
                    Chart1.Cursor = G_Cursor_XOVER
                Else
                    Chart1.Cursor = Cursors.SizeWE
                End If

            Case A_Communication.e_FPT.Gain_Channel

                Chart1.Cursor = Cursors.SizeNS

            Case A_Communication.e_FPT.Gain_EQ

                Chart1.Cursor = Cursors.SizeNS

            Case A_Communication.e_FPT.Q

                Chart1.Cursor = G_Cursor_Q

            Case A_Communication.e_FPT.MeNothing

                Chart1.Cursor = Cursors.Default

        End Select

    End Sub

    ''' <summary>
    ''' Ends a drag: it restores the type saved on press, then records one undo entry for the whole
    ''' drag, only when the pointer moved and a value actually changed.
    ''' </summary>
    Private Sub Chart1_MouseUp(sender As Object, e As MouseEventArgs) Handles Chart1.MouseUp

        G_Winkel_Parameter = G_Winkel_Parameter_Previous

        G_Mouse_Button_Pressed = False


        If Mouse_Moved And Graph_Value_Changed Then

            Graph_Value_Changed = False
            Undo_GlobalS = 0
            Undo_GlobalP = A_Communication.OLD_RENBELIX_Parameter_13_te._eNothing
            A_Undo.AddPresetToUndo(A_Undo.eUndoPosition.eNext)

        End If

        ' G_Mouse_Button_Pressed is already False here, so the restyling below uses the hover
        ' color instead of the pressed color.
        Set_Chart1_Cursor()

        Set_EQ_Line_and_Lable_Attributes(-1, IsSelected_e.is_nothing)

        If G_FilterNr > -1 Then
            Direct_FreqAndAmp2()
        End If

    End Sub

    ''' <summary>
    ''' Runs one hover step on entering so cursor, selection and highlight fit the pointer before
    ''' the first move event; this call bypasses the ongoing guard.
    ''' </summary>
    Private Sub Chart1_MouseEnter(sender As Object, e As EventArgs) Handles Chart1.MouseEnter

        Chart1_MouseMove()

    End Sub

    ''' <summary>
    ''' Event wrapper around the hover and drag step. The ongoing flag drops events that arrive
    ''' while a step is still running; Delta_Time_Take is called with 0 before the step and with 1
    ''' after it only when a value changed.
    ''' </summary>
    Private Sub Chart1_MouseMove(sender As Object, e As MouseEventArgs) Handles Chart1.MouseMove

        If ongoing = False Then


            MousePosition_old = MousePosition

            ongoing = True
            Delta_Time_Take(4, 0)

            Dim y = Chart1_MouseMove()

            ' Graph_Value_Changed_new is set by Graph_Change_Value and consumed here, unlike
            ' Graph_Value_Changed, which lasts until the button is released.
            If Graph_Value_Changed_new Then
                Graph_Value_Changed_new = False
                Delta_Time_Take(4, 1)
            End If

            ongoing = False

        End If


    End Sub

    ''' <summary>
    ''' Converts the pointer to dB, Hz and log10 Hz and computes the drag deltas from the frozen
    ''' press values. It returns True only when Freigabe_Mouse_in_Chart_F is set and the pointer is
    ''' at a new pixel; otherwise every value keeps its last state.
    ''' </summary>
    Private Function Get_Mouse_to_Amp_Freq_Fc_and_calc_Delta() As Boolean

        Dim q As Boolean

        Dim Mouse_Pointer As Drawing.Point = Chart1.PointToClient(Control.MousePosition)

        If Freigabe_Mouse_in_Chart_F Then

            If Old_Mouse_X <> Mouse_Pointer.X Or Old_Mouse_Y <> Mouse_Pointer.Y Then

                Old_Mouse_X = Mouse_Pointer.X
                Old_Mouse_Y = Mouse_Pointer.Y

                Dim my_x As Integer = Mouse_Pointer.X
                Dim my_y As Integer = Mouse_Pointer.Y

                Dim MyP_Limit As Integer = Chart1.ClientSize.Height
                Dim MyL_Limit As Integer = Chart1.ClientSize.Width

                ' Clamp to the client area so PixelPositionToValue never maps a point outside the
                ' chart; with a width of 800, X = 812 during a drag becomes 799.
                If my_x >= MyL_Limit Then my_x = MyL_Limit - 1
                If my_x < 0 Then my_x = 0
                If my_y >= MyP_Limit Then my_y = MyP_Limit - 1
                If my_y < 0 Then my_y = 0

                Mouse_Amp_dB = Chart1.ChartAreas("ChartArea1").AxisY.PixelPositionToValue(my_y)
                Mouse_Freq_Hz = (10 ^ (Chart1.ChartAreas("ChartArea1").AxisX.PixelPositionToValue(my_x)))  ' all datas are execce 10 ! check Eval print
                Mouse_Fc_Hz_Linear = Chart1.ChartAreas("ChartArea1").AxisX.PixelPositionToValue(my_x)

                Mouse_Pixel_Y = Chart1.ChartAreas("ChartArea1").AxisY.ValueToPixelPosition(Mouse_Amp_dB)

                Mouse_Pixel_X = Chart1.ChartAreas("ChartArea1").AxisX.ValueToPixelPosition(Mouse_Freq_Hz)

                ' Deltas are measured from the values frozen on the last press; they only matter
                ' while a button is held, which is when FilterSelectHandler2 and Change_Q read
                ' them.
                Amp_dB_Delta = Mouse_Amp_dB - Amp_dB_Freeze
                Freq_Hz_Delta = Mouse_Freq_Hz - Freq_Hz_Freeze
                Fc_Hz_Linear_Delta = Mouse_Fc_Hz_Linear - Math.Log10(Freq_Hz_Freeze)

                q = True
            End If
        End If

        Return q

    End Function

    ''' <summary>
    ''' One hover and drag step. With no button held it finds the nearest Fc point, classifies
    ''' distance and angle into a parameter type and selects that filter; then FilterSelectHandler2
    ''' applies any drag. When the type or selection changed, it raises the type event (not in group
    ''' mode) and restyles the lines. Exceptions are swallowed, and the result is True in every
    ''' case.
    ''' </summary>
    Private Function Chart1_MouseMove() As Boolean

        Try

            Dim MouseMoved As Boolean = Get_Mouse_to_Amp_Freq_Fc_and_calc_Delta()

            If MouseMoved Then

                Mouse_Moved = True

                ' Selection changes only while no button is held, so a drag stays on the filter
                ' picked before the press even when the pointer crosses other Fc points.
                If Control.MouseButtons = Windows.Forms.MouseButtons.None Then

                    '----------------------------kein Button gedrückt------------------------------------------

                    Find_the_next_Filter()
                    Calculate_Winkel_zur_Maus()
                    Set_FilterEQ_Nr(G_FilterNr_closest)

                    If Graph_AoA.IsGroup = False Then
                        Call_UC_Overview1_Element_Mouse_Enter()
                    End If

                End If

                '-------------------------------------------------------------------------------------

                FilterSelectHandler2()

                ' Flags are cleared only after both consumers ran, so the event and the restyling
                ' happen once per change.
                If G_Winkel_Parameter_changed_F Or G_FilterNr_changed_F Then

                    If Graph_AoA.IsGroup = False Then
                        A_Filterkurven.Set_FilterParameterType_RaiseEvent(G_Winkel_Parameter)
                    End If

                    If G_FilterNr_changed_F And Not l_IoCNr_changed Then
                        Set_EQ_Line_and_Lable_Attributes(-1, IsSelected_e.is_nothing)
                    End If


                    l_IoCNr_changed = False
                    G_FilterNr_changed_F = False
                    G_Winkel_Parameter_changed_F = False

                End If

            End If

        Catch ex As Exception

        End Try


        Return True

    End Function

    ''' <summary>
    ''' Leaves editing mode with type MeNothing and the default cursor. In group mode it deselects
    ''' (G_FilterNr -1, previous value kept) and restyles; otherwise it registers a leave event with
    ''' the mouse-move handler when a filter was selected, switches the overview's link window state
    ''' off and raises MeNothing.
    ''' </summary>
    Public Sub Chart1_Check_if_Mouse_is_outside()

        G_Winkel_Parameter = A_Communication.e_FPT.MeNothing
        Set_Chart1_Cursor()

        If Graph_AoA.IsGroup Then
            G_FilterNr_old = G_FilterNr
            G_FilterNr = -1

            Set_EQ_Line_and_Lable_Attributes(G_FilterNr, IsSelected_e.is_nothing)
        Else

            If G_FilterNr > 0 Then
                A_MouseMove_Handler.Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_HPF_Graph, 0, A_MouseMove_Handler.Event_e.e_Leave, A_Communication.e_FPT.MeNothing)
            End If

            RC1.UC_Overview1.ChangeLinkWindowState(False)
            A_Filterkurven.Set_FilterParameterType_RaiseEvent(A_Communication.e_FPT.MeNothing)


        End If

    End Sub

    Private Sub Chart1_MouseLeave1(sender As Object, e As EventArgs) Handles Chart1.MouseLeave

        Chart1_Check_if_Mouse_is_outside()

    End Sub

    ''' <summary>
    ''' Wheel input reaches Chart1_MouseWheel_2 through WndProc, so this handler returns at once.
    ''' </summary>
    Private Sub Chart1_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseWheel

        Exit Sub

    End Sub


    ''' <summary>
    ''' Applies one wheel notch (Direction +1 or -1) to the parameter type chosen by hovering:
    ''' filter gain, Fc, Q or channel gain. The ongoing guard and the password check come first.
    ''' </summary>
    Private Sub Chart1_MouseWheel_2(ByVal Direction As Integer)

        If ongoing Then Exit Sub
        ongoing = True

        EVAL_cnt_Graph += 1

        If A_Password.Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then
            ongoing = False
            Exit Sub
        End If

        If (G_FilterNr >= 0) Then

            If Graph_AoA.IoC = A_Communication.IoC_te.e_In Then

                If G_Winkel_Parameter = A_Communication.e_FPT.Gain_EQ Then

                    Dim A_Type As String = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Type____Name         ' 1..7 No filter at Notch range ( no Notch on ch01_07(0..6))
                    Dim Gain_10____dB_Temp_double As Double

                    Select Case A_Type
                        Case "Notch"
                            ' Notch gain moves 1 dB per notch; the gain types in Case Else move
                            ' 0.1 dB, so 3.0 dB becomes 3.1 dB on an upward notch.
                            Gain_10____dB_Temp_double = CDec(Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single) + 1 * Direction
                        Case "Allpass 180", "Allpass 360", "VariQ Lo", "VariQ Hi"

                        Case Else

                            Dim Temp As Decimal = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single
                            last_val = Temp
                            Gain_10____dB_Temp_double = CDec(Temp) + 0.1 * Direction

                    End Select


                    ' =============================  Set value
                    EVAL_WINDOW.Print_Eval_Mouse("new: " & Gain_10____dB_Temp_double & ", ")
                    Graph_Change_Value(Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single, Gain_10____dB_Temp_double)

                ElseIf G_Winkel_Parameter = A_Communication.e_FPT.Fc Then

                    Dim My_Double As Double

                    ' Input Fc steps twice per notch: first by 1.5 %, then by 0.005 decade (about
                    ' 1.16 %), rounded to whole Hz. Upward from 1000 Hz: 1015, then 10^(3.0065 +
                    ' 0.005) ≈ 1026.8, which rounds to 1027 Hz.
                    My_Double = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single * (1 + Direction * 0.015)

                    Dim Temp_double As Double = Math.Round(10 ^ (Math.Log10(My_Double) + (Direction * 0.005)))

                    ' If rounding lands exactly on the intermediate value, one Hz in the notch
                    ' direction is used instead.
                    If Temp_double = My_Double Then Temp_double = My_Double + Direction

                    ' =============================  Set value
                    Graph_Change_Value(Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Temp_double)
                    ' ==========================================
                ElseIf G_Winkel_Parameter = A_Communication.e_FPT.Q Then

                    Change_Q(Direction)

                End If


            ElseIf Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

                If G_Winkel_Parameter = A_Communication.e_FPT.Gain_EQ Then

                    Dim A_EQ_or_Filter As Filter_or_EQ_e

                    If G_FilterNr > 0 Then
                        A_EQ_or_Filter = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Filter_or_EQ
                    Else
                        A_EQ_or_Filter = Filter_or_EQ_e.e_Filter
                    End If

                    Dim A_Type As String = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Type____Name         ' 1..7 No filter at Notch range ( no Notch on ch01_07(0..6))
                    Dim Gain_10____dB_Temp_double As Double

                    Select Case A_Type
                        Case "Notch"
                            Gain_10____dB_Temp_double = CDec(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single) + 1 * Direction
                        Case "Allpass 180", "Allpass 360", "VariQ Lo", "VariQ Hi"

                        Case Else
                            ' Same step sizes as for inputs: 1 dB for Notch, 0.1 dB otherwise.
                            Gain_10____dB_Temp_double = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single + 0.1 * Direction

                    End Select

                    ' =============================  Set value
                    Graph_Change_Value(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single, Gain_10____dB_Temp_double)
                    ' ==========================================

                ElseIf G_Winkel_Parameter = A_Communication.e_FPT.Gain_Channel Then  '------------- change GainTotal

                    Dim Gain_10____dB_Temp_double As Double

                    ' Channel gain is stored in tenths of a dB; converting to dB, adding 0.1 dB
                    ' and converting back adds 1 per notch, so 35 (3.5 dB) becomes 36.
                    Gain_10____dB_Temp_double = (Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB / 10 + 0.1 * Direction) * 10

                    ' =============================  Set value
                    Graph_Change_Value(Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB, Gain_10____dB_Temp_double)
                    ' ==========================================
                ElseIf G_Winkel_Parameter = A_Communication.e_FPT.Q Then

                    Change_Q(Direction)

                Else

                    ' Other types on a channel step Fc: filters 6 and 7 go through the SW_Ch_LPF
                    ' filter control's increment routine, followed by a group redraw in group
                    ' mode; the rest step by 0.005 decade.
                    If G_FilterNr > 0 Then

                        If G_FilterNr = 6 Or G_FilterNr = 7 Then

                            If Graph_AoA.IsGroup Then

                                SW_Ch_LPF.P_UserC_Filter.IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(Direction, Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Nothing)

                                Graph_AoA.Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, G_FilterNr)

                            Else

                                SW_Ch_LPF.P_UserC_Filter.IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(Direction, Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Nothing)

                            End If

                        Else


                            Dim My_Double As Double

                            My_Double = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single

                            ' A step of 0.005 decade is about 1.16 %, rounded to whole Hz: 100 Hz
                            ' becomes 101 Hz. At 20 Hz the result 20.23 rounds back to 20, so the
                            ' next line forces 21 Hz.
                            Dim Temp_double As Double = Math.Round(10 ^ (Math.Log10(My_Double) + (Direction * 0.005)))
                            If Temp_double = My_Double Then Temp_double = My_Double + Direction

                            ' =============================  Set value
                            Graph_Change_Value(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Temp_double)
                            ' ==========================================

                            If Graph_Value_Changed_new And Graph_AoA.IsGroup = False Then
                                ' The overview refresh is requested only when the write changed
                                ' something and not in group mode, where Graph_Change_Value has
                                ' already redrawn the group graph.
                                RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

                            End If

                        End If
                    End If


                End If
            End If

        End If
        ongoing = False
        G_FilterNr_changed_F = False

    End Sub

    ''' <summary>
    ''' Measures the pointer against the Fc point of filter Fi_Nr and stores position, distance and
    ''' angle in the G_ fields. Radius is a running minimum: when this distance is smaller, the
    ''' caller's value is lowered and True is returned. Find_the_next_Filter passes the same
    ''' variable for each filter to find the nearest; Calculate_Winkel_zur_Maus passes a large value
    ''' only to refresh distance and angle.
    ''' </summary>
    Public Function Set_Global_Delta_X_Y_R_A_from_PointFc_to_Mouse(ByVal Fi_Nr As Integer, ByRef Radius As Integer) As Boolean

        Dim Ergebnis As Boolean
        Dim Point_Fc As Integer
        Dim Anzahl_Fc_Points As Integer

        Dim My_XY_Point As DataVisualization.Charting.DataPoint

        If Graph_AoA.IoC = A_Communication.IoC_te.e_In Then

            Point_Fc = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(Fi_Nr).PointFc
            Anzahl_Fc_Points = Chart1.Series("InputEQ" & Fi_Nr).Points.Count
            My_XY_Point = Chart1.Series("InputEQ" & Fi_Nr).Points(Point_Fc)

            G_Fc_Pixel_X = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(Fi_Nr).Fc_Pixel_X
            G_Fc_Pixel_Y = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(Fi_Nr).Fc_Pixel_Y

        End If

        If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

            Point_Fc = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(Fi_Nr).PointFc
            Anzahl_Fc_Points = Chart1.Series("FilterAndEQ" & Fi_Nr).Points.Count

            ' A channel series without points leaves the Fc pixel fields unchanged.
            If Anzahl_Fc_Points > 0 Then

                My_XY_Point = Chart1.Series("FilterAndEQ" & Fi_Nr).Points(Point_Fc)

                G_Fc_Pixel_X = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(Fi_Nr).Fc_Pixel_X
                G_Fc_Pixel_Y = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(Fi_Nr).Fc_Pixel_Y

            End If

        End If

        ' Only an Fc point index from 1 to count - 1 is measured; otherwise the G_ fields keep
        ' their previous values and the result is False.
        If Point_Fc > 0 And Point_Fc < Anzahl_Fc_Points Then

            G_Delta_Pixel_X = G_Fc_Pixel_X - Mouse_Pixel_X
            G_Delta_Pixel_Y = G_Fc_Pixel_Y - Mouse_Pixel_Y

            ' The Integer assignment rounds the distance: deltas of 30 and 40 pixels give 50, with
            ' an angle of atan(40/30) ≈ 53 degrees and sign +1, meaning the pointer is above the
            ' point.
            G_Radius = Math.Sqrt(G_Delta_Pixel_X ^ 2 + G_Delta_Pixel_Y ^ 2)
            ' IIf evaluates both branches, but / on integers yields a Double, so a zero X delta
            ' produces Infinity or NaN instead of an exception, and 90 is chosen.
            G_Angel = IIf(G_Delta_Pixel_X = 0, 90, Math.Round(Math.Atan(G_Delta_Pixel_Y / G_Delta_Pixel_X) * 180 / Math.PI))
            G_Angel_Sign = Math.Sign(G_Delta_Pixel_Y)
            ' Only steepness counts for the classification, not whether the pointer is left or
            ' right of the point; above or below is kept in G_Angel_Sign.
            G_Angel = Math.Abs(G_Angel)

            If Radius > G_Radius Then
                Radius = G_Radius
                Ergebnis = True
            End If
        End If

        Return Ergebnis

    End Function

    ''' <summary>
    ''' Finds the filter whose Fc point is nearest the pointer and leaves it in G_FilterNr_closest,
    ''' or 0 for none; only pointers inside the chart's scale range are tested. Inputs and channels
    ''' test their own filters 1 to 7, except that with the crossover link active outside group mode
    ''' the HPF and LPF points of all linked channels compete, and a winner on another channel is
    ''' brought up in the overview.
    ''' </summary>
    Private Sub Find_the_next_Filter()

        Dim Ergebnis As Boolean
        Dim R_Array() As Integer

        ' Starting minimum far above any pixel distance; each nearer point lowers it, so the last
        ' filter that returns True is the nearest.
        Dim global_Radius As Integer = 1000000

        l_G_FilterNr_closest_old = G_FilterNr_closest

        G_FilterNr_closest = 0

        Dim global_ChNr As Byte = Graph_AoA.IoCNr

        If Mouse_Freq_Hz > Graph_AoA.ChartVar.xScaleValues.von And Mouse_Freq_Hz < Graph_AoA.ChartVar.xScaleValues.bis _
            And Mouse_Amp_dB > Graph_AoA.ChartVar.yScaleValues.von And Mouse_Amp_dB < Graph_AoA.ChartVar.yScaleValues.bis Then

            ' --------------------------------------------------------------------
            If Graph_AoA.IoC = A_Communication.IoC_te.e_In Then

                ' Input filters count only while both the EQ bank and the filter itself are
                ' switched on.
                For FiNr As Integer = 1 To 7  ' No filter at Notch range ( no Notch on ch01_07(0..6))

                    If Preset_Zero.In(Graph_AoA.IoCNr).EQ_Bank_OnOff Then

                        If Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Filter_OnOff Then

                            Ergebnis = Set_Global_Delta_X_Y_R_A_from_PointFc_to_Mouse(FiNr, global_Radius)
                            If Ergebnis Then G_FilterNr_closest = FiNr

                        End If

                    End If

                Next

            End If


            If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

                If RC1.UC_Overview1.G_XOVER_is_active_F = False Or Graph_AoA.IsGroup Then

                    For FiNr As Integer = 1 To 7  ' No filter at Notch range ( no Notch on ch01_07(0..6))

                        If Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(FiNr).Filter_OnOff Then

                            ' And binds tighter than Or: filters 6 and 7 qualify on their own
                            ' switch, while filters 1 to 5 also need the EQ bank on.
                            If FiNr > 5 Or FiNr <= 5 And Preset_Zero.Ch(Graph_AoA.IoCNr).EQ_Bank_OnOff Then

                                Ergebnis = Set_Global_Delta_X_Y_R_A_from_PointFc_to_Mouse(FiNr, global_Radius)
                                If Ergebnis Then G_FilterNr_closest = FiNr

                            End If

                        End If

                    Next

                Else

                    Dim Mouse_Fc As Double = ConvertHzToPoint_Fix(Mouse_Freq_Hz)

                    ' Two slots per channel: slot (ch - 1) * 2 holds the distance to filter 6, the
                    ' next slot the distance to filter 7.
                    ReDim R_Array(A_Filterkurven.G_NrOfAvailableChannels * 2 - 1)

                    Dim Go4Me As Boolean
                    Dim Select_KontextUserdir_Single As Integer
                    Dim Select_KontextUserdir_Multiple As Boolean
                    Dim HPFKontextuserdirP As Integer
                    Dim TPFKontextuserdirP As Integer

                    Dim arraynr As Integer
                    For i As Integer = 1 To A_Filterkurven.G_NrOfAvailableChannels

                        ' This branch runs only with the crossover link active, so only channels
                        ' routed like the master take part, unless the flag on the next line
                        ' admits every channel.
                        Go4Me = IIf(RC1.UC_Overview1.G_XOVER_is_active_F, Preset_Zero.Ch(i).SameRoutingAsMaster, True)

                        If Go4Me Or G_RENBELIX23_or_single_Input Then

                            TPFKontextuserdirP = Preset_Zero.Ch(i).Filter_Set(6).Fc_Pixel_X
                            HPFKontextuserdirP = Preset_Zero.Ch(i).Filter_Set(7).Fc_Pixel_X

                            ' Counts channels whose range between the HPF and LPF Fc pixel X
                            ' contains the pointer; Select_KontextUserdir_Single keeps the last
                            ' such channel, and Select_KontextUserdir_Multiple is set when there
                            ' are two or more.
                            If Mouse_Pixel_X >= HPFKontextuserdirP And Mouse_Pixel_X < TPFKontextuserdirP Then

                                If Select_KontextUserdir_Single > 0 Then

                                    Select_KontextUserdir_Multiple = True

                                End If
                                Select_KontextUserdir_Single = i

                            End If

                            If Preset_Zero.Ch(i).Filter_Set(6).Filter_OnOff Then

                                ' Disabled filters and excluded channels get 1000000, so they
                                ' cannot be nearest while any enabled point exists, and the slot
                                ' numbering stays fixed.
                                R_Array(arraynr) = Math.Sqrt((Preset_Zero.Ch(i).Filter_Set(6).Fc_Pixel_X - Mouse_Pixel_X) ^ 2 + (Preset_Zero.Ch(i).Filter_Set(6).Fc_Pixel_Y - Mouse_Pixel_Y) ^ 2)
                                arraynr += 1

                            Else
                                R_Array(arraynr) = 1000000
                                arraynr += 1
                            End If

                            If Preset_Zero.Ch(i).Filter_Set(7).Filter_OnOff Then
                                R_Array(arraynr) = Math.Sqrt((Preset_Zero.Ch(i).Filter_Set(7).Fc_Pixel_X - Mouse_Pixel_X) ^ 2 + (Preset_Zero.Ch(i).Filter_Set(7).Fc_Pixel_Y - Mouse_Pixel_Y) ^ 2)
                                arraynr += 1

                            Else
                                R_Array(arraynr) = 1000000
                                arraynr += 1

                            End If

                        Else

                            R_Array(arraynr) = 1000000
                            arraynr += 1
                            R_Array(arraynr) = 1000000
                            arraynr += 1

                        End If

                    Next i

                    ' With no channel or several channels under the pointer, the nearest point
                    ' over all slots wins. Slot 5, for example, gives channel (5 >> 1) + 1 = 3
                    ' and, being odd, filter 7. Slot 0 is the default, so when it holds the
                    ' minimum, filter 6 of channel 1 is chosen.
                    If Select_KontextUserdir_Single = 0 Or Select_KontextUserdir_Multiple Then


                        Dim my_val As Integer = R_Array(0)
                        Dim my_itm As Integer

                        For i As Integer = 1 To arraynr - 1

                            If my_val > R_Array(i) Then
                                my_val = R_Array(i)
                                my_itm = i
                            End If

                        Next i


                        global_ChNr = (my_itm >> 1) + 1
                        G_FilterNr_closest = IIf((my_itm And 1) > 0, 7, 6)

                    Else

                        ' Exactly one channel's range contains the pointer: that channel wins, and
                        ' filter 7 is chosen when its Fc point is nearer than filter 6's,
                        ' otherwise filter 6.
                        If Select_KontextUserdir_Single > 0 Then

                            global_ChNr = CByte(Select_KontextUserdir_Single)

                            G_FilterNr_closest = IIf(R_Array((Select_KontextUserdir_Single - 1) * 2) > R_Array((Select_KontextUserdir_Single - 1) * 2 + 1), 7, 6)

                        End If
                    End If


                    ' A winner on another channel makes the overview show that channel, for
                    ' example "Ch_03"; l_IoCNr_changed tells Chart1_MouseMove about the switch.
                    If global_ChNr <> Graph_AoA.IoCNr Then

                        l_IoCNr_changed = True

                        RC1.UC_Overview1.SetInCh("Ch_" & global_ChNr.ToString("D2"), False)
                    End If
                End If
            End If
        Else

            G_FilterNr_closest = 0

        End If

    End Sub

    ''' <summary>
    ''' Turns the pointer's position relative to the closest Fc point into the parameter type to
    ''' edit. Within 65 pixels the default is Fc; for Bell and Notch a steep approach (more than 45
    ''' degrees) picks Gain_EQ on the side away from 0 dB and Q on the other side, and VariQ types
    ''' pick Q. Bass subterm types get Fc whatever the angle. A closest filter of 0 at the end
    ''' forces MeNothing.
    ''' </summary>
    Private Sub Calculate_Winkel_zur_Maus()

        Dim my_winkel_parmeter As A_Communication.e_FPT = G_Winkel_Parameter
        Dim my_winkel2 As A_Communication.e_FPT = G_Winkel_Parameter

        Dim my_gloal_Radius_closest As Integer = G_Radius_closest
        Dim my_radius As Integer = 100000
        Dim My_global_FilterNr_closestold As Integer = 0
        Dim My_FType As A_FilterRoutines.FilterType_Index_e
        Dim My_gainsingle As Single

        If G_FilterNr_closest > 0 Then

            My_global_FilterNr_closestold = G_FilterNr_closest
            ' Called with a large radius only to refresh G_Radius and the angle for this filter.
            Set_Global_Delta_X_Y_R_A_from_PointFc_to_Mouse(G_FilterNr_closest, my_radius)   '  Winkel mit Filter

            G_Radius_closest = 0

            ' Refreshes the crossover-link flag from the overview's checkbox; Find_the_next_Filter
            ' reads it on the next move.
            RC1.UC_Overview1.G_XOVER_is_active_F = RC1.UC_Overview1.B_FxLink_Ch_08.Checked

            Select Case Graph_AoA.IoC

                Case A_Communication.IoC_te.e_In

                    My_FType = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(G_FilterNr_closest).Type___Index
                    My_gainsingle = CSng(Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(G_FilterNr_closest).Gain__Single)

                Case A_Communication.IoC_te.e_Ch

                    My_FType = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(G_FilterNr_closest).Type___Index
                    My_gainsingle = CSng(Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(G_FilterNr_closest).Gain__Single)

            End Select

            If G_Radius < 65 Then

                my_winkel2 = A_Communication.e_FPT.Fc

                Select Case My_FType

                    Case A_FilterRoutines.FilterType_Index_e.Butterworth, A_FilterRoutines.FilterType_Index_e.Bessel, A_FilterRoutines.FilterType_Index_e.Linkwitz
                        my_winkel2 = A_Communication.e_FPT.Fc

                    Case A_FilterRoutines.FilterType_Index_e.Bell, A_FilterRoutines.FilterType_Index_e.Notch
                        If (G_Angel > 45 Or G_Angel < -45) Then

                            ' G_Angel_Sign >= 0 means the pointer is level with or above the
                            ' point. With a gain of 0 dB or more that side selects gain and the
                            ' side below selects Q; a negative gain swaps the sides.
                            If My_gainsingle >= 0 Then

                                my_winkel2 = CType(IIf(G_Angel_Sign >= 0, A_Communication.e_FPT.Gain_EQ, A_Communication.e_FPT.Q), A_Communication.e_FPT)

                            Else

                                my_winkel2 = CType(IIf(G_Angel_Sign < 0, A_Communication.e_FPT.Gain_EQ, A_Communication.e_FPT.Q), A_Communication.e_FPT)

                            End If
                        End If

                    Case A_FilterRoutines.FilterType_Index_e.VariQ_Lo, A_FilterRoutines.FilterType_Index_e.VariQ_Hi
                        If (G_Angel > 45 Or G_Angel < -45) Then
                            my_winkel2 = A_Communication.e_FPT.Q
                        End If
                End Select
            Else

                If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

                    my_winkel2 = IIf(Graph_AoA.IsGroup, A_Communication.e_FPT.MeNothing, A_Communication.e_FPT.Gain_Channel)

                End If

                ' Beyond 65 pixels no filter stays selected; because the closest filter becomes 0,
                ' the type chosen above is replaced by MeNothing further down.
                My_global_FilterNr_closestold = 0

            End If

            Select Case Graph_AoA.IoC

                Case A_Communication.IoC_te.e_In

                    My_FType = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(G_FilterNr_closest).Type___Index

                Case A_Communication.IoC_te.e_Ch

                    My_FType = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(G_FilterNr_closest).Type___Index

            End Select

            Select Case My_FType

                Case A_FilterRoutines.FilterType_Index_e.Bass_1Band_PEQ_Subterm,
                      A_FilterRoutines.FilterType_Index_e.Bass_Notch_7Band_Subterm,
                      A_FilterRoutines.FilterType_Index_e.Bass_Shelv_Lo_6_Subterm

                    my_winkel2 = A_Communication.e_FPT.Fc

            End Select

        Else
            Select Case Graph_AoA.IoC
                Case A_Communication.IoC_te.e_In
                    my_winkel2 = A_Communication.e_FPT.MeNothing
                Case A_Communication.IoC_te.e_Ch
                    my_winkel2 = IIf(Graph_AoA.IsGroup, A_Communication.e_FPT.MeNothing, A_Communication.e_FPT.Gain_Channel)
            End Select

        End If

        G_FilterNr_closest = My_global_FilterNr_closestold

        If G_FilterNr_closest = 0 Then

            my_winkel2 = A_Communication.e_FPT.MeNothing

        End If

        ' A change is flagged when the type differs from the previous move's or when
        ' G_Radius_closest changed, which the block above sets to 0 whenever a closest filter
        ' exists.
        G_Winkel_Parameter_changed_F = IIf(my_winkel_parmeter <> my_winkel2, True, False)

        If my_gloal_Radius_closest <> G_Radius_closest Then

            G_Winkel_Parameter_changed_F = True

        End If

        G_Winkel_Parameter = my_winkel2

        If G_Winkel_Parameter_changed_F = True Then

            Set_Chart1_Cursor()


        End If

        If l_G_FilterNr_closest_old <> G_FilterNr_closest Then
            G_FilterNr_closest_changed_F = True
        Else
            G_FilterNr_closest_changed_F = False
        End If


    End Sub

    ''' <summary>
    ''' Selects a filter; only a real change updates G_FilterNr_old and raises G_FilterNr_changed_F,
    ''' so repeating the same number triggers no restyling and no overview notification.
    ''' </summary>
    Public Sub Set_FilterEQ_Nr(ByVal p_G_FilterNr As Integer)
        If G_FilterNr <> p_G_FilterNr Then
            G_FilterNr_old = G_FilterNr
            G_FilterNr = p_G_FilterNr
            G_FilterNr_changed_F = True
        End If
    End Sub

    Public Sub Clear_FilterEQ_Nr(ByVal p_G_FilterNr As Integer)

        If G_FilterNr <> p_G_FilterNr Then
            G_FilterNr_old = G_FilterNr
            G_FilterNr = p_G_FilterNr
            G_FilterNr_changed_F = True
        End If
    End Sub


    ''' <summary>
    ''' Restyles two filters in two passes: the previous selection (G_FilterNr_old, or _FiNr when
    ''' that is 0) gets the normal semi-transparent look, then the current one (G_FilterNr, or _FiNr
    ''' when above 0) gets the hover or pressed color and a label at its Fc point. _FiNr -1 means no
    ''' override and no markers; a value of 0 or more adds a circle marker at the Fc point.
    ''' </summary>
    Public Sub Set_EQ_Line_and_Lable_Attributes(ByVal _FiNr As Integer, Optional IsSelected As IsSelected_e = IsSelected_e.is_nothing)

        ' Alpha values separate the states on one base color: 128 normal, 192 hover, 160 pressed.
        Color_Series_MouseLeft = Color.FromArgb(128, Dark_80)
        Color_Series_MouseOver = Color.FromArgb(192, Dark_80)
        Color_Series_MouseDown = Color.FromArgb(160, Dark_80)

        Dim IsOn As Boolean
        Dim FilterFc As UInteger
        Dim F_Name As String
        Dim My_Label As String
        Dim My_Series As DataVisualization.Charting.Series
        Dim FiNr As Integer
        Dim dB As Single

        Select Case Graph_AoA.IoC

            Case A_Communication.IoC_te.e_In

                FiNr = G_FilterNr_old
                If FiNr = 0 And _FiNr > 0 Then FiNr = _FiNr

                If FiNr >= 1 Then

                    ' Reset old Selected filter and EQ
                    IsOn = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Filter_OnOff
                    FilterFc = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).PointFc
                    F_Name = "InputEQ" & FiNr

                    My_Label = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Lable

                    My_Series = Chart1.Series(F_Name)
                    dB = CSng(Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Gain__Single)

                    ' VariQ types are treated as -15 dB, so their area is always shaded as a cut
                    ' is.
                    If Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Hi Or
                        Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Lo Then dB = -15

                    ' A positive gain colors the series Color and makes the secondary color
                    ' transparent; a gain of zero or less swaps the two.
                    If dB > 0 Then
                        My_Series.Color = Color_Series_MouseLeft
                        My_Series.BackSecondaryColor = Color.Transparent
                    Else
                        My_Series.Color = Color.Transparent
                        My_Series.BackSecondaryColor = Color_Series_MouseLeft
                    End If

                    My_Series.BorderWidth = 1
                    My_Series.BorderColor = Color.FromArgb(128, Dark_80)

                    My_Series = Nothing

                    If IsOn = True And FilterFc >= 20 And Chart1.Series(F_Name).Points.Count >= 300 Then ' a curve not yet drawn has no point at Fc


                        ' The point at index PointFc on the 300-point curve carries the filter's
                        ' label.
                        Dim My_XY_Point As DataVisualization.Charting.DataPoint = Chart1.Series(F_Name).Points(FilterFc)

                        My_XY_Point.Font = Font_Selected_11_bold
                        My_XY_Point.LabelForeColor = Color_Selected_white
                        My_XY_Point.LabelBackColor = Color.FromArgb(128, Dark_30)
                        My_XY_Point.Label = My_Label
                        My_XY_Point = Nothing

                    End If

                    FiNr = 0
                    FiNr = 0
                End If

                FiNr = G_FilterNr

                If _FiNr > 0 Then FiNr = _FiNr

                If FiNr > 0 Then

                    F_Name = "InputEQ" & FiNr

                    My_Series = Chart1.Series(F_Name)
                    dB = CSng(Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Gain__Single)
                    If Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Hi Or
                        Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Lo Then dB = -15

                    If dB > 0 Then
                        ' The pressed or hover color follows G_Mouse_Button_Pressed, which
                        ' MouseDown sets and MouseUp clears before calling this method.
                        My_Series.Color = IIf(G_Mouse_Button_Pressed, Color_Series_MouseDown, Color_Series_MouseOver)
                        My_Series.BackSecondaryColor = Color.Transparent
                    Else
                        My_Series.Color = Color.Transparent
                        My_Series.BackSecondaryColor = IIf(G_Mouse_Button_Pressed, Color_Series_MouseDown, Color_Series_MouseOver)
                    End If

                    My_Series = Nothing


                    My_Label = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).Lable

                    FilterFc = Preset_Zero.In(Graph_AoA.IoCNr).Filter_Set(FiNr).PointFc

                    If FilterFc >= 20 Then
                        If Chart1.Series(F_Name).Points.Count >= 300 Then

                            Dim My_XY_Point As DataVisualization.Charting.DataPoint = Chart1.Series(F_Name).Points(FilterFc)

                            ' An explicit _FiNr gets the dark label background; a selection
                            ' through G_FilterNr gets goldenrod.
                            If _FiNr >= 1 Then
                                My_XY_Point.LabelBackColor = Color.FromArgb(128, Dark_30)
                            Else
                                My_XY_Point.LabelBackColor = Color_Goldenrod
                            End If

                            My_XY_Point.Font = Font_Selected_11_bold
                            My_XY_Point.Label = My_Label
                            My_XY_Point.LabelForeColor = Color_Deselected_white

                            If _FiNr > -1 Then

                                My_XY_Point.MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                                My_XY_Point.MarkerSize = 7
                                My_XY_Point.MarkerColor = Color.DimGray
                                My_XY_Point.MarkerBorderWidth = 1
                                My_XY_Point.MarkerBorderColor = Color.White

                            End If

                            My_XY_Point = Nothing
                        End If
                    End If


                End If

            Case A_Communication.IoC_te.e_Ch

                ' The channel branch follows the input one, but only EQ-style curves get the fill,
                ' and G_FilterNr_old is reset once the restore is done.
                Dim My_FiNr = G_FilterNr_old
                If My_FiNr = 0 And _FiNr > 0 Then My_FiNr = _FiNr

                If My_FiNr > 0 Then

                    IsOn = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).Filter_OnOff
                    FilterFc = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).PointFc
                    F_Name = "FilterAndEQ" & My_FiNr

                    My_Label = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).Lable

                    With Chart1

                        With .Series(F_Name)

                            dB = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).Gain__Single

                            If Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Hi Or
                                Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Lo Then dB = -15

                            ' Only EQ-style curves get the semi-transparent fill; other curves are
                            ' simply gray.
                            If Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr).C_Style = Filter_or_EQ_e.e_EQ Then

                                If dB > 0 Then
                                    .Color = Color_Series_MouseLeft
                                    .BackSecondaryColor = Color.Transparent

                                Else
                                    .Color = Color.Transparent
                                    .BackSecondaryColor = Color_Series_MouseLeft
                                End If

                                .BorderWidth = 1
                                .BorderColor = Color.FromArgb(128, Dark_80)

                            Else

                                .Color = Color.Gray

                            End If
                        End With


                        If IsOn = True And FilterFc >= 20 Then

                            If Chart1.Series(F_Name).Points.Count >= 300 Then

                                With .Series(F_Name).Points(FilterFc)

                                    .Font = Font_Selected_11_bold
                                    .LabelForeColor = Color_Deselected_white
                                    .LabelBackColor = Color.FromArgb(128, Dark_30)

                                    .Label = My_Label

                                End With

                            End If

                        End If

                    End With

                    ' Clearing G_FilterNr_old makes later calls skip this restore pass until
                    ' Set_FilterEQ_Nr records a new previous selection.
                    My_FiNr = 0
                    G_FilterNr_old = 0
                End If

                ' Highlight the EQ filter with the nearest Mouse

                Dim My_FiNr2 = G_FilterNr

                If _FiNr > 0 Then My_FiNr2 = _FiNr

                If My_FiNr2 >= 1 Or My_FiNr2 >= 1 And Preset_Zero.Ch(Graph_AoA.IoCNr).Channel_OnOff = False Then

                    Dim IsOn1 As Boolean = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).Filter_OnOff
                    Dim IsOn2 As Boolean = Preset_Zero.Ch(Graph_AoA.IoCNr).EQ_Bank_OnOff

                    ' Same eligibility as in Find_the_next_Filter: filters 6 and 7 need only their
                    ' own switch, filters 1 to 5 also need the EQ bank.
                    If My_FiNr2 > 5 And IsOn1 Or IsOn2 And IsOn1 Then

                        F_Name = "FilterAndEQ" & My_FiNr2

                        With Chart1.Series(F_Name)

                            If Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).C_Style = Filter_or_EQ_e.e_EQ Then

                                dB = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).Gain__Single

                                If Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Hi Or
                                    Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).Type___Index = A_FilterRoutines.FilterType_Index_e.VariQ_Lo Then dB = -15

                                If dB > 0 Then
                                    .Color = IIf(G_Mouse_Button_Pressed, Color_Series_MouseDown, Color_Series_MouseOver)
                                    .BackSecondaryColor = Color.Transparent
                                Else
                                    .Color = Color.Transparent
                                    .BackSecondaryColor = IIf(G_Mouse_Button_Pressed, Color_Series_MouseDown, Color_Series_MouseOver)
                                End If


                            Else

                                .Color = Color.Gray

                            End If
                        End With

                        My_Label = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).Lable
                        FilterFc = Preset_Zero.Ch(Graph_AoA.IoCNr).Filter_Set(My_FiNr2).PointFc

                        If FilterFc >= 20 And Chart1.Series(F_Name).Points.Count >= 300 Then ' as above: a curve not yet drawn has no point at Fc

                            With Chart1.Series(F_Name).Points(FilterFc)

                                ' A label chosen through an explicit _FiNr that differs from
                                ' G_FilterNr gets the dark background; the current selection gets
                                ' gray while the channel is on and olive drab while it is off.
                                If My_FiNr2 >= 1 And G_FilterNr <> _FiNr Then
                                    .LabelBackColor = Color.FromArgb(128, Dark_30)
                                Else
                                    .LabelBackColor = IIf(Preset_Zero.Ch(Graph_AoA.IoCNr).Channel_OnOff, Color.Gray, Color_OliveDrab)
                                End If

                                .Label = My_Label

                                .Font = Font_Selected_11_bold
                                .LabelForeColor = Color_Deselected_white

                                If _FiNr > -1 Then

                                    .MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                                    .MarkerSize = 7
                                    .MarkerColor = Color.DimGray
                                    .MarkerBorderWidth = 1
                                    .MarkerBorderColor = Color.White

                                End If

                            End With
                        End If
                    End If

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Central write for every mouse and wheel edit. It first sets _Sync1_once_, then pumps
    ''' messages with DoEvents while Sync2_f is set, so other UI events can run during the wait.
    ''' Only a different value sets both change flags and then either redraws the group graph or,
    ''' outside group mode, increments the overview's main counter.
    ''' </summary>
    Private Sub Graph_Change_Value(ByRef Value As Decimal, ByVal NewValue As Decimal)
        _Sync1_once_ = True
        While (Sync2_f) : Application.DoEvents() : End While


        ' The comparison is done in Decimal; an unchanged value leaves both flags alone, so it
        ' causes no redraw and no undo entry.
        If Value <> NewValue Then
            Graph_Value_Changed = True
            Graph_Value_Changed_new = True
            Value = NewValue


            If Graph_AoA.IsGroup Then

                Graph_AoA.Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, G_FilterNr)

            Else
                RC1.UC_Overview1.Inc_Main_Counter()
            End If

        End If


    End Sub '-------------------------------------

#Region "Handle Mouse Move"


    ''' <summary>
    ''' Applies a drag while a button is held. Left: Fc comes from the frozen log10 Fc plus the
    ''' horizontal decade delta, clamped to 20..20000 Hz; EQ-style filters also get a gain from the
    ''' frozen gain plus the vertical delta, snapped to Table_GaindB or, for Notch, stepped along
    ''' Table_GaindB_Notch. Channel filters 6 and 7 follow the hovered type, either Fc or channel
    ''' gain. Right: Q through Change_Q(0).
    ''' </summary>
    Private Sub FilterSelectHandler2()

        If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then  ' Wenn Mouse runter, bei folgendem: ändern der Werte des aktuellen Filters

            ' Example: a frozen log10 Fc of 2.301 (200 Hz) plus a delta of 0.301 gives 10^2.602 ≈
            ' 400 Hz. The Notch index moves one table step per whole dB dragged, so 2.7 dB is
            ' truncated to 2.
            Dim Fc_Single As Single = Math.Round(10 ^ (Fc_Hz_Linear_Freeze + Fc_Hz_Linear_Delta), 0)
            Dim Gain_Index_long As Long = Gain_Index_Freeze + Math.Truncate(Amp_dB_Delta)

            If Fc_Single > 20000 Then Fc_Single = 20000
            If Fc_Single < 20 Then Fc_Single = 20       ' old was 21

            If Graph_AoA.IoC = A_Communication.IoC_te.e_In And G_FilterNr > 0 Then

                Graph_Change_Value(Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Math.Round(Fc_Single))

                If Graph_Value_Changed_new And Graph_AoA.IsGroup = False Then

                    RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

                End If

            End If

            If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch And G_FilterNr > 0 Then

                ChartVar_FilterNrLast = G_FilterNr

                ' For channel filters 6 and 7 a left drag changes only what the hover chose, so a
                ' drag in Fc mode leaves the channel gain alone and a drag in Gain_Channel mode
                ' leaves Fc alone.
                If G_FilterNr = 6 Or G_FilterNr = 7 Or G_FilterNr = 0 Then

                    Select Case G_Winkel_Parameter

                        Case A_Communication.e_FPT.Fc


                            Graph_Change_Value(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Math.Round(Fc_Single))

                        Case A_Communication.e_FPT.Gain_Channel

                            If G_FilterNr = 6 Or G_FilterNr = 7 Or G_FilterNr = 0 Then

                                ' Channel gain: the frozen dB plus the vertical delta is snapped
                                ' to the first Table_GaindB entry at or above it, then stored in
                                ' tenths of a dB.
                                Dim Gain_R_10____dB_Index_Single As Single = GetIndex(Gain_Freeze_Filter + Amp_dB_Delta, Table_GaindB, UBound(Table_GaindB))

                                Graph_Change_Value(Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB, Gain_R_10____dB_Index_Single * 10)

                            End If


                    End Select

                Else

                    Graph_Change_Value(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Fc____Single, Math.Round(Fc_Single))

                End If

                If Graph_Value_Changed_new And Graph_AoA.IsGroup = False Then

                    RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

                End If

            End If

            If Graph_AoA.IoC = A_Communication.IoC_te.e_In Then

                If G_FilterNr > 0 Then

                    If Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Filter_or_EQ = Filter_or_EQ_e.e_EQ Then

                        ' The target is the first Table_GaindB entry at or above the frozen gain
                        ' plus the vertical drag, clamped to the table's ends by GetIndex.
                        Dim Gain_10____dB_Index_Single As Single = GetIndex(Gain_Freeze + Amp_dB_Delta, Table_GaindB, UBound(Table_GaindB))
                        Dim MyType As String = Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Type____Name

                        Select Case MyType
                            ' --------------------------------------------------------------------
                            '  select "Shelf Hi 12dB",  "Shelf Hi 6dB", "Shelf Lo 12dB", "Shelf Lo 6dB", "PEQ" 'from Preset list of filters
                            ' --------------------------------------------------------------------
                            Case "Bell", "Shelv Hi 12", "Shelv Hi 6", "Shelv Lo 12", "Shelv Lo 6"
                                Graph_Change_Value(Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single, Gain_10____dB_Index_Single)
                            Case "Notch"
                                ' MoveIndex clamps the index to the table and shifts the frozen
                                ' index by the overshoot, so reversing the drag takes effect at
                                ' once.
                                MoveIndex(Gain_Index_Freeze, Gain_Index_long, UBound(Table_GaindB_Notch))
                                Graph_Change_Value(Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single, Table_GaindB_Notch(Gain_Index_long))
                            Case "VariQ Lo", "VariQ Hi"
                                ' For VariQ types the vertical drag changes Q instead of gain.
                                Change_Q(0)

                        End Select

                    End If

                End If


            ElseIf Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

                If G_FilterNr > 0 Then

                    If Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Filter_or_EQ = Filter_or_EQ_e.e_EQ Then


                        Dim Gain_10____dB_Index_Single As Single = GetIndex(Gain_Freeze + Amp_dB_Delta, Table_GaindB, UBound(Table_GaindB))

                        Dim MyType As String = Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Type____Name

                        Select Case MyType
                            ' --------------------------------------------------------------------
                            '  select "Shelf Hi 12dB",  "Shelf Hi 6dB", "Shelf Lo 12dB", "Shelf Lo 6dB", "PEQ" 'from Preset list of filters
                            ' --------------------------------------------------------------------
                            Case "Bell", "Shelv Hi 12", "Shelv Hi 6", "Shelv Lo 12", "Shelv Lo 6"
                                Graph_Change_Value(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single, Gain_10____dB_Index_Single)
                            Case "Notch"
                                MoveIndex(Gain_Index_Freeze, Gain_Index_long, UBound(Table_GaindB_Notch))
                                Graph_Change_Value(Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr).Gain__Single, Table_GaindB_Notch(Gain_Index_long))
                            Case "VariQ Lo", "VariQ Hi"
                                Change_Q(0)

                        End Select

                    End If


                End If

            End If

        End If

        ' A right drag changes Q, or with channel filter 6 or 7 the channel gain, through
        ' Change_Q.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then

            If G_FilterNr > 0 Then

                Change_Q(0)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Tells the overview about a new hover selection by element name with a two-digit number:
    ''' filter 7 gives "HPF_Ch_", filter 6 gives "LPF_Ch_", other filters give the EQ element of the
    ''' input or channel, and 0 on a channel gives the mute element. Channel 3 with filter 7 gives
    ''' "HPF_Ch_03". Nothing is sent unless the selection changed.
    ''' </summary>
    Private Sub Call_UC_Overview1_Element_Mouse_Enter()

        Dim select_F = True

        If G_FilterNr_changed_F Then

            Dim IoCNr As Integer = Graph_AoA.IoCNr

            If G_FilterNr > 0 Then

                Select Case G_FilterNr
                    Case 7
                        RC1.UC_Overview1.Element_Mouse_Enter("HPF_Ch_" & IoCNr.ToString("D2"), select_F)
                    Case 6
                        RC1.UC_Overview1.Element_Mouse_Enter("LPF_Ch_" & IoCNr.ToString("D2"), select_F)
                    Case Else
                        Select Case Graph_AoA.IoC
                            Case A_Communication.IoC_te.e_In
                                RC1.UC_Overview1.Element_Mouse_Enter("EQ_In_" & IoCNr.ToString("D2"), select_F)
                            Case A_Communication.IoC_te.e_Ch
                                RC1.UC_Overview1.Element_Mouse_Enter("EQ_Ch_" & IoCNr.ToString("D2"), select_F)

                        End Select
                End Select
            Else
                If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then RC1.UC_Overview1.Element_Mouse_Enter("B_MuteOnOff_In_" & IoCNr.ToString("D2"), select_F)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Changes Q, or for channel selection 0, 6 or 7 the channel gain. Direction 0 is a drag: the
    ''' new table index is the frozen index plus the vertical delta scaled to 30 steps per
    ''' half-height of the dB axis. A nonzero Direction is a wheel notch: the index of the current
    ''' value is found and moved one step, staying put at the table ends.
    ''' </summary>
    Private Sub Change_Q(ByVal Direction As Integer)

        Dim Q_Index_Long As Long
        Dim Amp_dB_Temp_double As Double

        If Graph_AoA.IoC = A_Communication.IoC_te.e_In Then

            If G_FilterNr > 0 Then

                With Graph_AoA.Array_In_EQ____(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr)

                    Select Case .Type____Name

                        Case "Bell"

                            If Direction = 0 Then

                                ' For Bell the step direction is reversed for a positive gain and
                                ' kept for a negative one; with a gain of exactly 0 the factor is
                                ' 0 and Q does not move.
                                Dim Direction_long As Long = -Math.Sign(.Gain__Single)
                                ' With an axis half-height of 42 dB, a 7 dB drag gives 7 * 30 / 42
                                ' = 5 index steps.
                                Q_Index_Long = Q_Index_Freeze + Direction_long * (Math.Truncate(Amp_dB_Delta * 2 * 15 / Graph_AoA.ChartVar.yScaleValues.bis))
                                MoveIndex(Q_Index_Freeze, Q_Index_Long, UBound(Table_Q))
                                Graph_Change_Value(.Q_____Single, Table_Q(Q_Index_Long))

                            Else

                                ' The wheel notch is flipped the same way, and a gain of exactly 0
                                ' cancels it.
                                Direction = Direction * -Math.Sign(.Gain__Single)
                                ' Get_Q_Index maps the current Q to the first table index whose
                                ' value is not below it; Move_Q_Index then moves one step and
                                ' keeps the index when that would leave the table.
                                Q_Index_Long = Get_Q_Index(.Q_____Single, Table_Q, UBound(Table_Q))

                                Dim Q_Index_dummy As Integer = Q_Index_Long
                                Move_Q_Index(Q_Index_dummy, Direction, UBound(Table_Q))
                                Q_Index_Long = Q_Index_dummy

                                Graph_Change_Value(.Q_____Single, Table_Q(Q_Index_Long))

                            End If

                        Case "Notch"

                            If Direction = 0 Then

                                ' Notch and VariQ use the same scaling without the gain-dependent
                                ' sign.
                                Q_Index_Long = Q_Index_Freeze + Math.Truncate(Amp_dB_Delta * 2 * 15 / Graph_AoA.ChartVar.yScaleValues.bis)
                                MoveIndex(Q_Index_Freeze, Q_Index_Long, UBound(Table_Q_Notch))
                                Graph_Change_Value(.Q_____Single, Table_Q_Notch(Q_Index_Long))

                            Else

                                Q_Index_Long = Get_Q_Index(.Q_____Single, Table_Q_Notch, UBound(Table_Q_Notch))

                                Dim Q_Index_dummy As Integer = Q_Index_Long
                                Move_Q_Index(Q_Index_dummy, Direction, UBound(Table_Q_Notch))
                                Q_Index_Long = Q_Index_dummy

                                Graph_Change_Value(.Q_____Single, Table_Q_Notch(Q_Index_Long))

                            End If


                        Case "VariQ Lo", "VariQ Hi"

                            If Direction = 0 Then

                                Q_Index_Long = Q_Index_Freeze + Math.Truncate(Amp_dB_Delta * 2 * 15 / Graph_AoA.ChartVar.yScaleValues.bis)
                                MoveIndex(Q_Index_Freeze, Q_Index_Long, UBound(Array_VariQ))
                                Graph_Change_Value(.Q_____Single, Array_VariQ(Q_Index_Long))

                            Else

                                Q_Index_Long = Get_Q_Index(.Q_____Single, Array_VariQ, UBound(Array_VariQ))

                                Dim Q_Index_dummy As Integer = Q_Index_Long
                                Move_Q_Index(Q_Index_dummy, Direction, UBound(Array_VariQ))
                                Q_Index_Long = Q_Index_dummy

                                Graph_Change_Value(.Q_____Single, Array_VariQ(Q_Index_Long))

                            End If

                    End Select

                    If Graph_Value_Changed_new And Graph_AoA.IsGroup = False Then

                        RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

                    End If

                End With

            End If

        End If

        If Graph_AoA.IoC = A_Communication.IoC_te.e_Ch Then

            ' Channel Q applies to filters 1 to 5 only.
            If G_FilterNr >= 1 And G_FilterNr <= 5 Then

                With Graph_AoA.Array_Ch_EQ_Filter(Graph_AoA.IoCNr).P_Class_Single_Filter(G_FilterNr)

                    Select Case .Type____Name

                        Case "Bell"

                            If Direction = 0 Then

                                Dim Direction_long As Long = -Math.Sign(.Gain__Single)
                                Q_Index_Long = Q_Index_Freeze + Direction_long * (Math.Truncate(Amp_dB_Delta * 2 * 15 / Graph_AoA.ChartVar.yScaleValues.bis))
                                MoveIndex(Q_Index_Freeze, Q_Index_Long, UBound(Table_Q))
                                Graph_Change_Value(.Q_____Single, Table_Q(Q_Index_Long))

                            Else

                                Direction = Direction * -Math.Sign(.Gain__Single)
                                Q_Index_Long = Get_Q_Index(.Q_____Single, Table_Q, UBound(Table_Q))

                                Dim Q_Index_dummy As Integer = Q_Index_Long
                                Move_Q_Index(Q_Index_dummy, Direction, UBound(Table_Q))
                                Q_Index_Long = Q_Index_dummy

                                Graph_Change_Value(.Q_____Single, Table_Q(Q_Index_Long))

                            End If

                        Case "Notch"

                            If Direction = 0 Then

                                Q_Index_Long = Q_Index_Freeze + Math.Truncate(Amp_dB_Delta * 2 * 15 / Graph_AoA.ChartVar.yScaleValues.bis)
                                MoveIndex(Q_Index_Freeze, Q_Index_Long, UBound(Table_Q_Notch))
                                Graph_Change_Value(.Q_____Single, Table_Q_Notch(Q_Index_Long))

                            Else

                                Q_Index_Long = Get_Q_Index(.Q_____Single, Table_Q_Notch, UBound(Table_Q_Notch))

                                Dim Q_Index_dummy As Integer = Q_Index_Long
                                Move_Q_Index(Q_Index_dummy, Direction, UBound(Table_Q_Notch))
                                Q_Index_Long = Q_Index_dummy

                                Graph_Change_Value(.Q_____Single, Table_Q_Notch(Q_Index_Long))

                            End If


                        Case "VariQ Lo", "VariQ Hi"

                            If Direction = 0 Then

                                Q_Index_Long = Q_Index_Freeze + Math.Truncate(Amp_dB_Delta * 2 * 15 / Graph_AoA.ChartVar.yScaleValues.bis)
                                MoveIndex(Q_Index_Freeze, Q_Index_Long, UBound(Array_VariQ))
                                Graph_Change_Value(.Q_____Single, Array_VariQ(Q_Index_Long))


                            Else

                                Q_Index_Long = Get_Q_Index(.Q_____Single, Array_VariQ, UBound(Array_VariQ))

                                Dim Q_Index_dummy As Integer = Q_Index_Long
                                Move_Q_Index(Q_Index_dummy, Direction, UBound(Array_VariQ))
                                Q_Index_Long = Q_Index_dummy


                                Graph_Change_Value(.Q_____Single, Array_VariQ(Q_Index_Long))

                            End If

                    End Select

                End With

            ElseIf G_FilterNr >= 6 And G_FilterNr <= 7 Or G_FilterNr = 0 Then  '----- Filter Gain change

                ' Channel gain moves in 0.5 dB steps, truncated toward zero and clamped to ±15 dB:
                ' 2.0 dB frozen plus 3.7 dB dragged gives 11.4 half-steps, truncated to 11, that
                ' is 5.5 dB, stored as 55.
                Amp_dB_Temp_double = Math.Truncate((ChGain_Freeze + Amp_dB_Delta) * 2) / 2
                If Amp_dB_Temp_double > 15 Then Amp_dB_Temp_double = 15
                If Amp_dB_Temp_double < -15 Then Amp_dB_Temp_double = -15

                Graph_Change_Value(Graph_AoA.Array_Ch_GainPhase(Graph_AoA.IoCNr).Gain_10____dB, Amp_dB_Temp_double * 10)

            End If

            If Graph_Value_Changed_new And Graph_AoA.IsGroup = False Then

                RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Clamps a drag index into 0..UBound and moves the frozen base by the overshoot. Freeze 10
    ''' with index -3 (a delta of -13) becomes freeze 13 and index 0; moving back by one then yields
    ''' index 1 at once, instead of waiting for the pointer to return past the table end.
    ''' </summary>
    Private Sub MoveIndex(ByRef Index_Freeze As Long, ByRef Index As Long, ByVal UBound As Long)
        If Index < 0 Then
            Index_Freeze = Index_Freeze - Index
            Index = 0
        End If
        If Index > UBound Then
            Index_Freeze = Index_Freeze - (Index - UBound)
            Index = UBound
        End If
    End Sub

    ''' <summary>
    ''' Moves an index by Direction and restores it when the result leaves 0..UBound, so a wheel
    ''' notch at a table end changes nothing.
    ''' </summary>
    Private Sub Move_Q_Index(ByRef Index As Integer, ByVal Direction As Integer, ByVal UBound As Integer)

        Dim Q_Index_dummy As Integer = Index

        Index += Direction
        If Index < 0 Or Index > UBound Then Index = Q_Index_dummy

    End Sub
    ''' <summary>
    ''' Returns a table value, not an index: the first entry at or above Value when scanning from
    ''' index 0, the first entry for values below it, and the entry at UBound for values above that.
    ''' </summary>
    Private Function GetIndex(ByVal Value As Single, ByVal tabelle() As Single, ByVal UBound As Long) As Single

        Dim i As Long

        GetIndex = tabelle(0)

        If Value < tabelle(0) Then
            GetIndex = tabelle(0)
        ElseIf Value > tabelle(UBound) Then
            GetIndex = tabelle(UBound)
        Else
            For i = 0 To UBound
                If Value <= tabelle(i) Then
                    GetIndex = tabelle(i)
                    Exit For
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Same search as GetIndex but returns the position; a Value between entries maps to the next
    ''' entry at or above it.
    ''' </summary>
    Private Function Get_Q_Index(ByVal Value As Single, ByVal tabelle() As Single, ByVal UBound As Long) As Integer

        Dim i As Long
        Dim My_Index As Integer

        If Value < tabelle(0) Then
            My_Index = 0
        ElseIf Value > tabelle(UBound) Then
            My_Index = UBound
        Else
            For i = 0 To UBound
                If Value <= tabelle(i) Then
                    My_Index = i
                    Exit For
                End If
            Next
        End If

        Return My_Index

    End Function

#End Region

    ''' <summary>
    ''' Runs only when a master index is set (not -1). The protected image is referenced by the name
    ''' registered in UC_Graph_InitMe and drawn centered with white as transparent; otherwise
    ''' BackImage is cleared.
    ''' </summary>
    Public Sub Output_Graph_Password()    ' wenn protected dann wird Bild mit Vorhängeschloss vor den Graph gelegt

        If G_MasterRENBELIX > -1 Then

            If G_RemoteControlOn_F And RENBELIX_Status(G_MasterRENBELIX).Password_is_requested Then

                If RENBELIX_Status(G_MasterRENBELIX).Password_is_unlocked = False Then
                    Chart1.ChartAreas("ChartArea1").BackImage = Res_SettingsProtected(0)
                    Chart1.ChartAreas("ChartArea1").BackImageAlignment = DataVisualization.Charting.ChartImageAlignmentStyle.Center
                    Chart1.ChartAreas("ChartArea1").BackImageTransparentColor = Color.White
                Else
                    Chart1.ChartAreas("ChartArea1").BackImage = ""
                End If

            Else
                Chart1.ChartAreas("ChartArea1").BackImage = ""

            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps a frequency to a label X position on a log scale from 10 Hz to 24000 Hz across the
    ''' chart width minus a 40-pixel margin, centered on the label text. For 1000 Hz the fraction is
    ''' (3 - 1) / (4.380 - 1) ≈ 0.59.
    ''' </summary>
    Private Function Get_X(ByVal Frequency As Integer, ByVal MyLabel As Windows.Forms.Label) As Integer

        Dim Pos_in_Graph As Double = ((Math.Log10(Frequency) - 1) / (Math.Log10(24000) - 1)) * (Chart1.Size.Width - 40)
        Dim Size_of_Text As Size = TextRenderer.MeasureText(MyLabel.Text, MyLabel.Font)

        Return Pos_in_Graph + 40 - (Size_of_Text.Width / 2)

    End Function

    Public Sub Position_Frequency_Lables()

    End Sub

    Private Sub Me_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

    End Sub


    Private Sub UC_Graph_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Keeps the chart 50 pixels smaller than the control in each direction and repositions the
    ''' axis labels; a control width of 50 or less skips both.
    ''' </summary>
    Public Sub Chart_Resize()

        Dim mySize As Size = New Size(Me.Width - 50, Me.Height - 50)


        If mySize.Width > 0 Then

            If Chart1.Size <> mySize Then
                Chart1.Size = mySize
            End If

            Position_Lables()

        End If

    End Sub

    ''' <summary>
    ''' Order matters: Update paints the resized chart before the Fc pixel positions are collected
    ''' for all inputs and channels, so the axes convert with the new size.
    ''' </summary>
    Public Sub Chart_Resize_and_Get_Fc_Pixel()

        Chart_Resize()
        Chart1.Update()

        A_Filterkurven.Get_Fc_Pixel_all_Input_and_Channels(Graph_AoA)


    End Sub

    ''' <summary>
    ''' Binds the control to a preset and builds the chart. The y labels are created first because
    ''' yScaleValuesChanged positions them, and Graph_AoA is assigned before anything reads its
    ''' scale. It then sets the scales (300 points over 10..23998 Hz, ±42 dB), fills the x values,
    ''' adds the curves, registers all images and applies the dark theme.
    ''' </summary>
    Public Sub UC_Graph_InitMe(ByVal l_AoA As Array_of_Arrays_C)

        ' --------------------------------------------------------------------------------------------------- 
        '
        ' Draw Graph
        '
        ' --------------------------------------------------------------------------------------------------- 

        '   Set the array of arrays corresponding to the graph plotted in this usercontrol

        Add_Y_Lable()

        Graph_AoA = l_AoA

        Preset_Zero = l_AoA.A_Preset    ' Input and channels Filter

        Dim myFilename As String = Preset_Zero.Preset_Name_Origin

        ' set data
        With Graph_AoA.ChartVar

            .xScaleValues.Punkte = 300

            .xScaleValues.von = 10
            .xScaleValues.bis = 23998

            .yScaleValues.von = -42
            .yScaleValues.bis = 42
            .yScaleValues.Punkte = 1

        End With


        Dim i As Long

        ' ReDim with 300 gives indices 0 to 300, so the loop below fills 301 x values.
        ReDim XAxisValues(Graph_AoA.ChartVar.xScaleValues.Punkte)

        ReDim XAxisPhaseAdder(1)(Graph_AoA.ChartVar.xScaleValues.Punkte)
        ReDim XAxisPhaseAdder(2)(Graph_AoA.ChartVar.xScaleValues.Punkte)
        ReDim XAxisPhaseAdder(3)(Graph_AoA.ChartVar.xScaleValues.Punkte)
        ReDim XAxisPhaseAdder(4)(Graph_AoA.ChartVar.xScaleValues.Punkte)

        ReDim DummyCourve.Data(300)

        For i = 0 To Graph_AoA.ChartVar.xScaleValues.Punkte
            XAxisValues(i) = ConvertPointToHz(i, Graph_AoA.ChartVar.xScaleValues.von, Graph_AoA.ChartVar.xScaleValues.bis, Graph_AoA.ChartVar.xScaleValues.Punkte)
            DummyCourve.Data(i) = -100
        Next


        ' Initialize series
        Chart1.Series.Remove(Chart1.Series("Amplitude"))
        Chart1.Series.Remove(Chart1.Series("Phase"))

        If Not RC1.TEST_PhaseOn Then
            Chart1.ChartAreas(0).AxisX2.Enabled = DataVisualization.Charting.AxisEnabled.Auto
            Chart1.ChartAreas(0).AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.Auto

        End If

        ' yScaleValuesChanged compares the stored ±42 with the preset's scale plus the offset and
        ' rewrites the axes only when they differ.
        yScaleValuesChanged(Graph_AoA.Y_dB_Scale)

        ' Seven InputEQ and seven FilterAndEQ curves are drawn on the secondary Y axis, which
        ' Change_Y2_Scaling shifts by a gain.
        For i = 1 To 7

            Chart1.Series.Add("InputEQ" & i)
            Chart1.Series("InputEQ" & i).ChartType = DataVisualization.Charting.SeriesChartType.Area

            Chart1.Series("InputEQ" & i).Color = Color.FromArgb(128, Color.Silver)

            Chart1.Series("InputEQ" & i).YAxisType = DataVisualization.Charting.AxisType.Secondary
            Chart1.Series("InputEQ" & i).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
        Next

        For i = 1 To 8

            Chart1.Series.Add("InputSumAmp" & i)
            Chart1.Series("InputSumAmp" & i).ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("InputSumAmp" & i).BorderWidth = 3
            Chart1.Series("InputSumAmp" & i).Color = Color.Goldenrod

        Next

        For i = 1 To 7
            Chart1.Series.Add("FilterAndEQ" & i)
            ' Channel filters 1 to 5 are filled areas; 6 and 7 are plain gray lines.
            Chart1.Series("FilterAndEQ" & i).ChartType = IIf(i < 6, DataVisualization.Charting.SeriesChartType.Area, DataVisualization.Charting.SeriesChartType.Line)
            Chart1.Series("FilterAndEQ" & i).Color = IIf(i < 6, Color.FromArgb(128, Color.Silver), Color.Gray)
            Chart1.Series("FilterAndEQ" & i).YAxisType = DataVisualization.Charting.AxisType.Secondary
            Chart1.Series("FilterAndEQ" & i).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom

        Next

        For i = 1 To 8

            Chart1.Series.Add("SingleChannel" & i)
            Chart1.Series("SingleChannel" & i).ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("SingleChannel" & i).BorderWidth = 3
            Chart1.Series("SingleChannel" & i).Color = Color_OliveDrab

        Next

        Chart1.Series.Add("Sum_Channels")
        Chart1.Series("Sum_Channels").ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series("Sum_Channels").Color = Color.DarkGreen
        Chart1.Series("Sum_Channels").BorderWidth = 3
        Chart1.Series("Sum_Channels").Enabled = False

        Chart1.ChartAreas("ChartArea1").AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.False

        ' Dummy Course
        Chart1.Series.Add("DummyCourve")
        Chart1.Series("DummyCourve").ChartType = DataVisualization.Charting.SeriesChartType.Line
        ' The dummy curve spans all 301 x values at -100 dB.
        Chart1.Series("DummyCourve").Points.DataBindXY(XAxisValues, DummyCourve.Data)


        Chart1.Images.Add(foo_Res_ChA_mute)
        Chart1.Images.Add(foo_Res_ChB_mute)
        Chart1.Images.Add(foo_Res_ChC_mute)
        Chart1.Images.Add(foo_Res_ChD_mute)
        Chart1.Images.Add(foo_Res_ChE_mute)
        Chart1.Images.Add(foo_Res_ChF_mute)
        Chart1.Images.Add(foo_Res_ChG_mute)
        Chart1.Images.Add(foo_Res_ChH_mute)

        Chart1.Images.Add(foo_Res_ChA_selected_mute)
        Chart1.Images.Add(foo_Res_ChB_selected_mute)
        Chart1.Images.Add(foo_Res_ChC_selected_mute)
        Chart1.Images.Add(foo_Res_ChD_selected_mute)
        Chart1.Images.Add(foo_Res_ChE_selected_mute)
        Chart1.Images.Add(foo_Res_ChF_selected_mute)
        Chart1.Images.Add(foo_Res_ChG_selected_mute)
        Chart1.Images.Add(foo_Res_ChH_selected_mute)

        Chart1.Images.Add(foo_Res_ChA)
        Chart1.Images.Add(foo_Res_ChB)
        Chart1.Images.Add(foo_Res_ChC)
        Chart1.Images.Add(foo_Res_ChD)
        Chart1.Images.Add(foo_Res_ChE)
        Chart1.Images.Add(foo_Res_ChF)
        Chart1.Images.Add(foo_Res_ChG)
        Chart1.Images.Add(foo_Res_ChH)

        Chart1.Images.Add(foo_Res_ChA_selected)
        Chart1.Images.Add(foo_Res_ChB_selected)
        Chart1.Images.Add(foo_Res_ChC_selected)
        Chart1.Images.Add(foo_Res_ChD_selected)
        Chart1.Images.Add(foo_Res_ChE_selected)
        Chart1.Images.Add(foo_Res_ChF_selected)
        Chart1.Images.Add(foo_Res_ChG_selected)
        Chart1.Images.Add(foo_Res_ChH_selected)

        Chart1.Images.Add(foo_Res_In1)
        Chart1.Images.Add(foo_Res_In2)
        Chart1.Images.Add(foo_Res_In3)
        Chart1.Images.Add(foo_Res_In4)
        Chart1.Images.Add(foo_Res_In5)
        Chart1.Images.Add(foo_Res_In6)
        Chart1.Images.Add(foo_Res_In7)
        Chart1.Images.Add(foo_Res_In8)

        Chart1.Images.Add(foo_Res_In1_selected)
        Chart1.Images.Add(foo_Res_In2_selected)
        Chart1.Images.Add(foo_Res_In3_selected)
        Chart1.Images.Add(foo_Res_In4_selected)
        Chart1.Images.Add(foo_Res_In5_selected)
        Chart1.Images.Add(foo_Res_In6_selected)
        Chart1.Images.Add(foo_Res_In7_selected)
        Chart1.Images.Add(foo_Res_In8_selected)

        Chart1.Images.Add(foo_settings_protected)

        Chart1.Images.Add(foo_Res_no_input_selected_LightGray2)

        Dark_Graph()

    End Sub

    ''' <summary>
    ''' Applies dark colors, grid intervals (major 6 dB, minor 3 dB) and a fixed X range of
    ''' 10..24000 Hz, and fills L_dB with the frequency labels; outside dark mode nothing happens
    ''' and L_dB stays empty, so Position_Lables does nothing.
    ''' </summary>
    Public Sub Dark_Graph()

        If Is_Dark_Mode Then

            Me.BackColor = Dark_30

            With Chart1

                .ChartAreas(0).AxisX.MajorGrid.LineColor = Dark_59_Button_Back_Enabled_Mouse_Over
                .ChartAreas(0).AxisX.MinorGrid.LineColor = Dark_59_Button_Back_Enabled_Mouse_Over


                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Dark_130
                .ChartAreas(0).AxisY.MajorGrid.Interval = 6
                .ChartAreas(0).AxisY.MajorGrid.LineColor = Dark_59_Button_Back_Enabled_Mouse_Over
                .ChartAreas(0).AxisY.MinorGrid.Enabled = True
                .ChartAreas(0).AxisY.MinorGrid.Interval = 3
                .ChartAreas(0).AxisY.MinorGrid.LineColor = Dark_48_Button_Back_Enabled

                .ChartAreas(0).BackColor = Dark_30
                .ChartAreas(0).BorderWidth = 0

                .ChartAreas(0).AxisX.MinorGrid.IntervalOffset = -0.0001
                .ChartAreas(0).AxisX.MajorGrid.IntervalOffset = -0.0001

                .ChartAreas(0).AxisX.Minimum = 10
                .ChartAreas(0).AxisX.Maximum = 24000

            End With

            L_dB(1) = L_020
            L_dB(2) = L_030
            L_dB(3) = L_050
            L_dB(4) = L_100
            L_dB(5) = L_200
            L_dB(6) = L_300
            L_dB(7) = L_500

            L_dB(8) = L_01K
            L_dB(9) = L_02K
            L_dB(10) = L_03K
            L_dB(11) = L_05K
            L_dB(12) = L_10K
            L_dB(13) = L_20K

        End If

    End Sub

    ''' <summary>
    ''' Only a value of 100 has an effect: it limits the X axis to 199 and repositions the labels.
    ''' </summary>
    Sub Change_X_Achsis(ByVal value As Integer)

        If value = 100 Then

            Chart1.ChartAreas("ChartArea1").AxisX.Maximum = 199

            Position_Lables()

        End If


    End Sub

    ''' <summary>
    ''' Positions the x-axis labels.
    ''' </summary>
    Private Sub Position_Lables()

        ' L_dB is filled only by Dark_Graph; without it there is nothing to place.
        If IsNothing(L_dB(1)) Then

        Else

            ' The minor X grid is switched off below 300 pixels of control width, matching the
            ' label thinning below.
            Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = IIf(Me.Width < 300, False, True)


            Dim Chart1_Location_X As Integer = 40
            Dim Chart1_Location_Y As Integer = 15
            Dim Chart1_X_Top As Integer = 15
            Dim Chart1_X_Heigt As Integer = 30

            Chart1.Location = New Point(Chart1_Location_X, Chart1_X_Top)

            ' Label i sits at (log10(V) - 1) / (log10(max) - 1) of the chart width from the
            ' chart's left edge. With a maximum of 24000 and a width of 1000, 1000 Hz lands at
            ' about 592 + 40 = 632, and the 30-pixel label starts at 617.
            Dim log10_von As Double = Math.Log10(10)
            Dim log10_bis As Double = Math.Log10(Chart1.ChartAreas("ChartArea1").AxisX.Maximum)
            Dim log10_von_bis As Double = log10_bis - log10_von

            L_dB(13).Visible = True

            For i As Integer = 1 To 13

                L_dB(i).ForeColor = Dark_130
                L_dB(i).BackColor = Color.Transparent

                Dim dB_Value As Double = Math.Log10(V_dB(i)) - log10_von

                dB_Value = dB_Value / log10_von_bis * Chart1.Width
                dB_Value += Chart1.Location.X

                Dim L_dB_Size_my_X As Integer = 30

                L_dB(i).Location = New Point(dB_Value - L_dB_Size_my_X / 2, Get_Y(Chart1) + 10)
                L_dB(i).Size = New Size(L_dB_Size_my_X, 16)
                L_dB(i).TextAlign = ContentAlignment.MiddleCenter

                ' The 100 Hz, 1 kHz and 10 kHz labels stay visible when the control is narrower
                ' than 300 pixels; the others are hidden.
                If V_dB(i) <> 100 And V_dB(i) <> 1000 And V_dB(i) <> 10000 Then

                    L_dB(i).Visible = IIf(Me.Width < 300, False, True)

                End If

            Next

            Position_Y_Lables()

        End If

    End Sub

    ''' <summary>
    ''' Sets the primary Y axis to ±(dB + Y_Scale_IntervallOffset) and stores that range in
    ''' ChartVar, but only when it differs from the stored range; the y labels are repositioned in
    ''' every case. Y2_Achsen_Scaling runs before ChartVar is updated, so it still sees the previous
    ''' range.
    ''' </summary>
    Public Sub yScaleValuesChanged(ByVal dB As Double)

        '=============================== write variables for Mousemove amd zoom =========================

        Scale_dB_Single = dB

        '=============================== change properties of y-Achsis =========================
        Dim yy As Double = dB + Y_Scale_IntervallOffset

        With Chart1.ChartAreas(0)

            .AxisX.LineColor = Color.Chartreuse
            .AxisX.LineWidth = 0

            .AxisY.Crossing = 1

            .AxisY2.Crossing = 0    ' interval
            .AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.False

            .AxisY.MinorGrid.IntervalOffset = Y_Scale_IntervallOffset
            .AxisY.MajorGrid.IntervalOffset = Y_Scale_IntervallOffset

            If Graph_AoA.ChartVar.yScaleValues.bis <> yy Then

                Y2_Achsen_Scaling(Graph_AoA)

                .AxisY.Minimum = -yy
                .AxisY.Maximum = yy

                Graph_AoA.ChartVar.yScaleValues.bis = yy
                Graph_AoA.ChartVar.yScaleValues.von = -yy


            End If

        End With

        Position_Y_Lables()

    End Sub

    ''' <summary>
    ''' Shifts the secondary axis, on which the EQ curves are drawn, by MyGain: with Scale_dB_Single
    ''' 42, no offset and a gain of 6, Y2 spans -48..36, so a curve value of 0 appears at the height
    ''' of +6 dB on the primary axis. Inputs and channels use the same formula.
    ''' </summary>
    Public Sub Change_Y2_Scaling(ByVal MyGain As Double)
        Dim MyMinimum As Double = Scale_dB_Single - Y_Scale_IntervallOffset
        Select Case Graph_AoA.IoC
            Case A_Communication.IoC_te.e_In
                Chart1.ChartAreas("ChartArea1").AxisY2.Minimum = -MyMinimum - MyGain  '*** may be no rounding in the future
                Chart1.ChartAreas("ChartArea1").AxisY2.Maximum = MyMinimum - MyGain    '*** may be no rounding in the future
            Case A_Communication.IoC_te.e_Ch
                Chart1.ChartAreas("ChartArea1").AxisY2.Minimum = -MyMinimum - MyGain  '*** may be no rounding in the future
                Chart1.ChartAreas("ChartArea1").AxisY2.Maximum = MyMinimum - MyGain    '*** may be no rounding in the future

        End Select
    End Sub

    ''' <summary>
    ''' Positions y-Achsis.
    ''' </summary>
    Private Sub Position_Y_Lables()

        ' Places the 31 y labels from the top value downward in steps of 3 dB, or 6 dB with the
        ' minor grid off when 3 dB spans fewer than 15 pixels. Label j shows -yy and sits at (yy +
        ' scale) / (2 * scale) of the chart height, which mirrors the axis because pixel Y grows
        ' downward. Labels at or past the bottom are hidden; with 7 or fewer pixels per 3 dB only
        ' multiples of 12 dB remain, and with 8 to 14 only multiples of 6 dB.
        Dim yy As Integer
        Dim yyy As Single
        Dim yyyy As Double
        Dim Chart_area_Size_Height As Integer
        Dim Chart_area_Location_Y As Integer
        Dim myline_step As Integer
        Dim ppp As Boolean
        Dim yxxxx As Double

        Dim Label_Pos_Y As Integer
        Dim yyyy_Int As Integer

        Dim PreCounter As Double

        Me.DoubleBuffered = True

        yy = Scale_dB_Single  ' = 42
        yyy = -Scale_dB_Single  ' = - 42
        yyyy = 2 * yy
        Chart_area_Size_Height = Chart1.Size.Height
        Chart_area_Location_Y = Chart1.Location.Y

        yxxxx = yy / 3 * 2

        ' Pixels per 3 dB: the full span of 2 * scale dB holds scale * 2 / 3 such steps. Height
        ' 560 with scale 42 gives 20 pixels, so all 27 labels from -39 to 39 dB in 3 dB steps
        ' show; height 280 gives 10, so the steps are 6 dB and only multiples of 6 show.
        yyyy_Int = Chart_area_Size_Height / yxxxx

        Chart1.ChartAreas(0).AxisY.MinorGrid.Enabled = IIf(yyyy_Int < 15, False, True)

        myline_step = IIf(yyyy_Int < 15, 6, 3)

        For j As Integer = 0 To 30

            ppp = True

            yy = yy - myline_step

            L_Y_dB(j).Text = CStr(-yy)


            If yy > yyy Then

                Label_Pos_Y = Chart_area_Location_Y + (yy - yyy) / yyyy * Chart_area_Size_Height

                L_Y_dB(j).Location = New Point(0, Label_Pos_Y - 10)
                L_Y_dB(j).BackColor = Color.Transparent
                L_Y_dB(j).ForeColor = Dark_130

                Dim my_Single_Y_Axis_Values As Single = Math.Abs(yy)


                If yyyy_Int > 7 Then

                    If yyyy_Int < 15 Then
                        PreCounter = my_Single_Y_Axis_Values / 6 - Math.Truncate(my_Single_Y_Axis_Values / 6)

                        If PreCounter > 0 Then
                            ppp = False

                        End If

                    End If

                Else
                    PreCounter = my_Single_Y_Axis_Values / 12 - Math.Truncate(my_Single_Y_Axis_Values / 12)

                    If PreCounter > 0 Then
                        ppp = False

                    End If

                End If

            Else
                ppp = False

            End If

            L_Y_dB(j).Visible = ppp

        Next j

    End Sub

    ''' <summary>
    ''' Creates the 31 labels that Position_Y_Lables fills, named L_Y_dB_00 to L_Y_dB_30 and added
    ''' to this control rather than to the chart.
    ''' </summary>
    Private Sub Add_Y_Lable()

        ReDim L_Y_dB(30)
        For iii = 0 To 30

            L_Y_dB(iii) = New Label

            L_Y_dB(iii).Size = New Size(30, 16)
            L_Y_dB(iii).Name = "L_Y_dB_" & iii.ToString("D2")                 'need name for reference
            L_Y_dB(iii).TextAlign = ContentAlignment.MiddleRight
            Me.Controls.Add(L_Y_dB(iii))
            Dark_Label(L_Y_dB(iii))

        Next iii

    End Sub

    ''' <summary>
    ''' Sum of small wheel deltas since the last step.
    ''' </summary>
    Dim cnt As Integer

    ''' <summary>
    ''' Handles WM_MOUSEWHEEL (522) itself without passing it to the base class; all other messages
    ''' go through unchanged. A full notch of 120 makes one step, while smaller deltas from
    ''' fine-grained wheels add up until their sum exceeds 10 in magnitude: with deltas of 4, the
    ''' third message reaches 12 and triggers one step. G_Scroll_Direction multiplies the delta, so
    ''' a negative value inverts it.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg
            Case 522
                ' The high word of the low 32 bits of WParam is the signed wheel delta. Shifting
                ' right keeps the sign, so scrolling down gives a negative value.
                Dim wParam As Integer = CInt((m.WParam.ToInt64 << 32) >> 48)

                wParam = wParam * G_Scroll_Direction

                If (Math.Abs(wParam) = 120) Then

                    Chart1_MouseWheel_2(Math.Sign(wParam))

                Else

                    cnt += wParam

                    If (Math.Abs(cnt) > 10) Then
                        cnt = 0
                        ' The step takes the sign of the latest delta, and the sum restarts at 0.
                        Chart1_MouseWheel_2(Math.Sign(wParam))

                    End If

                End If
            Case Else

                MyBase.WndProc(m)

        End Select

    End Sub

    Private Sub UC_Graph_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Chart1_Move(sender As Object, e As EventArgs) Handles Chart1.Move

    End Sub

    Private Sub Chart1_LocationChanged(sender As Object, e As EventArgs) Handles Chart1.LocationChanged

    End Sub

End Class
