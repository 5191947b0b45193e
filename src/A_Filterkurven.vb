' Computes and draws frequency-response curves for the filter and EQ sets of inputs and channels
' on a DataVisualization chart. Each filter's amplitude in dB and phase in degrees is sampled at
' the frequencies in XAxisValues and summed per input; the inputs routed to each channel are then
' summed as complex vectors, combined with that channel's own filters and gain, and finally summed
' over channels. Draw_Affected_Input_Channel_and_Sum_Courves_and_Show only marks the work, by
' setting the Redraw_Bits_In and Redraw_Bits_Ch bitmasks and a timer flag, and
' Call_From_Timer__Draw_Affected_Input_Channel_and_Sum_Courves_and_Show does the drawing later.
' Order matters: input sums feed Draw_Routing_Sum_for_Channels, whose InSumA and InSumP feed the
' channel totals in DrawChannelCourves, and those feed DrawSum_Channels. Each draw step also
' writes filter label text, label points and marker pixel positions back into the preset, and
' ShowInCourves and ShowChCourves then decide which series are visible.
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_FilterRoutines
Imports LANREVIO.A_Colors
Imports LANREVIO.A_Communication
Imports System.Windows.Forms.DataVisualization.Charting
Imports LANREVIO.W_RC1_Funktionen
Imports LANREVIO.UserC_Graph
Imports LANREVIO.A_SystemFunctions
Imports LANREVIO.A_HID
Imports LANREVIO.A_File
Imports LANREVIO.A_Debug_Funktionen

Module A_Filterkurven
    ''' <summary>
    ''' Tag passed to the DW and DWL_F debug writers so that their output can be traced to this
    ''' module.
    ''' </summary>
    Private My_Name As String = "A_Filterkuren"
    ''' <summary>
    ''' Forwards to DoRaiseEvent on the main graph control; the FilterParameterType argument is not
    ''' read here.
    ''' </summary>
    Public Sub Set_FilterParameterType_RaiseEvent(ByVal FilterParameterType As A_Communication.e_FPT)
        LANREVIO.RC1.UC_Graph1.DoRaiseEvent()
    End Sub

    ''' <summary>
    ''' Line widths in pixels for chart series in their display states; only the selected sum line,
    ''' at 3, is wider than the deselected width of 2.
    ''' </summary>
    Public Const BorderWidth_Thin As Integer = 1
    Public Const BorderWidth_Highlighted As Integer = 1
    Public Const BorderWidth_Selected As Integer = 1
    Public Const BorderWidth_Selected_Sum As Integer = 3
    Public Const BorderWidth_DeSelected As Integer = 2

    Public G_NrOfAvailableProjectPresets As Byte 'belegt in Function Ini_System_Setups
    Public G_Zone_Mixer As Boolean
    Public G_Detailed_Parameter As Boolean
    ''' <summary>
    ''' Display names indexed by a filter's Type___Index (Get_PointFc_And_Label indexes
    ''' FilterEQ_Names_2 that way), so the entries must stay in the same order as the type
    ''' numbering; the _2 list holds the shorter forms used in overview labels.
    ''' </summary>
    Public FilterEQ_Names As String() = {"Filter Off", "Butterworth", "Bessel", "Linkwitz", "", "Bell", "Shelv Lo 6", "Shelv Lo 12", "Shelv Hi 6", "Shelv Hi 12", "Notch", "Allpass 180", "Allpass 360", "VariQ Lo", "VariQ Hi"}
    Public FilterEQ_Names_2 As String() = {"Filter Off", "BW", "BS", "LW", "", "Bell", "Shelv Lo 6", "Shelv Lo 12", "Shelv Hi 6", "Shelv Hi 12", "Notch", "Allpass 180", "Allpass 360", "VariQ Lo", "VariQ Hi"}
    ''' <summary>
    ''' Indexed by Slope__Index in steps of 6 dB, so index 3 reads "24dB"; the _2 list holds the
    ''' same values without the unit.
    ''' </summary>
    Public Slope_Names As String() = {"6dB", "12dB", "18dB", "24dB", "30dB", "36dB", "42dB", "48dB"}
    Public Slope_Names_2 As String() = {"6", "12", "18", "24", "30", "36", "42", "48"}
    Public OnOff_Names As String() = {"off", "on"}

    Public Input_Names_OLD_RENBELIX_compatible As String() = {"Input 1", "Input 2", "Input 3", "Input 4"}
    Public ScaleValues_Array As Double() = {0, 12, 18, 24, 30, 36, 42, 48} 'wird für Y2 in der X/Y-Tabelle der Zeichenfläche verwendet.

    Public Y_Scale_IntervallOffset As Double = -0.001
    ''' <summary>
    ''' Sample rate in Hz. DrawOneFilter declares its own local constant with the same value, so
    ''' both must be changed together.
    ''' </summary>
    Public Const C_Fa As Integer = 48000

    ''' <summary>
    ''' Declared with upper bound 20, so each array holds 21 presets, indices 0 through 20.
    ''' </summary>
    Public Preset(20) As S_Preset
    Public Preset_Backup(20) As S_Preset
    Public WorkingPresetModified_F As Boolean

    Public DummyCourve As S_Data 'Dummy-Wert für Ini-Loop

    ''' <summary>
    ''' Set to True at the end of every completed draw pass in this module.
    ''' </summary>
    Public Freigabe_Mouse_in_Chart_F As Boolean

    ''' <summary>
    ''' Jagged array of per-point phase offsets in degrees. CalculatePhaseAdder fills rows 1 and 2,
    ''' and each row it writes must already be allocated with at least Punkte + 1 entries.
    ''' </summary>
    Public XAxisPhaseAdder(4)() As Double

    Public Font_Selected_11_bold As New Font("Segoe UI", 11, FontStyle.Bold, GraphicsUnit.Pixel)
    Public Font_Deselected_11_regular As New Font("Segoe UI", 11, FontStyle.Regular, GraphicsUnit.Pixel)
    Public Font_Channel As New Font("Segoe UI", 9, FontStyle.Regular, GraphicsUnit.Pixel)
    Public Font_11 As New Font("Segoe UI", 11, FontStyle.Regular, GraphicsUnit.Pixel)
    Public Font_12_Selected As New Font("Segoe UI", 12, FontStyle.Bold, GraphicsUnit.Pixel)
    Public Font_12_Deselected As New Font("Segoe UI", 12, FontStyle.Regular, GraphicsUnit.Pixel)
    Public Color_Selected_white As Color = Color.White
    Public Color_Deselected_white As Color = Color.White
    Public InBackColor_Selected_half As Color = Color.FromArgb(128, Color.Goldenrod)
    Public InBackColor_Deselected_full As Color = Color.Goldenrod
    Public ChBackColor_Selected_half As Color = Color.FromArgb(128, Color.OliveDrab)
    Public ChBackColor_Deselected_full As Color = Color.OliveDrab
    Public BackColor_Selected_Mute_half As Color = Color.FromArgb(128, Color.Gray)
    Public BackColor_Deselected_Mute_full As Color = Color.Gray

    ''' <summary>
    ''' Default chart point indices for the two marker images of each channel (Ch) and input (In),
    ''' indexed by number 1 to 8 with a padding entry at 0. The A values rise and the B values fall
    ''' with the number, so the markers of different curves sit at different x positions. The draw
    ''' routines reset the label points to these values and clamp afterwards so that A never falls
    ''' below its default and B never rises above it.
    ''' </summary>
    Private DefaultPointChLableA As UInteger() = {0, 10, 20, 30, 40, 50, 60, 70, 80}
    Private DefaultPointChLableB As UInteger() = {0, 290, 280, 270, 260, 250, 240, 230, 220}
    Private DefaultPointInLableA As UInteger() = {0, 5, 15, 25, 35, 45, 55, 65, 75}
    Private DefaultPointInLableB As UInteger() = {0, 295, 285, 275, 265, 255, 245, 235, 225}
    Private Anzahl_Einsen As Object() = {0, 1, 1, 2, 1, 2, 2, 3, 1, 2, 2, 3, 2, 3, 3, 4, 1}
    ''' <summary>
    ''' Selects how Draw_Affected_Input_Channel_and_Sum_Courves_and_Show fills the redraw bitmasks:
    ''' everything, only the selected input or channel and its links, or only the items named by the
    ''' pending on/off change masks.
    ''' </summary>
    Enum Draw_style_e
        e_draw_all = 1
        e_draw_selected = 2   'Selection complete or single Input/Channel
        e_Draw_Fi_OnOff = 3    'Filter on/off
        e_Draw_Fi_OnOff_Bank = 4    'Filter on/off
    End Enum


    ''' <summary>
    ''' Frequency in Hz for each chart point index from 0 to Punkte. It is the X data of every
    ''' DataBindXY call and the frequency passed to CalcAmpAndPha, so every curve array must have
    ''' the same length.
    ''' </summary>
    Public XAxisValues() As Double
    ''' <summary>
    ''' When True, DrawInputCourves, DrawChannelCourves and DrawSumCourves skip all computation and
    ''' binding; DrawChannelCourves still clears Redraw_Bits_Ch.
    ''' </summary>
    Public DoNotDrawFilterCourves_F As Boolean
    Public DoNotSendCourvesToChart_F As Boolean
    Public Graph_Value_Changed_new As Boolean
    Private GlobalVolume As Single

    ''' <summary>
    ''' Bit n-1 set means input n (or channel n for Redraw_Bits_Ch) must be recomputed, and 255
    ''' marks all eight. Redraw_Bits_In is cleared by the timer pass after the routing sums are
    ''' rebuilt; Redraw_Bits_Ch is cleared at the end of DrawChannelCourves.
    ''' </summary>
    Public Redraw_Bits_In As Integer
    Public Redraw_Bits_Ch As Integer
    ''' <summary>
    ''' This module only writes these copies of the pending on/off change masks; in the bank case
    ''' the per-filter copies are set to 255.
    ''' </summary>
    Public In_Fi_OnOff_changed_Bank_Shadow As Integer
    Public In_Fi_OnOff_changed_Shadow As Integer
    Public Ch_Fi_OnOff_changed_Bank_Shadow As Integer
    Public Ch_Fi_OnOff_changed_Shadow As Integer
    ''' <summary>
    ''' Used only for group graphs: filter n is selected by bit n (1 &lt;&lt; n), not bit n-1, so
    ''' bit 0 is never read here.
    ''' </summary>
    Public Redraw_Bits_EQ_Filter As Integer
    Public G_FilterI As Long
    ''' <summary>
    ''' Number of channels and inputs shown. The series-name loops and the default label tables go
    ''' up to index 8, so neither may exceed 8.
    ''' </summary>
    Public G_NrOfAvailableChannels As Byte = 8
    Public G_NrOfAvailableInputs As Byte = 8
    Private debug_str As String
    ''' <summary>
    ''' Degree/radian factors used to turn phases in degrees into angles for Cos, Sin and Atan2 and
    ''' back.
    ''' </summary>
    Public Const _Pi_div_180 As Double = Math.PI / 180
    Public Const _180_div_Pi As Double = 180 / Math.PI
    Private Is_RENBELIX23_minus_3dB As Single
    Private TimeStamp As DateTime
    ''' <summary>
    ''' Pending-draw flag: set by Draw_Affected_Input_Channel_and_Sum_Courves_and_Show and cleared
    ''' by the timer routine before it draws.
    ''' </summary>
    Private Draw_Affected_Input_Channel_and_Sum_Courves_and_Show_Timer_F As Boolean
    ''' <summary>
    ''' Counts timer ticks that find a pending draw; it is reset to 0 whenever a draw pass starts.
    ''' </summary>
    Private Redraw_cnt As Integer
    ''' <summary>
    ''' Style of the most recent draw request; the timer pass reads it to decide whether input
    ''' curves are recomputed while a channel is selected.
    ''' </summary>
    Private Draw_style_l As Draw_style_e
    ''' <summary>
    ''' Channel number of the previous channel-view request; a change of channel forces all channels
    ''' to be redrawn.
    ''' </summary>
    Private Last_Redraw_Ch_Nr As Integer

    ''' <summary>
    ''' Converts a filter's Fc chart point into pixel coordinates: x from the frequency at PointFc
    ''' on AxisX and y from that filter's own amplitude at that point on AxisY2. The result is
    ''' stored in Fc_Pixel_X and Fc_Pixel_Y. PointFc must already hold the current value, so the
    ''' draw loops call Get_PointFc_And_Label first.
    ''' </summary>
    Private Sub Get_Fc_Pixel(l_AoA As Array_of_Arrays_C, IoC_Nr As Byte, Fi_Nr As Byte, IoC As A_Communication.IoC_te)
        Dim X As Integer
        Dim l_Preset As S_Preset = l_AoA.A_Preset

        If Not IsNothing(l_AoA) And l_AoA.Graph.Visible Then
            With l_AoA
                ' Returns early when the preset's input array has not been allocated yet, since no
                ' filter data exists to convert.
                If IsNothing(.A_Preset.In) Then Exit Sub

                Try
                    Dim Y2minimum As Double = l_AoA.Graph.Chart1.ChartAreas("ChartArea1").AxisY2.Minimum
                    Dim Y2maximum As Double = l_AoA.Graph.Chart1.ChartAreas("ChartArea1").AxisY2.Maximum
                    Dim y As Single
                    Dim Amp As Single
                    Dim x_Pixel, y_Pixel As Integer
                    Try
                        Select Case IoC
                            Case A_Communication.IoC_te.e_In

                                ' A negative PointFc means no valid point, so the stored pixel
                                ' positions are left unchanged.
                                X = .A_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).PointFc
                                If X < 0 Then Exit Sub
                                ' y holds the frequency in Hz of point X, used for the X axis,
                                ' while Amp holds the filter's dB value at that point, used for
                                ' AxisY2.
                                y = XAxisValues(X)
                                Amp = .In_Courves(IoC_Nr).A_Single_EQ(Fi_Nr).Data(X)

                                ' The Y2 axis range must not exceed the 48 dB scale; 0.001 allows
                                ' for rounding. Above that the pixel values are not updated.
                                If Y2maximum > 48.001 Then
                                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'l_AoA.Graph.Chart1.ChartAreas(ChartArea1).AxisY2.Maximum' > 48: " & Y2maximum)
                                    Exit Sub
                                Else
                                    Try
                                        x_Pixel = CInt(l_AoA.Graph.Chart1.ChartAreas("ChartArea1").AxisX.ValueToPixelPosition(y))  'Convert Scaled value to Pixel
                                        y_Pixel = CInt(l_AoA.Graph.Chart1.ChartAreas("ChartArea1").AxisY2.ValueToPixelPosition(Amp))  'Convert Scaled value to Pixel
                                    Catch ex As Exception

                                    End Try


                                    l_AoA.A_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Fc_Pixel_X = x_Pixel
                                    l_AoA.A_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Fc_Pixel_Y = y_Pixel
                                End If
                            ' Channel case: the same conversion, reading the single-filter curves
                            ' from Ch_Courves.A_Single_EQFilter.
                            Case A_Communication.IoC_te.e_Ch
                                X = .A_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).PointFc
                                If X < 0 Then Exit Sub
                                y = XAxisValues(X)
                                Amp = .Ch_Courves(IoC_Nr).A_Single_EQFilter(Fi_Nr).Data(X)
                                If Y2maximum > 48.001 Then
                                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'l_AoA.Graph.Chart1.ChartAreas(ChartArea1).AxisY2.Maximum' > 48: " & Y2maximum)
                                    Exit Sub
                                Else
                                    Try
                                        x_Pixel = CInt(l_AoA.Graph.Chart1.ChartAreas("ChartArea1").AxisX.ValueToPixelPosition(y))  'Convert Scaled value to Pixel
                                        y_Pixel = CInt(l_AoA.Graph.Chart1.ChartAreas("ChartArea1").AxisY2.ValueToPixelPosition(Amp))  'Convert Scaled value to Pixel
                                    Catch ex As Exception
                                        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function: 'Get_Fc_Pixel': Fc_Pixel_X = l_AoA.Graph.Chart1.ChartAreas(""ChartArea1"").AxisX.ValueToPixelPosition(X)")
                                    End Try

                                    l_AoA.A_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Fc_Pixel_X = x_Pixel
                                    l_AoA.A_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Fc_Pixel_Y = y_Pixel
                                End If
                        End Select

                    Catch ex As Exception
                        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function: 'Get_Fc_Pixel'")

                    End Try
                Catch ex As Exception
                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function: 'Get_Fc_Pixel'")

                End Try
            End With

        End If
    End Sub
    ''' <summary>
    ''' Formats with group separators and no decimals; with en-US settings 1234.6 becomes "1,235
    ''' Hz".
    ''' </summary>
    Private Function Get_Hz(value As Single) As String
        Return value.ToString("#,###") & " Hz"
    End Function

    ''' <summary>
    ''' Turns a filter's Fc in Hz into the nearest chart point index, using the x scale range and
    ''' point count, and builds the label text shown with that filter. Both results are written into
    ''' the preset's Filter_Set; for channels this happens only when the point is not negative.
    ''' </summary>
    Private Sub Get_PointFc_And_Label(l_AoA As Array_of_Arrays_C, IoC_Nr As Byte, Fi_Nr As Byte, IoC As A_Communication.IoC_te)
        Dim l_Preset As S_Preset = l_AoA.A_Preset
        Dim A, B, C, D As String
        Dim Fc_Point As Integer
        Dim Fi_Type As FilterType_Index_e
        Dim Gain As Double

        If Not IsNothing(l_Preset.In) Then
            Try
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        ' ConvertHzToPoint maps the frequency onto the chart's point grid between
                        ' xScaleValues.von and .bis, so the result depends on the current x
                        ' scaling.
                        Fc_Point = ConvertHzToPoint(l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Fc____Single,
                                                    l_AoA.ChartVar.xScaleValues.von, l_AoA.ChartVar.xScaleValues.bis, l_AoA.ChartVar.xScaleValues.Punkte)
                        Fi_Type = l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Type___Index
                        Gain = l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Gain__Single

                    Case A_Communication.IoC_te.e_Ch
                        Fc_Point = ConvertHzToPoint(l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Fc____Single,
                                                    l_AoA.ChartVar.xScaleValues.von, l_AoA.ChartVar.xScaleValues.bis, l_AoA.ChartVar.xScaleValues.Punkte)
                        Fi_Type = l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Type___Index
                        Gain = l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Gain__Single
                    Case Else
                End Select

                ' Prüfen, ob der Filtertyp "Notch" ist
                If Fi_Type = FilterType_Index_e.Notch Then
                    ' For a notch whose gain lies below the negative display scale, the point
                    ' moves left: by 6 points when the scale is 12 dB or less, by 4 otherwise.
                    ' Example: scale 12, gain -15 gives -15 < -12, so a Fc_Point of 100 becomes
                    ' 94.
                    Dim Scale As Integer = l_AoA.Graph.Scale_dB_Single
                    If Scale <= 12 Then
                        ' Falls der Gainwert kleiner als -Scale ist, sechs Punkte nach links verschieben
                        If Gain < -Scale Then
                            Fc_Point -= 6
                        End If
                    Else
                        ' Falls der Gainwert kleiner als -Scale ist, vier Punkte nach links verschieben
                        If Gain < -Scale Then
                            Fc_Point -= 4
                        End If
                    End If
                End If

                ' Generierung von Labels für Chart
                If l_AoA.View = Group_Setup_Filter.View_e.Graph_only Then
                    'In case of Overview
                    Select Case IoC
                        ' Overview labels hold the short type name and the Fc on a second line.
                        ' For a channel filter whose C_Style is e_Filter, the slope is appended:
                        ' type index 1 and slope index 3 at 1000 Hz give "BW 24dB", a line break,
                        ' then "1,000 Hz".
                        Case A_Communication.IoC_te.e_In
                            D = (FilterEQ_Names_2(l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Type___Index) & vbCrLf &
                                    Get_Hz(l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Fc____Single))
                        Case A_Communication.IoC_te.e_Ch
                            D = (FilterEQ_Names_2(l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Type___Index) & IIf(l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).C_Style = A_FilterRoutines.Filter_or_EQ_e.e_Filter, " " & Slope_Names(l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Slope__Index), "") & vbCrLf &
                                    Get_Hz(l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Fc____Single))
                    End Select

                Else
                    'NOT Overview
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            ' Ini_Label_Nr controls the number part (A) and Ini_Label_Name
                            ' controls the name and frequency parts (B and C), so a frequency is
                            ' shown only together with a name.
                            If Ini_Label_Nr Then
                                A = "E" & Fi_Nr
                            End If
                            If Ini_Label_Name Then
                                B = GetFilterName(l_AoA, IoC_Nr, Fi_Nr, IoC)
                            End If
                            If Ini_Label_Name Then
                                ' The Fc text here comes from the filter class object, not from
                                ' the preset value used for the point, and has no space before
                                ' "Hz".
                                C = l_AoA.Array_In_EQ____(IoC_Nr).P_Class_Single_Filter(Fi_Nr)._Fc____Single.ToString("#,###") & "Hz"
                            End If
                        Case A_Communication.IoC_te.e_Ch
                            Select Case Fi_Nr
                                ' Channel filters 6 and 7 get "LPF" and "HPF" prefixes plus the
                                ' slope name, but only while they are switched on; otherwise A and
                                ' B stay unset.
                                Case 6
                                    If l_AoA.A_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Filter_OnOff Then
                                        If Ini_Label_Nr Then
                                            A = "LPF " & GetFilterSlope(l_AoA.A_Preset, IoC_Nr, Fi_Nr, IoC)
                                        End If
                                        If Ini_Label_Name Then
                                            B = GetFilterName(l_AoA, IoC_Nr, Fi_Nr, IoC)
                                        End If
                                    End If
                                Case 7
                                    If l_AoA.A_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Filter_OnOff Then
                                        If Ini_Label_Nr Then
                                            A = "HPF " & GetFilterSlope(l_AoA.A_Preset, IoC_Nr, Fi_Nr, IoC)
                                        End If
                                        If Ini_Label_Name Then
                                            B = GetFilterName(l_AoA, IoC_Nr, Fi_Nr, IoC)
                                        End If
                                    End If
                                Case Else
                                    If Ini_Label_Nr Then
                                        A = "E" & Fi_Nr
                                    End If
                                    If Ini_Label_Name Then
                                        B = GetFilterName(l_AoA, IoC_Nr, Fi_Nr, IoC)
                                    End If
                            End Select
                            If Ini_Label_Name Then
                                C = l_AoA.Array_Ch_EQ_Filter(IoC_Nr).P_Class_Single_Filter(Fi_Nr)._Fc____Single.ToString("#,###") & "Hz"
                            End If

                        Case Else
                            A = ""
                            B = ""
                    End Select
                    ' Assembly: the number part, a line break if names are also on, then name,
                    ' line break, frequency. With both flags set, input filter 3 at 2000 Hz gives
                    ' "E3", its type name and "2,000Hz" on three lines.
                    D = ""
                    If Ini_Label_Nr Then
                        D = A
                        If Ini_Label_Name = True Then D = D & vbCrLf
                    End If
                    If Ini_Label_Name Then
                        D = D & B & vbCrLf & C
                    End If
                End If
                Try
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Lable = D
                            l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).PointFc = Fc_Point
                        Case A_Communication.IoC_te.e_Ch
                            ' A negative channel point leaves the previous label and point in
                            ' place; input values are written without this check.
                            If Fc_Point >= 0 Then
                                l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Lable = D
                                l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).PointFc = Fc_Point
                            End If
                    End Select

                Catch ex As Exception

                End Try
            Catch
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function: 'Get_PointFc_And_Label'")
            End Try
        End If
    End Sub

    Private Sub Set_Lable_and_Marker()
    End Sub

    ''' <summary>
    ''' Draws a circular marker on the channel's summed curve at the filter's PointFc, only when
    ''' that filter is on. DataBindXY replaces the series points, so this must run after the curve
    ''' is bound, as DrawChannelCourves does for filters 6 and 7.
    ''' </summary>
    Private Sub AddMarker(l_AoA As Array_of_Arrays_C, ChNr As Integer, FiNr As Integer)
        Dim l_Preset As S_Preset = l_AoA.A_Preset
        With l_Preset
            If .Ch(ChNr).Filter_Set(FiNr).Filter_OnOff Then
                Dim Point As DataVisualization.Charting.DataPoint = l_AoA.Graph.Chart1.Series("SingleChannel" & ChNr).Points(l_Preset.Ch(ChNr).Filter_Set(FiNr).PointFc)
                Point.MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                Point.MarkerSize = 7
                Point.MarkerColor = Color.DimGray
                Point.MarkerBorderWidth = 1
                Point.MarkerBorderColor = Color.White

                Point = Nothing
            End If
        End With
    End Sub

    Private Function GetFilterTypeItem_Short(Name As String) As String
        Return Name
    End Function

    ''' <summary>
    ''' Returns the filter class object's type name for an input or channel, and an empty string for
    ''' any other selector.
    ''' </summary>
    Private Function GetFilterName(l_AoA As Array_of_Arrays_C, InOrChNr As Byte, FiNr As Byte, InputOrChannel As A_Communication.IoC_te) As String
        Select Case InputOrChannel
            Case A_Communication.IoC_te.e_In
                Return GetFilterTypeItem_Short(l_AoA.Array_In_EQ____(InOrChNr).P_Class_Single_Filter(FiNr).Type____Name)
            Case A_Communication.IoC_te.e_Ch
                Return GetFilterTypeItem_Short(l_AoA.Array_Ch_EQ_Filter(InOrChNr).P_Class_Single_Filter(FiNr).Type____Name)
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Always reads the channel preset, whatever InputOrChannel says; in this module it is called
    ''' only for channel filters 6 and 7.
    ''' </summary>
    Private Function GetFilterSlope(l_Preset As S_Preset, InOrChNr As Byte, FiNr As Byte, InputOrChannel As A_Communication.IoC_te) As String
        Return RC1.UC_Overview1.Slope_Name(l_Preset.Ch(InOrChNr).Filter_Set(FiNr).Slope__Index)
    End Function

    ''' <summary>
    ''' Fills phase offset rows 1 and 2 for each chart point. Row 1 uses a distance derived from
    ''' TrackBar1.Value / 1000; row 2 uses distance 0, so all its entries are 0.
    ''' </summary>
    Public Sub CalculatePhaseAdder(l_AoA As Array_of_Arrays_C)
        Dim Phase, Distance As Single
        For Punkt As Long = 0 To l_AoA.ChartVar.xScaleValues.Punkte
            Distance = 0 + My.Forms.Data.TrackBar1.Value / 1000
            ' Distance / 344 times the frequency gives a count of cycles; its fractional part
            ' times 360 is the phase in degrees. Example: distance 0.172 at 1000 Hz gives 0.5
            ' cycles, so 180 degrees.
            Phase = Distance / 344 * XAxisValues(Punkt)
            Phase = (Phase - Math.Truncate(Phase)) * 360
            XAxisPhaseAdder(1)(Punkt) = Phase
            Distance = 0
            Phase = Distance / 344 * XAxisValues(Punkt)
            Phase = (Phase - Math.Truncate(Phase)) * 360
            XAxisPhaseAdder(2)(Punkt) = Phase
        Next
    End Sub

    ''' <summary>
    ''' Sets visibility of the input series: the seven per-filter curves of the selected input, the
    ''' eight input sum curves, and in channel view the sums of the inputs routed to the selected
    ''' channel.
    ''' </summary>
    Public Sub ShowInCourves(l_AoA As Array_of_Arrays_C)
        DWL_F(My_Name, "FUNCTION: ShowInCourves")
        Dim ChanValue As Boolean
        Dim ChanValue2 As Boolean
        Dim l_Preset As S_Preset = l_AoA.A_Preset
        Dim i_In_Nr As Byte

        Dim i_InCh_Nr As Byte
        ' Group graphs use their own input/channel selection; all other graphs follow the global
        ' selection.
        Dim l_IoC As A_Communication.IoC_te = IIf(l_AoA.IsGroup, l_AoA.IoC, A_Communication.Global_1_InputOrChannel)
        Dim l_IoCNr As A_Communication.IoC_Nr_te = IIf(l_AoA.IsGroup, l_AoA.IoCNr, A_Communication.Global_2_InputOrChannel_Nr)

        ' Selection number 0 means nothing is selected, so no visibility is changed.
        If l_IoCNr Then


            With l_Preset

                ' A per-filter curve is shown only in input view, when both the filter and its
                ' input's EQ bank are on.
                For i = 1 To 7
                    If .In(l_IoCNr).Filter_Set(i).Filter_OnOff And .In(l_IoCNr).EQ_Bank_OnOff And l_IoC = A_Communication.IoC_te.e_In Then
                        ChanValue = True
                    Else
                        ChanValue = False
                    End If
                    l_AoA.Graph.Chart1.Series("InputEQ" & i).Enabled = ChanValue
                Next

                'anzeigen

                For i As Integer = 1 To 8  'IoC ist In
                    i_In_Nr = 1
                    ChanValue = True
                    ' In input view, inputs above G_NrOfAvailableInputs are hidden, and unless
                    ' Ini_View_All_Inputs is set only the selected input stays visible. In channel
                    ' view this loop hides all eight sums.
                    If i <= G_NrOfAvailableInputs And l_IoC = A_Communication.IoC_te.e_In Then
                        If Ini_View_All_Inputs = False Then
                            If i <> l_IoCNr Then
                                ChanValue = False
                            End If
                        End If
                        If i = l_IoCNr Then
                            i_In_Nr = 3
                        End If
                    Else
                        ChanValue = False
                    End If

                    l_AoA.Graph.Chart1.Series("InputSumAmp" & i).Enabled = ChanValue
                Next

                ' Overview graphs never show routed input sums in channel view.
                ChanValue2 = IIf(l_AoA.Is_Overview_Graph, False, Ini_View_Inputs)
                If l_IoC = A_Communication.IoC_te.e_Ch And ChanValue2 Then
                    ChanValue = False
                    ChanValue2 = False
                    If LANREVIO.RC1.NewFunctionForTeldaRio_InputRouting Then
                        For i = 0 To 7
                            i_InCh_Nr = i + 1
                            ' Bitmask routing: bit i switches on input i+1, so Routing 5 (bits 0
                            ' and 2) shows InputSumAmp1 and InputSumAmp3. The loop above has
                            ' already hidden every sum in channel view, so only routed ones are
                            ' switched back on.
                            If ((1 << i) And .Ch(l_IoCNr).Routing) > 0 Then
                                l_AoA.Graph.Chart1.Series("InputSumAmp" & i_InCh_Nr).Enabled = True
                            End If
                        Next

                    Else
                        ' Without the bitmask routing flag, Routing is read as an input index:
                        ' Routing 2 shows InputSumAmp3.
                        i_InCh_Nr = .Ch(l_IoCNr).Routing + 1
                        l_AoA.Graph.Chart1.Series("InputSumAmp" & i_InCh_Nr).Enabled = True
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets visibility, colour, line width and marker images of the per-filter curves of the
    ''' selected channel and of all eight channel sum curves, and shows the overall channel sum when
    ''' Ini_Sum_Channels is set.
    ''' </summary>
    Public Sub ShowChCourves(l_AoA As Array_of_Arrays_C)
        DWL_F(My_Name, "FUNCTION: ShowChCourves")
        Dim ChanValue As Boolean

        Dim l_Preset As S_Preset = l_AoA.A_Preset
        Dim a As Integer
        Dim l_IoC As A_Communication.IoC_te = IIf(l_AoA.IsGroup, l_AoA.IoC, A_Communication.Global_1_InputOrChannel)
        Dim l_IoCNr As A_Communication.IoC_Nr_te = IIf(l_AoA.IsGroup, l_AoA.IoCNr, A_Communication.Global_2_InputOrChannel_Nr)

        Try
            If l_IoCNr Then

                With l_Preset
                    For i As Integer = 1 To 7
                        ' Filters 6 and 7 need only their own on flag; EQs 1 to 5 also need the
                        ' channel's EQ bank on, the same rule as in Is_FilterEQ_OnOff and the
                        ' channel sum.
                        If .Ch(l_IoCNr).Filter_Set(i).Filter_OnOff And (i > 5 Or (i <= 5 And .Ch(l_IoCNr).EQ_Bank_OnOff)) And l_IoC = A_Communication.IoC_te.e_Ch Then
                            ChanValue = True
                        Else
                            ChanValue = False
                        End If
                        ' A channel with no input routed shows none of its filter curves.
                        If .Ch(l_IoCNr).Routing = e_Routing.eInRouting_00000000 Then ChanValue = False
                        l_AoA.Graph.Chart1.Series("FilterAndEQ" & i).Enabled = ChanValue
                    Next

                    For i = 1 To 8
                        a = .Ch(i).Routing

                        ChanValue = True
                        Select Case l_IoC
                            Case A_Communication.IoC_te.e_In
                                ' In input view a channel is shown only when Ini_View_Channels is
                                ' set and its routing includes the selected input.
                                If Ini_View_Channels And i <= G_NrOfAvailableChannels Then
                                    If Is_Channel_Input_included_in_GlobalInNr(l_Preset, i, l_IoCNr) = False Then
                                        ChanValue = False
                                    End If
                                Else
                                    ChanValue = False
                                End If
                            Case A_Communication.IoC_te.e_Ch
                                If i <= G_NrOfAvailableChannels Then

                                    If Ini_View_All_Channels_with_same_Input = False Then
                                        ' In channel view, unless all channels are requested: with
                                        ' Ini_Sum_Channels only channels whose routing equals the
                                        ' selected channel's are shown, otherwise only the
                                        ' selected channel.
                                        If Ini_Sum_Channels = True Then
                                            'all Channels with same Input
                                            If l_Preset.Ch(i).Routing <> l_Preset.Ch(l_IoCNr).Routing Then
                                                ChanValue = False
                                            End If
                                        Else
                                            'only Selection
                                            If i <> l_IoCNr Then
                                                ChanValue = False
                                            End If
                                        End If
                                    End If
                                    ' Unrouted channels are hidden, but the crossover rule that
                                    ' follows overrides this.
                                    If a = 0 Then
                                        ChanValue = False
                                    End If
                                    ' While the crossover is active, visibility is decided only by
                                    ' SameRoutingAsMaster, replacing every earlier result for this
                                    ' channel.
                                    ChanValue = IIf(RC1.UC_Overview1.G_XOVER_is_active_F,
                                            .Ch(i).SameRoutingAsMaster, ChanValue)
                                Else
                                    ChanValue = False
                                End If
                            Case Else
                                'kein Input und kein Channel
                        End Select

                        Dim l_Color As Color

                        ' Overview graphs colour channel i with entry i-1 of this table, so the
                        ' table needs at least G_NrOfAvailableChannels entries.
                        Dim l_ColorArray As Color() =
                            {Color.DarkSlateBlue, Color.DarkRed, Color.DarkGoldenrod, Color.DarkKhaki, Color.DarkOrange, Color.DarkGray, Color.DarkGray, Color.DarkGoldenrod}

                        If l_AoA.Is_Overview_Graph Then
                            l_Color = l_ColorArray(i - 1)
                        Else
                            If l_AoA.IsGroup Then
                                l_Color = Get_Color_with_Factor(1.5, A_Colors.Color_OliveDrab)

                            Else

                                ' Non-selected channels are drawn at half brightness only in
                                ' channel view with the show-all checkbox ticked.
                                l_Color = IIf(i <> l_IoCNr And RC1.CB_std_View_IoC_All.Checked = True And l_IoC = IoC_te.e_Ch,
                                           Get_Color_with_Factor(0.5, A_Colors.Color_OliveDrab), A_Colors.Color_OliveDrab)

                            End If
                        End If
                        ' A set Channel_OnOff, or a channel with no routing, selects the mute
                        ' colour, so in this module the flag acts as a mute; DrawSum_Channels
                        ' likewise sums only channels whose flag is False.
                        l_AoA.Graph.Chart1.Series("SingleChannel" & i).Color =
                               IIf(Not (l_Preset.Ch(i).Channel_OnOff Or l_Preset.Ch(i).Routing = e_Routing.eInRouting_00000000),
                                l_Color, A_Colors.LineColor_Mute)

                        'Marker for Fc
                        Dim Chan_img As String

                        ' Marker images sit on the PointLabelA and PointLabelB points found by
                        ' DrawChannelCourves. The selected channel always gets its selected
                        ' images; other channels get images only at points above 0.
                        If l_AoA.IsGroup = False Then
                            If i = l_IoCNr And l_IoC = A_Communication.IoC_te.e_Ch Then
                                Chan_img = IIf(Not (l_Preset.Ch(i).Channel_OnOff Or l_Preset.Ch(i).Routing = e_Routing.eInRouting_00000000),
                                           l_AoA.Graph.Res_Ch_Image_selected(i - 1), l_AoA.Graph.Res_Ch_Image_selected_mute(i - 1))
                                l_AoA.Graph.Chart1.Series("SingleChannel" & i).Points(l_Preset.Ch(i).PointLabelA).MarkerImage = Chan_img
                                l_AoA.Graph.Chart1.Series("SingleChannel" & i).Points(l_Preset.Ch(i).PointLabelB).MarkerImage = Chan_img
                            Else
                                Chan_img = IIf(Not (l_Preset.Ch(i).Channel_OnOff Or l_Preset.Ch(i).Routing = e_Routing.eInRouting_00000000),
                                           l_AoA.Graph.Res_Ch_Image(i - 1), l_AoA.Graph.Res_Ch_Image_mute(i - 1))
                                If l_Preset.Ch(i).PointLabelA > 0 Then
                                    l_AoA.Graph.Chart1.Series("SingleChannel" & i).Points(l_Preset.Ch(i).PointLabelA).MarkerImage = Chan_img
                                End If
                                If l_Preset.Ch(i).PointLabelB > 0 Then
                                    l_AoA.Graph.Chart1.Series("SingleChannel" & i).Points(l_Preset.Ch(i).PointLabelB).MarkerImage = Chan_img
                                End If
                            End If

                        End If
                        Dim TickspCh As Integer = 3
                        If l_AoA.Is_Overview_Graph Then
                        Else
                            If l_AoA.IsGroup Then
                            Else
                                If l_IoC = A_Communication.IoC_te.e_Ch And i = l_IoCNr And (RC1.UC_Overview1.G_XOVER_is_active_F Or Ini_View_All_Channels_with_same_Input) Then
                                    TickspCh = 3 'for Overview when several Channels
                                End If
                            End If
                        End If
                        l_AoA.Graph.Chart1.Series("SingleChannel" & i).BorderWidth = TickspCh
                        l_AoA.Graph.Chart1.Series("SingleChannel" & i).BackSecondaryColor = Color.Blue
                        l_AoA.Graph.Chart1.Series("SingleChannel" & i).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom

                        l_AoA.Graph.Chart1.Series("SingleChannel" & i).Enabled = ChanValue
                    Next
                    ' The overall channel sum follows Ini_Sum_Channels alone, independent of the
                    ' selection.
                    l_AoA.Graph.Chart1.Series("Sum_Channels").Enabled = Ini_Sum_Channels
                End With
            End If
        Catch ex As Exception
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function 'ShowChCourves()': " & ex.Message)
        End Try
    End Sub

    Public Sub ShowCourves(l_AoA As Array_of_Arrays_C)
        DWL_F(My_Name, "FUNCTION: ShowCourves")
        ShowInCourves(l_AoA)
        ShowChCourves(l_AoA)
    End Sub

    ''' <summary>
    ''' Tests bit InNr-1 of the channel's routing mask. Routing 6 (binary 110) gives True for input
    ''' 2 and False for input 1.
    ''' </summary>
    Function Is_Channel_Input_included_in_GlobalInNr(l_Preset As S_Preset, ChNr As Byte, InNr As Byte) As Boolean
        Return CType(IIf((l_Preset.Ch(ChNr).Routing And (1 << (InNr - 1))) <> 0, True, False), Boolean)
    End Function

    ''' <summary>
    ''' Sets the offset of the secondary Y axis from the gains applied to the selected input or
    ''' channel, or 0 when flat gain is chosen in the menu.
    ''' </summary>
    Public Sub Y2_Achsen_Scaling(l_AoA As Array_of_Arrays_C)
        Dim l_Preset As S_Preset = l_AoA.A_Preset
        Dim l_IoC As A_Communication.IoC_te = IIf(l_AoA.IsGroup, l_AoA.IoC, A_Communication.Global_1_InputOrChannel)
        Dim l_IoCNr As A_Communication.IoC_Nr_te = IIf(l_AoA.IsGroup, l_AoA.IoCNr, A_Communication.Global_2_InputOrChannel_Nr)
        Dim a As Double
        If RC1.Menu_Utilities_Flat_Gain.Checked = False Then
            Select Case l_IoC
                Case A_Communication.IoC_te.e_In
                    Select Case l_IoCNr
                        Case A_Communication.IoC_Nr_te.e_IoC_Nr_1, A_Communication.IoC_Nr_te.e_IoC_Nr_2
                            ' An input whose stereo pair is mono-linked carries -6 dB, matching
                            ' the InChannelGain that DrawInputCourves adds to that input's sum.
                            a = CType(IIf(l_Preset.Mono12, -6, 0), Double)
                        Case A_Communication.IoC_Nr_te.e_IoC_Nr_3, A_Communication.IoC_Nr_te.e_IoC_Nr_4
                            a = CType(IIf(l_Preset.Mono34, -6, 0), Double)
                        Case A_Communication.IoC_Nr_te.e_IoC_Nr_5, A_Communication.IoC_Nr_te.e_IoC_Nr_6
                            a = CType(IIf(l_Preset.Mono56, -6, 0), Double)
                        Case A_Communication.IoC_Nr_te.e_IoC_Nr_7, A_Communication.IoC_Nr_te.e_IoC_Nr_8
                            a = CType(IIf(l_Preset.Mono78, -6, 0), Double)
                    End Select
                    l_AoA.Graph.Change_Y2_Scaling(a)

                Case A_Communication.IoC_te.e_Ch
                    Dim MonSum As Double
                    ' Each routed input adds 1, or 0.5 if its pair is mono-linked. Inputs 1 and 3
                    ' without mono give 2, and 20*log10(2) adds about +6.02 dB; inputs 1 and 2
                    ' with Mono12 give 0.5+0.5 = 1, adding 0 dB.
                    For Bit As Integer = 0 To G_NrOfAvailableChannels - 1
                        If (l_Preset.Ch(l_IoCNr).Routing And (1 << Bit)) > 0 Then
                            Select Case Bit
                                Case 0, 1
                                    MonSum += IIf(l_Preset.Mono12, 0.5, 1)
                                Case 2, 3
                                    MonSum += IIf(l_Preset.Mono34, 0.5, 1)
                                Case 4, 5
                                    MonSum += IIf(l_Preset.Mono56, 0.5, 1)
                                Case 6, 7
                                    MonSum += IIf(l_Preset.Mono78, 0.5, 1)
                                Case Else
                            End Select
                        End If
                    Next
                    If G_RENBELIX23 And l_IoCNr = A_Communication.IoC_Nr_te.e_IoC_Nr_3 Then MonSum /= 2
                    ' With no routed input MonSum would be 0 and Log10 would give negative
                    ' infinity, so it is set to 1, leaving only the channel gain.
                    If MonSum = 0 Then MonSum = 1
                    ' Example: Channel__Gain -3 with MonSum 2 gives -3 + 6.02 = 3.02 dB.
                    Dim Correct_Y2_neu As Double = Convert.ToDouble(l_Preset.Ch(l_IoCNr).Channel__Gain) + 20 * Math.Log10(MonSum)
                    l_AoA.Graph.Change_Y2_Scaling(Correct_Y2_neu)
            End Select

        Else
            l_AoA.Graph.Change_Y2_Scaling(0)

        End If
    End Sub

    ''' <summary>
    ''' Tells whether a filter contributes to its sum. Input filters need both their own flag and
    ''' the EQ bank; channel filters 6 and 7 need only their own flag; channel EQs 1 to 5 need both.
    ''' Any other selector yields False.
    ''' </summary>
    Public Function Is_FilterEQ_OnOff(l_Preset As S_Preset, IoC As A_Communication.IoC_te, IoC_Nr As A_Communication.IoC_Nr_te, Fi_Nr As Integer) As Boolean
        Dim EQ_Bank_OnOff As Boolean
        Dim Filter_OnOff As Boolean
        Dim Is_Channel_Filter As Boolean
        Dim l_value As Boolean
        Select Case IoC
            Case A_Communication.IoC_te.e_In
                EQ_Bank_OnOff = l_Preset.In(IoC_Nr).EQ_Bank_OnOff
                Filter_OnOff = l_Preset.In(IoC_Nr).Filter_Set(Fi_Nr).Filter_OnOff
                Is_Channel_Filter = False

            Case A_Communication.IoC_te.e_Ch
                EQ_Bank_OnOff = l_Preset.Ch(IoC_Nr).EQ_Bank_OnOff
                Filter_OnOff = l_Preset.Ch(IoC_Nr).Filter_Set(Fi_Nr).Filter_OnOff
                Is_Channel_Filter = IIf(Fi_Nr = 6 Or Fi_Nr = 7, True, False)
        End Select
        l_value = CType(IIf(((Is_Channel_Filter = True) And Filter_OnOff) Or
                    ((Is_Channel_Filter = False) And EQ_Bank_OnOff And Filter_OnOff), True, False), Boolean)
        Return l_value
    End Function

    ''' <summary>
    ''' Recomputes marker pixel positions for every filter from the stored PointFc values without
    ''' recalculating curves or labels, so the pixels follow the current axis scaling.
    ''' </summary>
    Public Sub Get_Fc_Pixel_all_Input_and_Channels(l_AoA As Array_of_Arrays_C)
        Dim NrOfIn As Integer = l_AoA.Graph_Max_Nrof_In
        Dim NrOfCh As Integer = l_AoA.Graph_Max_Nrof_Ch
        For i1 As Integer = 1 To NrOfIn
            For i2 = 1 To 7
                Get_Fc_Pixel(l_AoA, i1, i2, A_Communication.IoC_te.e_In)
            Next
        Next
        For i1 As Integer = 1 To NrOfCh
            For i2 = 1 To 7
                Get_Fc_Pixel(l_AoA, i1, i2, A_Communication.IoC_te.e_Ch)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Counts set bits among the low 16 bits only; 11 (binary 1011) gives 3.
    ''' </summary>
    Private Function Get_Nr_of_1_in_a_binary_Number(Bin As Integer) As Integer
        Dim Result As Integer
        For i As Integer = 0 To 15
            If (Bin And (1 << i)) > 0 Then
                Result += 1
            End If
        Next
        Return Result
    End Function

    ''' <summary>
    ''' For every channel whose routed inputs overlap Redraw_Bits_In, adds the routed input sums as
    ''' complex vectors at each point and stores the magnitude in dB in InSumA and the angle in
    ''' degrees in InSumP. Each channel it recomputes is also marked in Redraw_Bits_Ch so
    ''' DrawChannelCourves rebuilds its total. The input sums must already be current, so
    ''' DrawInputCourves runs first.
    ''' </summary>
    Public Sub Draw_Routing_Sum_for_Channels(l_AoA As Array_of_Arrays_C)
        'Sum to every chanel
        With l_AoA
            Dim l_Preset As S_Preset = l_AoA.A_Preset
            DWL_F(My_Name, "FUNCTION: DrawSumInputs")
            DW(My_Name, "Draw Sum Inputs for Channels:")
            Try


                Dim Re, Im, Mono As Double
                Dim NonZero_Count As Integer
                For i As Integer = 1 To G_NrOfAvailableChannels
                    Dim BitField_for_Input As e_Routing = l_Preset.Ch(i).Routing
                    Dim ChGaindB As Double

                    ' With flat gain the level rise from summing n equal inputs, 20*log10(n), is
                    ' subtracted again; one or no input gives 0, which also avoids Log10(0).
                    Dim Result = Get_Nr_of_1_in_a_binary_Number(BitField_for_Input)
                    ChGaindB = 20 * Math.Log10(Result)
                    If Result < 2 Then ChGaindB = 0
                    ' With only one input available, every channel is treated as routed to input
                    ' 1, whatever its stored routing.
                    If G_NrOfAvailableInputs = 1 Then
                        BitField_for_Input = e_Routing.eInRouting_00000001
                    End If
                    ' A channel is skipped unless at least one of its routed inputs was redrawn;
                    ' it keeps its previous routing sum.
                    If (Redraw_Bits_In And BitField_for_Input) > 0 Then
                        DW(My_Name, " " & i)
                        Redraw_Bits_Ch = Redraw_Bits_Ch Or (1 << (i - 1))

                        For k As Integer = 0 To l_AoA.ChartVar.xScaleValues.Punkte
                            Re = 0
                            Im = 0
                            NonZero_Count = 0
                            For Bit As Integer = 1 To G_NrOfAvailableInputs   'für x
                                If (BitField_for_Input And (1 << (Bit - 1))) Then
                                    ' dB becomes a linear factor 10^(A/20) and the phase becomes
                                    ' radians, so each input adds a vector. Two inputs at 0 dB and
                                    ' 0 degrees give Re = 2, Im = 0.
                                    Re = Re + (Math.Cos(.In_Courves(Bit).P_In_Sum_all_EQ.Data(k) * _Pi_div_180) * ((Math.Pow(10, (.In_Courves(Bit).A_In_Sum_all_EQ.Data(k) / 20)))))
                                    Im = Im + (Math.Sin(.In_Courves(Bit).P_In_Sum_all_EQ.Data(k) * _Pi_div_180) * ((Math.Pow(10, (.In_Courves(Bit).A_In_Sum_all_EQ.Data(k) / 20)))))
                                End If
                                NonZero_Count += 1
                            Next
                            ' The vector length is the summed linear level: Re = 2 gives
                            ' 20*log10(2) = 6.02 dB, and flat gain then subtracts 6.02 to leave 0.
                            Mono = Math.Sqrt((Re ^ 2) + (Im ^ 2))
                            ' On RENBELIX23 channel 3 is halved, which lowers it by 6.02 dB;
                            ' Y2_Achsen_Scaling halves MonSum for the same channel.
                            If G_RENBELIX23 And i = 3 Then
                                Mono /= 2
                            End If
                            ' A zero sum has no defined level or angle, so it is stored as -100 dB
                            ' and 0 degrees. Atan2 otherwise yields an angle between -180 and 180
                            ' degrees.
                            If Mono > 0 Then
                                .InSumA(i).Data(k) = 20 * Math.Log10(Mono) - IIf(RC1.Menu_Utilities_Flat_Gain.Checked, ChGaindB, 0)
                                .InSumP(i).Data(k) = Math.Atan2(Im, Re) * _180_div_Pi
                            Else
                                .InSumA(i).Data(k) = -100
                                .InSumP(i).Data(k) = 0
                            End If
                        Next
                    End If
                Next  'Ch

            Catch ex As Exception
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function 'Draw_Routing_Sum_for_Channels': " & ex.Message)
            End Try

            DW(My_Name, vbCrLf)
        End With
    End Sub

    ''' <summary>
    ''' Sums the channel totals as complex vectors into Ch_Sum_A and ChSumP and binds the amplitude
    ''' to the Sum_Channels series. In input view it takes unmuted channels fed by the selected
    ''' input; in channel view, unmuted channels with exactly the same routing as the selected
    ''' channel.
    ''' </summary>
    Public Sub DrawSum_Channels(l_AoA As Array_of_Arrays_C,
                             ByVal Ch_Sum_A As S_Data, ByVal ChSumP As S_Data)

        With l_AoA
            Dim l_Preset As S_Preset = l_AoA.A_Preset
            DWL_F(My_Name, "FUNCTION: DrawSumChannels")
            Dim Re, Im As Double
            Dim Mono As Double
            Dim i_Ch_RoutingBits As Integer = l_Preset.Ch(l_AoA.IoCNr).Routing
            Dim RUN_ON As Boolean
            Dim Its_only_one_InputSignal_No_Summing As Boolean = G_RENBELIX23_or_single_Input
            ' Two channels at 0 dB with equal phase sum to 6.02 dB; at 90 degrees apart they sum
            ' to sqrt(2), about 3.01 dB.
            For Fi_Punkt As Long = 0 To .ChartVar.xScaleValues.Punkte
                Re = 0 : Im = 0
                For Ch = 1 To G_NrOfAvailableChannels

                    ' While the crossover is active, only channels with SameRoutingAsMaster take
                    ' part in the channel-view sum.
                    RUN_ON = IIf(RC1.UC_Overview1.G_XOVER_is_active_F,
                                l_Preset.Ch(Ch).SameRoutingAsMaster,
                                True)
                    Select Case l_AoA.IoC
                        Case A_Communication.IoC_te.e_In
                            ' In single-input mode every unmuted channel is summed, since all of
                            ' them carry the same signal.
                            If l_Preset.Ch(Ch).Channel_OnOff = False Then
                                If (Is_Channel_Input_included_in_GlobalInNr(l_Preset, Ch, l_AoA.IoCNr) Or Its_only_one_InputSignal_No_Summing) Then
                                    Re += Math.Cos(.Ch_Courves(Ch).P_Sum_all_EQFilter.Data(Fi_Punkt) * Math.PI / 180) * (Math.Pow(10, (.Ch_Courves(Ch).A_Sum_all_EQFilter.Data(Fi_Punkt) / 20)))
                                    Im += Math.Sin(.Ch_Courves(Ch).P_Sum_all_EQFilter.Data(Fi_Punkt) * Math.PI / 180) * (Math.Pow(10, (.Ch_Courves(Ch).A_Sum_all_EQFilter.Data(Fi_Punkt) / 20)))
                                End If
                            End If
                            ' Skips the channel-view test below, so in input view a channel is
                            ' added at most once.
                            Continue For
                        Case A_Communication.IoC_te.e_Ch
                        Case Else
                            Continue For ', "not in and not Ch"
                    End Select
                    If RUN_ON Then
                        ' Routing must match bit for bit: routing 3 does not match routing 1, even
                        ' though both contain input 1.
                        If l_Preset.Ch(Ch).Channel_OnOff = False And ((l_Preset.Ch(Ch).Routing) = i_Ch_RoutingBits Or Its_only_one_InputSignal_No_Summing) Then
                            Re += Math.Cos(.Ch_Courves(Ch).P_Sum_all_EQFilter.Data(Fi_Punkt) * Math.PI / 180) * (Math.Pow(10, (.Ch_Courves(Ch).A_Sum_all_EQFilter.Data(Fi_Punkt) / 20)))
                            Im += Math.Sin(.Ch_Courves(Ch).P_Sum_all_EQFilter.Data(Fi_Punkt) * Math.PI / 180) * (Math.Pow(10, (.Ch_Courves(Ch).A_Sum_all_EQFilter.Data(Fi_Punkt) / 20)))
                        End If
                    End If
                Next
                ' As in the routing sum, a zero magnitude is stored as -100 dB with phase 0.
                Mono = Math.Sqrt((Re ^ 2) + (Im ^ 2))

                If Mono > 0 Then
                    Ch_Sum_A.Data(Fi_Punkt) = 20 * Math.Log10(Mono)
                    ChSumP.Data(Fi_Punkt) = Math.Atan2(Im, Re) * _180_div_Pi
                Else
                    Ch_Sum_A.Data(Fi_Punkt) = -100
                    ChSumP.Data(Fi_Punkt) = 0
                End If
            Next
            .Graph.Chart1.Series("Sum_Channels").Points.DataBindXY(XAxisValues, Ch_Sum_A.Data)

            DW(My_Name, vbCrLf)
        End With
    End Sub

    ''' <summary>
    ''' Computes one filter's amplitude (dB) and phase (degrees) curves into DataAmp and DataPha.
    ''' Coefficients are calculated first, then each biquad stage is evaluated at every chart
    ''' frequency and added on, since dB values and phases of cascaded stages add. A switched-off
    ''' filter yields all zeros, that is 0 dB and 0 degrees. Every caller in this module passes 0
    ''' for ChGaindB.
    ''' </summary>
    Public Sub DrawOneFilter(l_AoA As Array_of_Arrays_C, IoC As A_Communication.IoC_te, IoC_Nr As A_Communication.IoC_Nr_te, FiNr As Long, Filter_Set As S_Filter_Set,
                          ChGaindB As Single, DataAmp() As Single, DataPha() As Single, FilterTypeItem As String)
        Dim Punkt As Long
        Dim Fi_OnOff As Boolean
        Dim c_AmpMono As Single
        Dim c_PhaseMono As Single
        Dim c_Q As Single
        Dim c_Fc As Single
        Dim c_gain As Single
        Const c_fa As Integer = 48000
        Dim EQ_Single_dB As Single

        Try
            Fi_OnOff = Filter_Set.Filter_OnOff
            If Fi_OnOff Then


                c_Q = CType(Filter_Set.Q_____Single, Single)
                c_Fc = CType(Filter_Set.Fc____Single, Single)
                c_gain = CType(Filter_Set.Gain__Single, Single)
                EVAL_FiNr = FiNr
                ' CalculateCoe runs before CalcAmpAndPha because CalcAmpAndPha receives only the
                ' stage index, not the coefficients.
                CalculateCoe(Filter_Set, c_Fc, c_Q, c_gain, c_fa, Fi_OnOff)
                If F_Koeffizienten.Visible Then
                    F_Koeffizienten.Fill_Coe_Table(IoC, IoC_Nr, FiNr)
                End If

                ' Stages run from 0 through NrBiQuad inclusive. Two stages each at -3 dB at a
                ' point give -6 dB there.
                For BiQuad As Integer = 0 To Filter_Set.NrBiQuad
                    ReOld = 0
                    EQ_Single_dB = 0
                    For Punkt = 0 To l_AoA.ChartVar.xScaleValues.Punkte
                        ' Stage 0 resets the point to ChGaindB and 0 degrees, so old values from a
                        ' previous draw are never added to.
                        If BiQuad = 0 Then
                            DataAmp(Punkt) = ChGaindB  'in case of Gain = 0
                            DataPha(Punkt) = 0 'in case of Gain = 0
                        End If

                        CalcAmpAndPha(c_AmpMono,
                                          c_PhaseMono,
                                          XAxisValues(Punkt),
                                          c_fa,
                                          BiQuad,
                                          EQ_Single_dB)
                        DataAmp(Punkt) += (c_AmpMono + ChGaindB)
                        DataPha(Punkt) += c_PhaseMono

                    Next
                Next
                ' For Notch and Bell the grid point nearest Fc is set to exactly the filter gain,
                ' so the curve shows the set gain at that point even when the point's frequency is
                ' not exactly Fc.
                Select Case FilterTypeItem
                    Case "Notch", "Bell"
                        Dim Xc As Double = ConvertHzToPoint(c_Fc, l_AoA.ChartVar.xScaleValues.von, l_AoA.ChartVar.xScaleValues.bis, l_AoA.ChartVar.xScaleValues.Punkte)
                        Dim Xc_Hz As Double = ConvertPointToHz(CType(Xc, Long), l_AoA.ChartVar.xScaleValues.von, l_AoA.ChartVar.xScaleValues.bis, l_AoA.ChartVar.xScaleValues.Punkte)


                        Dim Xc_Amp As Double = CalcAmp(Xc_Hz, c_fa, 0)
                        DataAmp(CType(Xc, Long)) = c_gain + ChGaindB
                    Case Else
                End Select
            Else
                ' Zeroed arrays add nothing in the sums, although the sums also skip filters that
                ' are off.
                Array.Clear(DataAmp, 0, DataAmp.Length)
                Array.Clear(DataPha, 0, DataPha.Length)
            End If
        Catch ex As Exception
            HandleException(
               System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name,
               ex)
            MsgBox("Error DrawOneFilter() or Subfunction" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the curves of every input flagged in Redraw_Bits_In: selected single-filter
    ''' curves, the input sum that starts at the mono offset and adds each active filter, the bound
    ''' InputSumAmp series and the marker images. Colours are set for every input, flagged or not.
    ''' </summary>
    Public Sub DrawInputCourves(l_AoA As Array_of_Arrays_C)
        With l_AoA
            Dim l_Preset As S_Preset = l_AoA.A_Preset
            DWL_F(My_Name, "FUNCTION: DrawInputCourves")
            Delta_Time_Take(2, 0)
            If DoNotDrawFilterCourves_F = False Then
                Dim IsMono As Boolean
                Dim InChannelGain As Single
                For In_Nr As Integer = 1 To G_NrOfAvailableInputs
                    If (Redraw_Bits_In And (1 << (In_Nr - 1))) > 0 Then
                        DW(My_Name, "Draw Input " & In_Nr & ", EQ-Nr:")
                        ' An input counts as mono when its pair's Mono flag is set, for example
                        ' inputs 3 and 4 with Mono34.
                        IsMono = (l_Preset.Mono12 And (In_Nr = 1 Or In_Nr = 2)) Or
                            (l_Preset.Mono34 And (In_Nr = 3 Or In_Nr = 4)) Or
                            (l_Preset.Mono56 And (In_Nr = 5 Or In_Nr = 6)) Or
                            (l_Preset.Mono78 And (In_Nr = 7 Or In_Nr = 8))
                        If RC1.Menu_Utilities_Flat_Gain.Checked Then
                            InChannelGain = 0
                        Else
                            ' Mono inputs start their sum at -6 dB. Mono12 on with a +6 dB bell at
                            ' a point gives -6 + 6 = 0 dB for input 2 there.
                            InChannelGain = IIf(IsMono, -6, 0)
                        End If

                        ' Label points start from their defaults on every redraw of this input.
                        l_Preset.In(In_Nr).PointLabelA = DefaultPointInLableA(In_Nr)

                        l_Preset.In(In_Nr).PointLabelB = DefaultPointInLableB(In_Nr)

                        For i = 1 To 7
                            Dim aa As Boolean = l_Preset.In(In_Nr).Filter_Set(i).Filter_OnOff
                            debug_str = ""
                            Dim Redraw_Fi As Boolean = False
                            ' Group graphs recompute filters whose bit in Redraw_Bits_EQ_Filter is
                            ' set and that are on. Other graphs recompute every filter that is on
                            ' during a full redraw (255), otherwise only the filter at
                            ' Global_4_Index, even if off. Filters not recomputed keep their
                            ' previous curves.
                            If l_AoA.IsGroup Then
                                Redraw_Fi = Redraw_Fi Or (((1 << i) And Redraw_Bits_EQ_Filter) > 0)
                                Redraw_Fi = Redraw_Fi And aa

                            Else
                                If Redraw_Bits_In = 255 Then
                                    Redraw_Fi = aa
                                Else
                                    Redraw_Fi = (Global_4_Index = i)
                                End If
                            End If

                            If Redraw_Fi Then
                                DW(My_Name, " " & i)
                                DrawOneFilter(l_AoA, IoC_te.e_In, In_Nr, i, l_Preset.In(In_Nr).Filter_Set(i), 0,
                                              .In_Courves(In_Nr).A_Single_EQ(i).Data, .In_Courves(In_Nr).P_Single_EQ(i).Data, l_AoA.Array_In_EQ____(In_Nr).P_Class_Single_Filter(i).Type____Name)

                                debug_str = debug_str & "Draw In: " & In_Nr & ", FiNr" & i & IIf(aa, "", ", Filter Off")
                                Get_PointFc_And_Label(l_AoA, In_Nr, i, A_Communication.IoC_te.e_In)
                                Get_Fc_Pixel(l_AoA, In_Nr, i, A_Communication.IoC_te.e_In)
                                If l_AoA.IoC = A_Communication.IoC_te.e_In And Not l_AoA.Is_Overview_Graph Then
                                    If In_Nr = l_AoA.IoCNr Then
                                        l_AoA.Graph.Chart1.Series("InputEQ" & i).Points.DataBindXY(XAxisValues, .In_Courves(l_AoA.IoCNr).A_Single_EQ(i).Data)
                                        l_AoA.Graph.Set_EQ_Line_and_Lable_Attributes(i, IsSelected_e.not_selected)
                                        debug_str = debug_str & " -> Bind & EQ Labels"
                                    End If
                                End If


                            End If
                        Next

                        DW(My_Name, vbCrLf)
                        Delta_Time_Take(2, 1)

                        ' The sum is rebuilt from scratch at every point, starting at
                        ' InChannelGain with phase 0.
                        For i As Long = 0 To .ChartVar.xScaleValues.Punkte
                            .In_Courves(In_Nr).A_In_Sum_all_EQ.Data(i) = InChannelGain
                            .In_Courves(In_Nr).P_In_Sum_all_EQ.Data(i) = 0
                        Next

                        'For Summ All
                        For Fi_Nr As Integer = 1 To 7
                            ' A filter adds to the sum only when it and the input's EQ bank are
                            ' both on.
                            For i As Long = 0 To .ChartVar.xScaleValues.Punkte
                                If l_Preset.In(In_Nr).Filter_Set(Fi_Nr).Filter_OnOff Then
                                    If l_Preset.In(In_Nr).EQ_Bank_OnOff Then

                                        .In_Courves(In_Nr).A_In_Sum_all_EQ.Data(i) += .In_Courves(In_Nr).A_Single_EQ(Fi_Nr).Data(i)
                                        .In_Courves(In_Nr).P_In_Sum_all_EQ.Data(i) += .In_Courves(In_Nr).P_Single_EQ(Fi_Nr).Data(i)

                                    End If
                                End If

                            Next
                        Next
                        ' DataBindXY replaces the series points, so the marker images below must
                        ' be set after this call.
                        .Graph.Chart1.Series("InputSumAmp" & In_Nr).Points.DataBindXY(XAxisValues, .In_Courves(In_Nr).A_In_Sum_all_EQ.Data)

                        ' Keeps PointLabelA at or above and PointLabelB at or below their
                        ' defaults.
                        If l_Preset.In(In_Nr).PointLabelA < DefaultPointInLableA(In_Nr) Then l_Preset.In(In_Nr).PointLabelA = DefaultPointInLableA(In_Nr)
                        If l_Preset.In(In_Nr).PointLabelB > DefaultPointInLableB(In_Nr) Then l_Preset.In(In_Nr).PointLabelB = DefaultPointInLableB(In_Nr)
                        ' Overview and group graphs get no marker images; the selected input in
                        ' input view gets the selected images.
                        If Not l_AoA.Is_Overview_Graph And Not l_AoA.IsGroup Then
                            If In_Nr = l_AoA.IoCNr And l_AoA.IoC = A_Communication.IoC_te.e_In Then
                                l_AoA.Graph.Chart1.Series("InputSumAmp" & In_Nr).Points(l_Preset.In(In_Nr).PointLabelA).MarkerImage = l_AoA.Graph.Res_In_Image_selected(In_Nr - 1)
                                l_AoA.Graph.Chart1.Series("InputSumAmp" & In_Nr).Points(l_Preset.In(In_Nr).PointLabelB).MarkerImage = l_AoA.Graph.Res_In_Image_selected(In_Nr - 1)
                            Else
                                l_AoA.Graph.Chart1.Series("InputSumAmp" & In_Nr).Points(l_Preset.In(In_Nr).PointLabelA).MarkerImage = l_AoA.Graph.Res_In_Image(In_Nr - 1)
                                l_AoA.Graph.Chart1.Series("InputSumAmp" & In_Nr).Points(l_Preset.In(In_Nr).PointLabelB).MarkerImage = l_AoA.Graph.Res_In_Image(In_Nr - 1)
                            End If
                        End If
                        Delta_Time_Take(2, 2)
                    End If
                    ' In input view, inputs other than the selected one are drawn at half
                    ' brightness.
                    Dim Inputcolor As Color = IIf((In_Nr <> l_AoA.IoCNr) And l_AoA.IoC = A_Communication.IoC_te.e_In,
                                                  Get_Color_with_Factor(0.5, A_Colors.Color_Goldenrod),  'darkgoldenrod
                                                  A_Colors.Color_Goldenrod)
                    l_AoA.Graph.Chart1.Series("InputSumAmp" & In_Nr).Color = Inputcolor
                Next

            End If
        End With
    End Sub

    ''' <summary>
    ''' Recomputes every channel flagged in Redraw_Bits_Ch: selected single-filter curves, the
    ''' channel total (gain, phase flag, active filters and routing sum), the points where the total
    ''' crosses a level threshold for the marker images, and the bound SingleChannel series.
    ''' Redraw_Bits_Ch is cleared at the end, even when drawing is disabled.
    ''' </summary>
    Public Sub DrawChannelCourves(l_AoA As Array_of_Arrays_C)

        With l_AoA
            Dim l_Preset As S_Preset = l_AoA.A_Preset
            DWL_F(My_Name, "FUNCTION: DrawChannelCourves")
            Delta_Time_Take(1, 0)
            If DoNotDrawFilterCourves_F = False Then

                EVAL_WINDOW.TB_MiniFloat.Text = ""
                Dim fFilterFcLast As Long
                ' Group graphs handle only channels 1 to 4.
                Dim NrOfCH As Integer = IIf(l_AoA.IsGroup, 4, G_NrOfAvailableChannels)
                Dim Source_on As Boolean

                For i = 1 To NrOfCH
                    ' While the crossover is active, channels without SameRoutingAsMaster are not
                    ' recomputed even when flagged.
                    Source_on = IIf(RC1.UC_Overview1.G_XOVER_is_active_F, l_Preset.Ch(i).SameRoutingAsMaster, True)
                    If ((Redraw_Bits_Ch And (1 << (i - 1))) > 0) And Source_on Then
                        DW(My_Name, "Draw Channel " & i & ", EQ:")
                        ' Both label points start from their defaults and are then moved by the
                        ' threshold search below.
                        l_Preset.Ch(i).PointLabelA = DefaultPointChLableA(i)
                        l_Preset.Ch(i).PointLabelB = DefaultPointChLableB(i)

                        Delta_Time_Take(1, 1)
                        Dim ii As Integer = i
                        Try
                            For Fi_Nr As Integer = 1 To 7
                                Dim aa As Boolean = l_Preset.Ch(ii).Filter_Set(Fi_Nr).Filter_OnOff
                                debug_str = ""
                                Dim Redraw_Fi As Boolean = False
                                ' Group graphs recompute filters whose bit (1 << Fi_Nr) is set;
                                ' EQs 1 to 5 must also be on, while filters 6 and 7 are recomputed
                                ' even when off, which zeroes their curves.
                                If l_AoA.IsGroup Then
                                    Redraw_Fi = Redraw_Fi Or ((Redraw_Bits_EQ_Filter And (1 << Fi_Nr)) > 0)
                                    If Fi_Nr < 6 Then Redraw_Fi = Redraw_Fi And aa
                                Else
                                    ' Otherwise only the selected filter is recomputed if it is
                                    ' on; Global_4_Index 0 selects filters 6 and 7 regardless of
                                    ' their state.
                                    Redraw_Fi = aa And Global_4_Index = Fi_Nr
                                    Redraw_Fi = Redraw_Fi Or (Global_4_Index = 0 And Fi_Nr = 7) Or (Global_4_Index = 0 And Fi_Nr = 6)
                                End If
                                ' When both linked channels are set, filters 6 and 7 are always
                                ' recomputed.
                                If G_FxLink_ChA > 0 And G_FxLink_ChB > 0 Then
                                    If Fi_Nr = 6 Or Fi_Nr = 7 Then
                                        Redraw_Fi = True
                                    End If
                                End If
                                ' A full channel redraw (255) recomputes all seven filters of each
                                ' flagged channel.
                                If Redraw_Fi Or Redraw_Bits_Ch = 255 Then
                                    DW(My_Name, " " & Fi_Nr)
                                    DrawOneFilter(l_AoA, IoC_te.e_Ch, ii, Fi_Nr, l_Preset.Ch(ii).Filter_Set(Fi_Nr), 0,
                                              l_AoA.Ch_Courves(ii).A_Single_EQFilter(Fi_Nr).Data, l_AoA.Ch_Courves(ii).P_Single_EQFilter(Fi_Nr).Data, l_AoA.Array_Ch_EQ_Filter(ii).P_Class_Single_Filter(Fi_Nr).Type____Name)

                                    debug_str = debug_str & "Draw Ch: " & ii & ", FiNr" & Fi_Nr & IIf(aa, "", ", Filter Off")
                                    Get_PointFc_And_Label(l_AoA, ii, Fi_Nr, A_Communication.IoC_te.e_Ch)
                                    Get_Fc_Pixel(l_AoA, ii, Fi_Nr, A_Communication.IoC_te.e_Ch)
                                    If l_AoA.IoC = A_Communication.IoC_te.e_Ch And ii = l_AoA.IoCNr And Not l_AoA.Is_Overview_Graph Then
                                        l_AoA.Graph.Chart1.Series("FilterAndEQ" & Fi_Nr).Points.DataBindXY(XAxisValues, l_AoA.Ch_Courves(l_AoA.IoCNr).A_Single_EQFilter(Fi_Nr).Data)
                                        l_AoA.Graph.Set_EQ_Line_and_Lable_Attributes(Fi_Nr, IsSelected_e.not_selected)
                                        debug_str = debug_str & " -> Bind & EQ Labels"
                                    End If
                                End If
                            Next
                        Catch ex As Exception
                            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'DrawChannelCourves': " & ex.Message)
                        End Try

                        DW(My_Name, vbCrLf)
                        Delta_Time_Take(1, 2)
                        ' Channel_Phase times 180 gives the starting phase: 1 gives 180 degrees, 0
                        ' gives 0.
                        Dim Phase As Single = CType(l_Preset.Ch(i).Channel_Phase, Single) * 180

                        ' The total starts at the channel gain, or 0 dB with flat gain, at every
                        ' point.
                        For Punkt As Long = 0 To .ChartVar.xScaleValues.Punkte
                            If RC1.Menu_Utilities_Flat_Gain.Checked Then
                                .Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt) = 0
                            Else
                                .Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt) = CType(l_Preset.Ch(i).Channel__Gain, Single)
                            End If
                            .Ch_Courves(i).P_Sum_all_EQFilter.Data(Punkt) = Phase
                        Next

                        For Punkt As Long = 0 To .ChartVar.xScaleValues.Punkte
                            For Fi_Nr As Integer = 1 To 7
                                If l_Preset.Ch(i).Filter_Set(Fi_Nr).Filter_OnOff Then

                                    ' Same inclusion rule as Is_FilterEQ_OnOff: filters 6 and 7
                                    ' need only their own flag, EQs 1 to 5 also need the bank.
                                    If Fi_Nr > 5 Or (Fi_Nr <= 5 And l_Preset.Ch(i).EQ_Bank_OnOff) Then

                                        .Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt) += .Ch_Courves(i).A_Single_EQFilter(Fi_Nr).Data(Punkt)
                                        .Ch_Courves(i).P_Sum_all_EQFilter.Data(Punkt) += .Ch_Courves(i).P_Single_EQFilter(Fi_Nr).Data(Punkt)

                                    End If
                                End If
                            Next

                            ' Adds the routed input sum from Draw_Routing_Sum_for_Channels. dB
                            ' values and phases add, and the phase is not wrapped, so it can leave
                            ' the range of -180 to 180.
                            .Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt) += .InSumA(i).Data(Punkt)
                            .Ch_Courves(i).P_Sum_all_EQFilter.Data(Punkt) += .InSumP(i).Data(Punkt)
                            Select Case i
                                ' The threshold is the bottom of the y scale times a per-channel
                                ' factor, so channels cross at different heights. It is stored in
                                ' a Long, so it is rounded: von -48 for channel 1 gives -45.6,
                                ' which becomes -46.
                                Case 1 : fFilterFcLast = l_AoA.ChartVar.yScaleValues.von * 0.95
                                Case 2 : fFilterFcLast = l_AoA.ChartVar.yScaleValues.von * 0.85
                                Case 3 : fFilterFcLast = l_AoA.ChartVar.yScaleValues.von * 0.7
                                Case 4 : fFilterFcLast = l_AoA.ChartVar.yScaleValues.von * 0.6
                                Case Else : fFilterFcLast = l_AoA.ChartVar.yScaleValues.von * 0.95
                            End Select

                            ' PointLabelA takes the first upward crossing while it still holds its
                            ' default. PointLabelB moves to point k-1 for each point k whose
                            ' predecessor lies above the threshold, so it ends at the last point
                            ' before the end that is above it.
                            If Punkt > 0 Then
                                If (.Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt - 1) < fFilterFcLast) And (.Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt) > fFilterFcLast) Then
                                    If l_Preset.Ch(i).PointLabelA = DefaultPointChLableA(i) Then l_Preset.Ch(i).PointLabelA = Punkt
                                Else
                                    If .Ch_Courves(i).A_Sum_all_EQFilter.Data(Punkt - 1) > fFilterFcLast Then l_Preset.Ch(i).PointLabelB = Punkt - 1
                                End If
                            End If
                        Next
                        Delta_Time_Take(1, 3)
                        ' The total must be bound before AddMarker styles its points, because
                        ' binding replaces them.
                        l_AoA.Graph.Chart1.Series("SingleChannel" & i).Points.DataBindXY(XAxisValues, l_AoA.Ch_Courves(i).A_Sum_all_EQFilter.Data)

                        'Add Circular Marker for LPF and HPF
                        AddMarker(l_AoA, i, 6)
                        ' Filters 6 and 7 get circular markers at their Fc points, only while they
                        ' are on.
                        AddMarker(l_AoA, i, 7)

                        If l_Preset.Ch(i).PointLabelA = DefaultPointChLableA(i) Then
                            If Math.Abs(.Ch_Courves(i).A_Sum_all_EQFilter.Data(0)) > 3 Then
                                l_Preset.Ch(i).PointLabelA = DefaultPointChLableA(i)
                            End If
                        End If
                        If l_Preset.Ch(i).PointLabelB = DefaultPointChLableB(i) Then
                            If Math.Abs(.Ch_Courves(i).A_Sum_all_EQFilter.Data(l_AoA.ChartVar.xScaleValues.Punkte)) > 3 Then
                                l_Preset.Ch(i).PointLabelB = DefaultPointChLableB(i)
                            End If
                        End If

                        ' Clamps the found points so that A is not left of and B is not right of
                        ' the defaults.
                        If l_Preset.Ch(i).PointLabelA < DefaultPointChLableA(i) Then l_Preset.Ch(i).PointLabelA = DefaultPointChLableA(i)
                        If l_Preset.Ch(i).PointLabelB > DefaultPointChLableB(i) Then l_Preset.Ch(i).PointLabelB = DefaultPointChLableB(i)

                    End If

                Next

                DW(My_Name, vbCrLf)
                Delta_Time_Take(1, 4)
            End If
        End With
        ' Clears all pending channel work, including channels skipped by the crossover test or by
        ' DoNotDrawFilterCourves_F.
        Redraw_Bits_Ch = 0
        Delta_Time_Take(1, 5)
    End Sub

    ''' <summary>
    ''' Computes and binds the overall channel sum. In channel view a selected channel with no
    ''' routing leaves the Sum_Channels series with its previous data.
    ''' </summary>
    Public Sub DrawSumCourves(l_AoA As Array_of_Arrays_C)
        With l_AoA
            Dim l_Preset As S_Preset = l_AoA.A_Preset
            DWL_F(My_Name, "FUNCTION: DrawSumCourves")
            If DoNotDrawFilterCourves_F = True Then Exit Sub

            Select Case l_AoA.IoC
                Case IoC_te.e_In
                    DrawSum_Channels(l_AoA, .A_Ch_Routing_or_Input, .P_Ch_Routing_or_Input)
                Case IoC_te.e_Ch
                    If l_Preset.Ch(l_AoA.IoCNr).Routing <> e_Routing.eInRouting_00000000 Then
                        DrawSum_Channels(l_AoA, .A_Ch_Routing_or_Input, .P_Ch_Routing_or_Input)
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Synchronous draw of inputs, channels, channel sum and visibility. It neither rebuilds the
    ''' routing sums nor rescales Y2, and it does not clear Redraw_Bits_In, so channel totals use
    ''' the routing sums from the last timer pass.
    ''' </summary>
    Public Sub Draw_Input_Channel_and_Sum_Courves_and_Show(l_AoA As Array_of_Arrays_C)
        Dim l_Preset As S_Preset = l_AoA.A_Preset
        Dim ipsoted As DateTime = Date.Now
        DWL_F(My_Name, "FUNCTION: Draw_Input_Channel_and_Sum_Courves_and_Show")
        ' Call order matters: channel totals use routing sums built from input sums, and the
        ' channel sum uses channel totals.
        DrawInputCourves(l_AoA)
        DrawChannelCourves(l_AoA)
        DrawSumCourves(l_AoA)
        ShowCourves(l_AoA)
        Freigabe_Mouse_in_Chart_F = True
        DW(My_Name, "Time [ms]: " & Date.Now.Subtract(ipsoted).TotalMilliseconds & vbCrLf)

    End Sub

    ''' <summary>
    ''' Performs a pending draw on the main graph. It runs only when the flag is set and the graph
    ''' is visible; otherwise the request stays pending for a later tick.
    ''' </summary>
    Public Sub Call_From_Timer__Draw_Affected_Input_Channel_and_Sum_Courves_and_Show()
        Dim l_AoA As Array_of_Arrays_C = Main_Graph_AoA
        If Draw_Affected_Input_Channel_and_Sum_Courves_and_Show_Timer_F And l_AoA.Graph.Visible Then
            Redraw_cnt = Redraw_cnt + 1
            ' Redraw_cnt is at least 1 after the increment, so a pending draw always proceeds
            ' here.
            If Redraw_cnt < 1 Then Exit Sub
            Try

                Redraw_cnt = 0
                If G_Main_Counter_Max < G_Main_Counter Then G_Main_Counter_Max = G_Main_Counter
                G_Main_Counter = 0
                ' The flag is cleared before drawing, so a request made while this pass runs is
                ' kept for the next tick.
                Draw_Affected_Input_Channel_and_Sum_Courves_and_Show_Timer_F = False

                EVAL_cnt_Filterkurven += 1
                Y2_Achsen_Scaling(l_AoA)
                ' In channel view, input curves are recomputed only for a full redraw; otherwise
                ' their existing sums are used.
                If l_AoA.IoC <> A_Communication.IoC_te.e_Ch Or (Draw_style_l = Draw_style_e.e_draw_all) Then
                    Delta_Time_Take(0, 1)
                    DrawInputCourves(l_AoA)
                End If
                ' Routing sums are rebuilt only for flagged inputs. Clearing Redraw_Bits_In
                ' afterwards prevents repeating this next tick, and the channels marked by the
                ' routing sum are drawn just below.
                If Redraw_Bits_In > 0 Then
                    Delta_Time_Take(0, 2)
                    Draw_Routing_Sum_for_Channels(l_AoA)
                    Redraw_Bits_In = 0
                End If
                Delta_Time_Take(0, 3)
                ' DrawChannelCourves clears Redraw_Bits_Ch, so both masks are 0 once this pass is
                ' done.
                DrawChannelCourves(l_AoA)

                Delta_Time_Take(0, 4)
                DrawSumCourves(l_AoA)

                Delta_Time_Take(0, 5)
                ShowCourves(l_AoA)

                Delta_Time_Take(0, 6)
                DW(My_Name, vbCrLf)
                DW(My_Name, "Redraw_Bits_In: " & Redraw_Bits_In & vbCrLf)
                DW(My_Name, "Redraw_Bits_Ch: " & Redraw_Bits_Ch & vbCrLf)
                DW(My_Name, vbCrLf)
                ' Called after all curves are bound, so it reads the new data.
                l_AoA.Graph.Direct_FreqAndAmp2()

                Freigabe_Mouse_in_Chart_F = True

            Catch ex As Exception
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: in Function 'Call_From_Timer__Draw_Affected_Input_Channel_and_Sum_Courves_and_Show': " & ex.Message)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the overview only while G_Refresh_Overview_F is set.
    ''' </summary>
    Public Sub Call_From_Timer__Refresh_Overview_from_Timer()
        If G_Refresh_Overview_F Then  'aus m_Main Timer
            RC1.UC_Overview1.My_Refresh_Overview(False)
        End If
    End Sub
    ''' <summary>
    ''' Marks what must be redrawn and sets the pending flag; the actual drawing happens in the
    ''' timer routine. Any exception is caught and ignored.
    ''' </summary>
    Public Sub Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(l_AoA As Array_of_Arrays_C,
                                                         Optional Draw_style As A_Filterkurven.Draw_style_e = A_Filterkurven.Draw_style_e.e_draw_selected)
        Dim l_Preset As S_Preset = l_AoA.A_Preset
        Try
            Draw_style_l = Draw_style
            ' DateTime is a value type, so IsNothing is False here and TimeStamp is set on every
            ' call.
            If Not IsNothing(TimeStamp) Then TimeStamp = DateTime.Now
            Delta_Time_Take(0, 0)
            DWL_F(My_Name, "FUNCTION: Draw_Input_Channel_and_Sum_Courves_and_Show")

            Select Case Draw_style
                Case Draw_style_e.e_draw_all 'Symbole in allen Köpfen
                    Redraw_Bits_In = 255
                    Redraw_Bits_Ch = 255

                Case Draw_style_e.e_draw_selected
                    Select Case l_AoA.IoC
                        Case A_Communication.IoC_te.e_In
                            ' CShort(True) is -1, with all bits set, so the And yields
                            ' Global_In_LinkBits when an input is selected. Nonzero link bits are
                            ' added as a whole; otherwise only the selected input's bit is: input
                            ' 3 gives 1 << 2 = 4.
                            Redraw_Bits_In = Redraw_Bits_In Or
                                     IIf(Global_In_LinkBits And CShort(G_Main_InNr > 0),
                                         Global_In_LinkBits, (1 << (G_Main_InNr - 1)))

                            ' Changing a mono pair redraws both inputs of the pair: 3 << 2 = 12
                            ' marks inputs 3 and 4.
                            Select Case Global_6_Detailed_Parameter
                                Case A_Communication.Detailed_Parameter_te.e_In_Mono_12_OnOff
                                    Redraw_Bits_In = Redraw_Bits_In Or 3
                                Case A_Communication.Detailed_Parameter_te.e_In_Mono_34_OnOff
                                    Redraw_Bits_In = Redraw_Bits_In Or 3 << 2
                                Case A_Communication.Detailed_Parameter_te.e_In_Mono_56_OnOff
                                    Redraw_Bits_In = Redraw_Bits_In Or 3 << 4
                                Case A_Communication.Detailed_Parameter_te.e_In_Mono_78_OnOff
                                    Redraw_Bits_In = Redraw_Bits_In Or 3 << 6
                            End Select
                        Case A_Communication.IoC_te.e_Ch

                            ' Switching to another channel changes only the local style to
                            ' e_Draw_Fi_OnOff, which below sets all channel bits.
                            If Last_Redraw_Ch_Nr <> l_AoA.IoCNr Then
                                Last_Redraw_Ch_Nr = l_AoA.IoCNr
                                Draw_style = Draw_style_e.e_Draw_Fi_OnOff
                            End If
                            Redraw_Bits_Ch = Redraw_Bits_Ch Or
                                     IIf(Global_Ch_LinkBits And CShort(l_AoA.IoCNr > 0),
                                         Global_Ch_LinkBits, 1 << (l_AoA.IoCNr - 1))
                            If Draw_style = Draw_style_e.e_Draw_Fi_OnOff Then
                                Redraw_Bits_Ch = 255
                            End If
                            ' A routing change adds the channel's routed inputs to Redraw_Bits_In,
                            ' so the timer pass rebuilds the routing sums that depend on them.
                            If Global_6_Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_Routing Then
                                Redraw_Bits_In = Redraw_Bits_In Or l_Preset.Ch(l_AoA.IoCNr).Routing
                            End If

                            ' With an active crossover and both linked channels set, both are
                            ' redrawn; in the G_RENBELIX23 eBHCLDL case, 7 marks channels 1 to 3.
                            If RC1.UC_Overview1.G_XOVER_is_active_F Then
                                If G_FxLink_ChA > 0 And G_FxLink_ChB > 0 Then
                                    If G_RENBELIX23 And G_FxLink_new = FxLink_te.eBHCLDL Then
                                        Redraw_Bits_Ch = Redraw_Bits_Ch Or 7
                                    Else
                                        Redraw_Bits_Ch = Redraw_Bits_Ch Or 1 << (G_FxLink_ChA - 1)
                                        Redraw_Bits_Ch = Redraw_Bits_Ch Or 1 << (G_FxLink_ChB - 1)
                                    End If
                                End If
                            End If

                    End Select
                ' Bank on/off change: the redraw masks are taken from the pending In_Nr_changed
                ' and Ch_Nr_changed masks, and each pending mask is reset to 0 once copied.
                Case Draw_style_e.e_Draw_Fi_OnOff_Bank
                    Debug.WriteLine("In_Fi_OnOff_changed_Bank: " & In_Fi_OnOff_changed_Bank)
                    Debug.WriteLine("Ch_Fi_OnOff_changed_Bank: " & Ch_Fi_OnOff_changed_Bank)
                    In_Fi_OnOff_changed_Bank_Shadow = In_Fi_OnOff_changed_Bank 'Bank
                    In_Fi_OnOff_changed_Bank = 0
                    Ch_Fi_OnOff_changed_Bank_Shadow = Ch_Fi_OnOff_changed_Bank 'Bank
                    Ch_Fi_OnOff_changed_Bank = 0
                    Redraw_Bits_In = In_Nr_changed
                    In_Nr_changed = 0
                    Redraw_Bits_Ch = Ch_Nr_changed
                    Ch_Nr_changed = 0
                    In_Fi_OnOff_changed_Shadow = 255
                    Ch_Fi_OnOff_changed_Shadow = 255

                ' Single-filter on/off change: as in the bank case, but the per-filter shadows
                ' receive the actual changed masks instead of 255.
                Case Draw_style_e.e_Draw_Fi_OnOff
                    Debug.WriteLine("In_Fi_OnOff_changed: " & In_Fi_OnOff_changed.ToString("X2"))
                    Debug.WriteLine("Ch_Fi_OnOff_changed: " & Ch_Fi_OnOff_changed.ToString("X2"))
                    Redraw_Bits_In = In_Nr_changed
                    In_Nr_changed = 0
                    Redraw_Bits_Ch = Ch_Nr_changed
                    Ch_Nr_changed = 0
                    In_Fi_OnOff_changed_Shadow = In_Fi_OnOff_changed
                    In_Fi_OnOff_changed = 0
                    Ch_Fi_OnOff_changed_Shadow = Ch_Fi_OnOff_changed
                    Ch_Fi_OnOff_changed = 0

            End Select

            ' Only the flag is set here;
            ' Call_From_Timer__Draw_Affected_Input_Channel_and_Sum_Courves_and_Show performs the
            ' draw when it next runs.
            Draw_Affected_Input_Channel_and_Sum_Courves_and_Show_Timer_F = True
            ' Processes pending window messages before returning.
            System.Windows.Forms.Application.DoEvents()
            RC1.UC_Overview1.Inc_Main_Counter()
        Catch ex As Exception
        End Try
    End Sub

End Module
