''' <summary>
''' A user-control panel for one group's input volume. It shows a volume slider with a dB scale, a
''' numeric readout, a mute button and a two-column level meter. Slider moves and mute clicks record
''' this control as the master group in shared globals, send the group's values, run the shared
''' volumina handler and mark the group modified. Members_Changed rebuilds the Bar list of device
''' inputs and channels from the member grid. Call_from_Timer folds those devices' meter values into
''' four maxima and invalidates the meter area, and OnPaint then draws them through Draw_Bargraph.
''' Execute_Controls_Command keeps per-preset volume and mute copies in two parallel arrays.
''' </summary>
Public Class Group_Control_In_Volume
    Dim L_Volume As Label
    Dim L_Volume_Unit As Label
    Dim _In_Volume_Value As Single
    Dim Anzahl_dB As Integer

    ''' <summary>
    ''' One scale label per entry of dB_Values, created in New and positioned in Size_Changed; the
    ''' last one is relabelled "off".
    ''' </summary>
    Dim L_dB() As Label


    ''' <summary>
    ''' Meters this control aggregates, one entry per selected input or channel of a member device;
    ''' rebuilt from scratch by Members_Changed.
    ''' </summary>
    Public Bar As New List(Of Bar_S)
    Dim In_V_Graphics As Graphics

    ''' <summary>
    ''' Meter rectangles computed in Size_Changed: the input column, the channel column 15 px to its
    ''' right, and the area cleared and invalidated for both.
    ''' </summary>
    Dim New_Bar_In, New_Bar_Ch, New_Bar_IuC As Rectangle


    ''' <summary>
    ''' Preset slots indexed 0 to 20 (21 entries), holding the slider dB and mute state per preset
    ''' number; kept in step by Execute_Controls_Command.
    ''' </summary>
    Public P_Volume_dB(20) As Integer
    Public P_Mute_OnOff(20) As Boolean



    ''' <summary>
    ''' Raw meter maxima across all bars, reset to -100 on each timer tick and raised to the largest
    ''' device value; Draw_Bargraph turns them into dB.
    ''' </summary>
    Dim Bars_In_PeakFilter_Value As Single
    Dim Bars_In_DropDown_Value As Single
    Dim Bars_Ch_PeakFilter_Value As Single
    Dim Bars_Ch_DropDown_Value As Single

    Overrides Sub Fill_Presete(ByVal RENBELIX_List_Nr As Integer, ByVal PNr As Integer, ByVal IoCNr As A_Communication.IoC_Nr_te)
        With G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr)

        End With

    End Sub
    ''' <summary>
    ''' Paints the meter: it clears the shared background, then draws a filled bar for the peak
    ''' value and a 3 px marker for the drop-down value in each column. The level is drawn only
    ''' while the group control is on and not flagged off. When no bar raised the stored values
    ''' above -100, the logarithm of a negative number gives NaN, both level tests are false, and
    ''' nothing but the background is drawn.
    ''' </summary>
    Private Sub Draw_Bargraph(l_Graphics As Drawing.Graphics)
        Dim Color_Bar As New SolidBrush(Color.FromArgb(64, Color.Goldenrod))

        Select Case IoC
            Case A_Communication.IoC_te.e_In
                Color_Bar.Color = Color.FromArgb(64, Color.Goldenrod)
            Case A_Communication.IoC_te.e_Ch
                Color_Bar.Color = Color.FromArgb(64, Color.OliveDrab)
        End Select
        Using Back_Brush As New SolidBrush(Dark_59_Button_Back_Enabled_Mouse_Over)
            l_Graphics.FillRectangle(Back_Brush, New_Bar_IuC)
        End Using

        Select Case IoC
            Case A_Communication.IoC_te.e_In
                Color_Bar.Color = Color.Goldenrod
            Case A_Communication.IoC_te.e_Ch
                Color_Bar.Color = Color.OliveDrab
        End Select

        Dim dB_Level_Rect As Rectangle
        Dim dB_Level As Double
        Dim dB_Level_Neg_Peak As Double
        Dim dB_Levelpos As Double

        If Not IsNothing(New_Bar_In) Then

            dB_Level = -100
            dB_Level_Neg_Peak = -100

            Dim Status_Bar As Boolean = True

            If Status_Bar Then
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        ' Dividing by 2^31 maps a raw value of 2^31 to 0 dB. For example, 2^30
                        ' gives 20*log10(0.5), which is about -6.02 dB.
                        dB_Level = 20 * Math.Log10(Bars_In_PeakFilter_Value * CSng(1.0 / 2 ^ 31))
                        dB_Level_Neg_Peak = 20 * Math.Log10(Bars_In_DropDown_Value * CSng(1.0 / 2 ^ 31))
                End Select
            End If
            If Not F_GC_Off And G_Group_Control_OnOff = RC_OnOff_e._on And (dB_Level > -100 Or dB_Level_Neg_Peak > -100) Then

                dB_Level_Rect = New_Bar_In
                ' Maps 0 dB to position 0, the full bar, and -85 dB to position 1, an empty bar.
                ' At -6.02 dB the position is about 0.071, so on a 200 px column the top moves
                ' down about 14 px. Levels below -85 dB give a position above 1 and are skipped.
                dB_Levelpos = -dB_Level / 85

                If dB_Levelpos <= 1 Then
                    dB_Level_Rect.Y = dB_Level_Rect.Y + dB_Levelpos * (dB_Level_Rect.Height)
                    dB_Level_Rect.Height = dB_Level_Rect.Height * (1 - dB_Levelpos)
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            Color_Bar.Color = Color.Goldenrod
                        Case A_Communication.IoC_te.e_Ch
                            Color_Bar.Color = Color.OliveDrab
                    End Select
                    l_Graphics.FillRectangle(Color_Bar, dB_Level_Rect)
                End If


                dB_Level_Rect = New_Bar_In
                dB_Levelpos = -dB_Level_Neg_Peak / 85
                If dB_Levelpos <= 1 Then
                    dB_Level_Rect.Y = dB_Level_Rect.Y + dB_Levelpos * (dB_Level_Rect.Height)
                    ' The drop-down value is shown as a fixed 3 px line at its level position
                    ' instead of a filled bar.
                    dB_Level_Rect.Height = 3
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            Color_Bar.Color = Color.Goldenrod
                        Case A_Communication.IoC_te.e_Ch
                            Color_Bar.Color = Color.OliveDrab
                    End Select
                    l_Graphics.FillRectangle(Color_Bar, dB_Level_Rect)
                End If
            End If
        End If
        ' The channel column is computed whatever IoC is, and it is always drawn in olive.
        If Not IsNothing(New_Bar_Ch) Then
            dB_Level = 20 * Math.Log10(Bars_Ch_PeakFilter_Value * CSng(1.0 / 2 ^ 31))
            dB_Level_Neg_Peak = 20 * Math.Log10(Bars_Ch_DropDown_Value * CSng(1.0 / 2 ^ 31))
            If Not F_GC_Off And G_Group_Control_OnOff = RC_OnOff_e._on And (dB_Level > -100 Or dB_Level_Neg_Peak > -100) Then

                dB_Level_Rect = New_Bar_Ch
                dB_Levelpos = -dB_Level / 85
                If dB_Levelpos <= 1 Then
                    dB_Level_Rect.Y = dB_Level_Rect.Y + dB_Levelpos * (dB_Level_Rect.Height)
                    dB_Level_Rect.Height = dB_Level_Rect.Height * (1 - dB_Levelpos)
                    Color_Bar.Color = Color.OliveDrab
                    l_Graphics.FillRectangle(Color_Bar, dB_Level_Rect)
                End If

                dB_Level_Rect = New_Bar_Ch
                dB_Levelpos = -dB_Level_Neg_Peak / 85
                If dB_Levelpos <= 1 Then
                    dB_Level_Rect.Y = dB_Level_Rect.Y + dB_Levelpos * (dB_Level_Rect.Height)
                    dB_Level_Rect.Height = 3
                    Color_Bar.Color = Color.OliveDrab
                    l_Graphics.FillRectangle(Color_Bar, dB_Level_Rect)
                End If
            End If
        End If
        ' The brush is created at the top without Using, so it is disposed here explicitly.
        Color_Bar.Dispose()
    End Sub
#Region "Mute"
    Private Sub Transmit_Parameter_Mute(ByVal Value As Boolean)
        Sync_Group(Group_Nr, A_Communication.Param_Handler_te.e_In_Volume, IoC_te.e_In, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamInVolume, Index_e.e_Index_0, Detailed_Parameter_te.e_In_EncVol_Mute_with_Link, Value, Nothing)
    End Sub


    ''' <summary>
    ''' Records this group as the master before collecting and sending all group mute states. It
    ''' then runs the shared mute handler and marks the group's volumina as modified.
    ''' </summary>
    Private Sub CB_Mute_Click(sender As Object, e As System.EventArgs) Handles CB_Mute.Click
        Master_G_Nr = Group_Nr
        Master_Group_Control_In_Volume = Me
        Collect_All_Group_Mute_and_Send_to_RENBELIX(True)

        Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Handle_Mute_after_Click)
        Set_G_Modified_Group_Volumina(True, Me)
    End Sub
#End Region

    ''' <summary>
    ''' Dispatches the shared G_Controls_Command after the base class has handled it. The store,
    ''' load, clear and copy cases use global preset numbers as indexes into the two preset arrays,
    ''' which allow 0 to 20. The UI is updated only when the affected slot is the active one,
    ''' G_Group_Volumina_Nr.
    ''' </summary>
    Public Overrides Sub Execute_Controls_Command()
        MyBase.Execute_Controls_Command()
        Select Case G_Controls_Command
            Case G_Controls_Command_e.e_Store_Preset

                P_Volume_dB(G_Group_Volumina_Nr) = TB_Volume.My_dB
                P_Mute_OnOff(G_Group_Volumina_Nr) = CB_Mute.Checked

            Case G_Controls_Command_e.e_Load_Preset

                ' Slot 0 is never loaded into the controls, although store writes it.
                If G_Group_Volumina_Nr > 0 Then
                    TB_Volume.My_dB = P_Volume_dB(G_Group_Volumina_Nr)
                    CB_Mute.Checked = P_Mute_OnOff(G_Group_Volumina_Nr)
                    Set_Volume_Text()
                End If
            Case G_Controls_Command_e.e_Handle_Mute_after_Click


            ' Clearing resets a slot to 0 dB and unmuted. If that slot is the active preset, the
            ' slider, mute button and readout follow at once.
            Case G_Controls_Command_e.e_clear_Preset
                P_Volume_dB(G_Clear_Preset_Nr) = 0
                P_Mute_OnOff(G_Clear_Preset_Nr) = False
                If G_Clear_Preset_Nr = G_Group_Volumina_Nr Then
                    TB_Volume.My_dB = 0
                    CB_Mute.Checked = False
                    Set_Volume_Text()
                End If
            Case G_Controls_Command_e.e_copy_Preset
                ' Copies the source slot into the target. The visible controls are refreshed from
                ' the source only when the target is the active preset.
                P_Volume_dB(G_Target_Preset_Nr) = P_Volume_dB(G_Source_Preset_Nr)
                P_Mute_OnOff(G_Target_Preset_Nr) = P_Mute_OnOff(G_Source_Preset_Nr)
                If G_Target_Preset_Nr = G_Group_Volumina_Nr Then
                    TB_Volume.My_dB = P_Volume_dB(G_Source_Preset_Nr)
                    CB_Mute.Checked = P_Mute_OnOff(G_Source_Preset_Nr)
                    Set_Volume_Text()
                End If

            Case G_Controls_Command_e.e_Something_Changed
        End Select
    End Sub

    Public Overrides Sub GC_On_activated()

    End Sub
    ''' <summary>
    ''' -100 dB is the slider's off value, so the "dB" unit is hidden then and only the text from
    ''' Get_Volume_Text is shown.
    ''' </summary>
    Private Sub Set_Volume_Text()
        Dim dB_Value As Single = TB_Volume.My_dB
        L_Volume_Unit.Visible = Not dB_Value = -100
        L_Volume.Text = Get_Volume_Text(dB_Value)
    End Sub


#Region "Volumina"
    ''' <summary>
    ''' Sets this control and its group as master in the shared globals before the collect-and-send
    ''' and handler calls. It then refreshes the readout and triggers the group link.
    ''' </summary>
    Private Sub Set_Value()
        Master_G_Nr = Group_Nr
        Master_Group_Control_In_Volume = Me
        Collect_All_Group_Volume_and_Send_to_RENBELIX(True)
        Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Handle_Volume_after_Scroll)

        Set_Volume_Text()
        Call_Control_Group_Link()
    End Sub


    Private Sub TB_Gain_MeValueChanged_new(sender As Object) Handles TB_Volume.MeValueChanged_new
        Set_Value()
        Set_G_Modified_Group_Volumina(True, Me)
    End Sub
#End Region
    ''' <summary>
    ''' With a master group set, returns True if any bar belongs to the given device. The loop has
    ''' no early exit, and the result stays False when nothing matches.
    ''' </summary>
    Function Is_RENBELIXNr_found(ByVal RENBELIXNr As Integer) As Boolean
        If Master_G_Nr > 0 Then
            For Each Bar As Bar_S In Me.Bar
                ' When Master_G_Nr is 0 or less, every RENBELIX counts as found.
                If RENBELIXNr = Bar.RENBELIXNr Then Is_RENBELIXNr_found = True
            Next
        Else
            Is_RENBELIXNr_found = True
        End If
    End Function
    ''' <summary>
    ''' Returns False when no bar matches both the RENBELIX and the input number.
    ''' </summary>
    Function Is_RENBELIXNr_and_InNr_found(ByVal RENBELIXNr As Integer, ByVal InNr As Integer) As Boolean
        ' Compares only the device and the input number, not IoC, so an input bar and a channel
        ' bar with the same number both match.
        For Each Bar As Bar_S In Me.Bar
            If RENBELIXNr = Bar.RENBELIXNr And InNr = Bar.InNr Then
                Return True
            End If
        Next
    End Function


    ''' <summary>
    ''' Runs each timer tick after the base class. It takes the largest peak and drop-down values
    ''' over all bars whose device has an HID handle, then repaints only the meter rectangle.
    ''' </summary>
    Public Overrides Sub Call_from_Timer()
        Dim RENBELIXNr As Integer
        Dim InNr As Integer
        Dim IoC As IoC_te

        MyBase.Call_from_Timer()
        Bars_In_PeakFilter_Value = -100
        Bars_In_DropDown_Value = -100
        Bars_Ch_PeakFilter_Value = -100
        Bars_Ch_DropDown_Value = -100

        For Each Bar As Bar_S In Me.Bar
            RENBELIXNr = Bar.RENBELIXNr
            InNr = Bar.InNr
            IoC = Bar.IoC
            If Not IsNothing(RENBELIX_Status(RENBELIXNr).HID_Handle) Then
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        ' Inputs whose encoder volume is in the locked combine state add nothing
                        ' to the input maxima. Channels have no such check.
                        If Not RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(InNr) = Combine_e.e_EncVol_locked Then
                            If Bars_In_PeakFilter_Value < RENBELIX_Status(RENBELIXNr).Bars_In_PeakFilter_Value(InNr) Then Bars_In_PeakFilter_Value = RENBELIX_Status(RENBELIXNr).Bars_In_PeakFilter_Value(InNr)
                            If Bars_In_DropDown_Value < RENBELIX_Status(RENBELIXNr).Bars_In_DropDown_Value(InNr) Then Bars_In_DropDown_Value = RENBELIX_Status(RENBELIXNr).Bars_In_DropDown_Value(InNr)
                        End If

                    Case A_Communication.IoC_te.e_Ch

                        If Bars_Ch_PeakFilter_Value < RENBELIX_Status(RENBELIXNr).Bars_Ch_PeakFilter_Value(InNr) Then Bars_Ch_PeakFilter_Value = RENBELIX_Status(RENBELIXNr).Bars_Ch_PeakFilter_Value(InNr)
                        If Bars_Ch_DropDown_Value < RENBELIX_Status(RENBELIXNr).Bars_Ch_DropDown_Value(InNr) Then Bars_Ch_DropDown_Value = RENBELIX_Status(RENBELIXNr).Bars_Ch_DropDown_Value(InNr)
                End Select
            End If
        Next
        Me.Invalidate(New_Bar_IuC)
    End Sub

    ''' <summary>
    ''' Lays out the panel from top to bottom: the readout and unit, the slider stretched down to
    ''' the mute button, the scale labels, and the meter rectangles beside the slider.
    ''' </summary>
    Public Overrides Sub Size_Changed(S As Size)
        Dim Top1 As Integer = 25 + G_Distance

        L_Volume.Font = Font_20
        ' The readout is sized to fit "-88.0" in Font_20, so shorter values fit in the same box.
        L_Volume.Size = TextRenderer.MeasureText("-88.0", Font_20)
        L_Volume.Top = Top1
        L_Volume.Left = Get_X_Center(L_Volume, Me) - 10
        L_Volume_Unit.Left = Get_X(L_Volume) - 8
        L_Volume_Unit.Top = Get_Y(L_Volume) - L_Volume_Unit.Height
        L_Volume_Unit.Width = 25

        Top1 = Top1 + L_Volume.Height + G_Distance_S
        CB_Mute.Size = New Size(Me.Width - 2 * G_Distance, 40)
        CB_Mute.Left = G_Distance
        ' The mute button is anchored 30 px above the bottom edge. The slider height is whatever
        ' space is left between Top1 and that button.
        CB_Mute.Top = S.Height - 30 - CB_Mute.Height
        CB_Mute.Visible = True
        CB_Mute.Text = "Mute"
        CB_Mute.My_Text = "Mute"


        TB_Volume.Location = New Point(40, Top1)
        TB_Volume.Size = New Size(35, CB_Mute.Top - Top1 - G_Distance)

        Dim X As Integer = TB_Volume.Location.X + TB_Volume.Size.Width
        Dim Y As Integer = TB_Volume.Location.Y + 5
        Dim Schritt As Integer = (TB_Volume.Size.Height - 25) / 10

        Dim dB_Level As Single
        dB_Level = -100
        Dim Neu_Pos_Top As Integer = TB_Volume.Location.Y

        Dim Höhe1 As Integer = TB_Volume.Size.Height - 21
        Dim Top As Integer = TB_Volume.Location.Y

        For dB As Integer = 0 To Anzahl_dB - 1
            ' Converts each scale dB value to a slider index and then to a fraction of the lookup
            ' table length. Y is measured down from the slider top, so a fraction of 0.75 on a 200
            ' px usable height gives Y_dB = 50.
            Dim Index As Single = TB_Volume.Get_Index_from_dB(CSng(dB_Values(dB)))
            Index = Index / (In_Volume_dB_Lookup.Length)
            Dim Y_dB As Integer = Höhe1 * (1 - Index)

            With L_dB(dB)
                .Size = New Size(25, 17)
                .Location = New Point(5, Top + Y_dB)
                .Visible = True
            End With
        Next
        L_dB(Anzahl_dB - 1).Text = "off"
        TB_Volume.Visible = True
        ' Both meter columns are 10 px wide, start 10 px below the slider top and are 15 px
        ' shorter than the slider. The input column starts 5 px right of Get_X(TB_Volume), and the
        ' channel column 15 px further right.
        New_Bar_In = New Rectangle(Get_X(TB_Volume) + 5 + 0, TB_Volume.Top + 10, 10, TB_Volume.Height - 15)
        New_Bar_Ch = New Rectangle(Get_X(TB_Volume) + 5 + 15, TB_Volume.Top + 10, 10, TB_Volume.Height - 15)
        New_Bar_IuC = New Rectangle(New_Bar_In.Left, New_Bar_In.Top, Get_X(New_Bar_Ch) - New_Bar_In.Left, New_Bar_In.Height)
        Set_Root_Size(New Size(S.Width, S.Height))


        MyBase.Size_Changed(S)
    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        Draw_Bargraph(e.Graphics)


    End Sub

    ''' <summary>
    ''' Rebuilds the Bar list from the member grid rows belonging to this group. For each member
    ''' device, every input and every channel selected in that row becomes one Bar, and both loops
    ''' count up to the device's NrOfIn.
    ''' </summary>
    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()
        Refresh_Group_Nr()
        Bar.Clear()
        For Each row As DataGridViewRow In GC.DGV_Member_List.Rows
            Dim Row_Nr As Integer = row.Index
            Dim RENBELIX_Nr As Integer = GC.DGV_Member_List.Rows(Row_Nr).Cells("C_Member_Nr").Value
            Dim Group_Nr As Integer = GC.DGV_Member_List.Rows(Row_Nr).Cells("C_Member_GroupNr").Value
            ' A RENBELIX number of -1 marks a row with no device, and that row is skipped.
            If Group_Nr = Me.Group_Nr And RENBELIX_Nr > -1 Then

                Dim Anz_In As Integer = RENBELIX_Status(RENBELIX_Nr).NrOfIn
                For In_Nr As Integer = 1 To Anz_In
                    Dim Selected_Input As Boolean = Get_Selected_Input(Row_Nr, In_Nr)
                    If Selected_Input Then
                        Dim Bar As New Bar_S
                        Bar.RENBELIXNr = RENBELIX_Nr
                        Bar.Name = "RENBELIX Nr: " & RENBELIX_Nr & ", Input: " & In_Nr
                        Bar.IoC = A_Communication.IoC_te.e_In
                        Bar.InNr = In_Nr
                        Me.Bar.Add(Bar)
                    End If
                Next
                For Ch_Nr As Integer = 1 To Anz_In
                    Dim Selected_Channel As Boolean = Get_Selected_Channel(Row_Nr, Ch_Nr)
                    If Selected_Channel Then
                        Dim Bar As New Bar_S
                        Bar.RENBELIXNr = RENBELIX_Nr
                        Bar.Name = "RENBELIX Nr: " & RENBELIX_Nr & ", Channel: " & Ch_Nr
                        Bar.IoC = A_Communication.IoC_te.e_Ch
                        Bar.InNr = Ch_Nr
                        Me.Bar.Add(Bar)
                    End If
                Next
            End If
        Next
        ' Repaints so the meter reflects the new member set.
        Invalidate()
    End Sub
    Sub Init_Me()

    End Sub
    ''' <summary>
    ''' Styles the mute button for its checked, unchecked and disabled states, and sets the initial
    ''' readout. Members_Changed runs before Size_Changed so the bar list exists before the first
    ''' layout and paint.
    ''' </summary>
    Overrides Sub Me_Load()
        Min_Height = 335
        L_Header = "Volume"
        TB_Volume.TickStyle = Windows.Forms.TickStyle.None

        CB_Mute.My_UnChecked_ForeColor = A_Colors.Dark_220
        CB_Mute.My_UnChecked_BackColor = Dark_Main_Background
        CB_Mute.My_UnChecked_BorderColor = A_Colors.Color_Mute

        CB_Mute.My_Checked_ForeColor = Color.White
        CB_Mute.My_Checked_BackColor = Color_Mute
        CB_Mute.My_Checked_BorderColor = Color_Mute

        CB_Mute.My_Disabled_Checked_ForeColor = Dark_150_Button_Fore_Disabled
        CB_Mute.My_Disabled_Checked_BackColor = Dark_Main_Background
        CB_Mute.My_Disabled_Unchecked_ForeColor = Dark_150_Button_Fore_Disabled
        CB_Mute.My_Disabled_Unchecked_BackColor = Dark_Main_Background

        CB_Mute.FlatAppearance.BorderSize = 1
        CB_Mute.Set_Color()

        Set_Volume_Text()

        Postion_Symbols()
        Members_Changed()

        L_Volume.ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
        Me.BackColor = IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.Gray)
        Size_Changed(Me.Size)

    End Sub
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            ' Scale labels are created here from dB_Values, one per entry, before Size_Changed
            ' positions them. Anzahl_dB fixes the array size for the control's lifetime.
            Volumina_ID = Volumina_ID_e.Input_Volume

            Anzahl_dB = dB_Values.Count

            ReDim L_dB(Anzahl_dB - 1)
            For dB As Integer = 0 To Anzahl_dB - 1
                L_dB(dB) = New Label With {.Text = dB_Values(dB), .Width = 25, .ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black), .TextAlign = ContentAlignment.MiddleRight, .BackColor = Color.Transparent}
                Me.Controls.Add(L_dB(dB))
            Next

            ' The unit and value labels are created in code, not by the designer, and start at the
            ' same placeholder location until Size_Changed moves them.
            L_Volume_Unit = New Label With {.Text = "dB", .TextAlign = ContentAlignment.MiddleLeft, .Location = New Point(12, 27), .ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)}
            Me.Controls.Add(L_Volume_Unit)


            L_Volume = New Label With {.TextAlign = ContentAlignment.MiddleRight, .Location = New Point(12, 27), .ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black), .Font = Font_20, .AutoSize = False}
            Me.Controls.Add(L_Volume)


        Catch ex As Exception

        End Try

    End Sub



End Class
