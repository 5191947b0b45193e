' Draws level meters for one group of devices: a vertical bar per input or channel on a dB scale
' from +15 to -70, with clip, mute, limiter and volume indicators and a name label under each run
' of bars from the same device. Members_Changed picks up to ten bars from the member rows of the
' current group and then calls Size_Changed, which lays out bars, scale lines and labels.
' Call_from_Timer runs Set_Bar_Values, which turns the device readings into dB targets and
' restarts T_Refresh. Each T_Refresh tick interpolates peak and drop values between the previous
' and the new targets and invalidates Draw_Area. OnPaint then runs Draw_Bargraph, which refreshes
' texts and icons through Print before painting. The IoC setting switches every step between input
' and channel behaviour.
Imports System.Drawing.Drawing2D
Imports LANREVIO.Group_Control_Base
Imports LANREVIO.W_Group_Control_Funktionen
Imports System.Math
''' <summary>
''' The IoC value inherited from Group_Control_Base chooses input or channel mode, and Group_Nr
''' chooses which member rows feed the bars.
''' </summary>
Public Class Group_Control_InCh_Levels : Inherits Group_Control_Base

    ''' <summary>
    ''' Sets the length of every per-bar array. The value 10 is also used below as the initial bar
    ''' width and spacing, as the Clip and Mute icon size and as the gap under the drawing area.
    ''' </summary>
    Private Const Max_Nr_of_Bars As Integer = 10
    ''' <summary>
    ''' Scale line positions as percent of the frame height, measured from the top over the 85 dB
    ''' span from +15 to -70. 0 dB lands at 100/85*15, about 17.6, and -15 dB at 100/85*30, about
    ''' 35.3.
    ''' </summary>
    Public Y_P15 As Double = 0
    Public Y_0 As Double = 100 / (15 - (-70)) * 15
    Public Y_M15 As Double = 100 / (15 - (-70)) * (15 + 15)
    Public Y_M70 As Double = 100
    ''' <summary>
    ''' Number of bars in use, 0 to 10, set by Members_Changed. Every per-bar loop runs from 0 to
    ''' Bars_Nr - 1.
    ''' </summary>
    Public Bars_Nr As Integer
    ''' <summary>
    ''' Per-bar state: device index (-1 when none), 1-based input or channel number, old, new and
    ''' current dB values, and cached indicator states used to skip redundant image changes.
    ''' </summary>
    Public Bar(Max_Nr_of_Bars - 1) As Bar_S
    ''' <summary>
    ''' Covers the scale and all bar slots. It is filled as background on each paint and is the only
    ''' region invalidated by the timer and command handlers.
    ''' </summary>
    Private Draw_Area As Rectangle
    Private Bar_Width As Integer = Max_Nr_of_Bars
    Private Bar_Abstand As Integer = Max_Nr_of_Bars
    ''' <summary>
    ''' Line_Y(0) to Line_Y(3) hold the y of the +15, 0, -15 and -70 dB lines, taken at the vertical
    ''' centres of their scale labels. Line_X holds the left and right ends of those lines.
    ''' </summary>
    Private Line_Y(4) As Integer
    Private Line_X(2) As Integer
    Private Bar_Rect(Max_Nr_of_Bars - 1) As Rectangle
    Private Labels(Max_Nr_of_Bars - 1) As Label
    Private Volume(Max_Nr_of_Bars - 1) As Label
    ''' <summary>
    ''' One label per run of consecutive bars from the same member row, so fewer than Bars_Nr may be
    ''' shown.
    ''' </summary>
    Private RENBELIX_Name(Max_Nr_of_Bars - 1) As Label
    Private Clip(Max_Nr_of_Bars - 1) As PictureBox
    Private Mute(Max_Nr_of_Bars - 1) As PictureBox
    Private Limit(Max_Nr_of_Bars - 1) As PictureBox
    Private L_P_15dB As Label
    Private L_dB As Label
    Private L_P_00dB As Label
    Private L_M_15dB As Label
    Private L_M_70dB As Label
    Private L_Limit As Label
    Private L_Clip As Label
    Private L_Mute As Label
    Private L_Vol As Label
    Private L_InCh As Label
    Private L_RENBELIX_Name As Label
    ''' <summary>
    ''' The 11 legend labels created in New. The named label fields above all refer to entries of
    ''' this array.
    ''' </summary>
    Private L_Label(Max_Nr_of_Bars) As Label
    ''' <summary>
    ''' Member row index of each bar, -1 for unused slots. Size_Changed groups bars into name labels
    ''' by comparing neighbouring entries.
    ''' </summary>
    Private RENBELIX_Name_Width_Cnt(Max_Nr_of_Bars) As Integer

    Private Tog As Boolean
    ''' <summary>
    ''' Ticks counted since the last Set_Bar_Values. That call copies the count into
    ''' T_Refresh_Counter_Max, which then serves as the divisor for interpolation.
    ''' </summary>
    Private T_Refresh_Counter As Integer
    Private T_Refresh_Counter_Max As Integer
    ''' <summary>
    ''' Set while Draw_Bargraph runs, so a nested paint request returns without drawing.
    ''' </summary>
    Private Draw_Bargraph_ongoing As Boolean
    ''' <summary>
    ''' Last limiter threshold per bar; used only to log threshold changes to the debug output.
    ''' </summary>
    Private Old_Volume(Max_Nr_of_Bars) As Double

    Private IoC_Levels_Graphics As Graphics
    Private Call_Source As String

    ''' <summary>
    ''' Returns True only when the index is at least 0, a HID handle exists, USB or LAN is
    ''' available, and both Reply_from_Application and d_bit_Group_Control are set. In every other
    ''' case the function falls through and returns the default False. Size_Changed uses the result
    ''' to paint unavailable device names red.
    ''' </summary>
    Private Function RENBELIX_available(ByVal RENBELIXNr As Integer) As Boolean
        '        Connection of RENBELIX that has been selected is on
        '        Reply from Appliation
        If RENBELIXNr > -1 Then
            If Not IsNothing(A_HID.RENBELIX_Status(RENBELIXNr).HID_Handle) Then
                If A_HID.Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
                    If A_HID.RENBELIX_Status(RENBELIXNr).Reply_from_Application And A_HID.RENBELIX_Status(RENBELIXNr).d_bit_Group_Control Then
                        RENBELIX_available = True
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' MemberNr is a row index into DGV_Member_List, as stored in RENBELIX_Name_Width_Cnt. It is
    ''' not the C_Member_Nr value.
    ''' </summary>
    Private Function Get_RENBELIX_Name_from_Member_Nr(ByVal MemberNr As Integer) As String
        Get_RENBELIX_Name_from_Member_Nr = GC.DGV_Member_List.Rows(MemberNr).Cells("C_Member_Name").Value
    End Function
    ''' <summary>
    ''' Reads the device index stored in the C_Member_Nr cell of the given row. That index then
    ''' addresses A_HID.RENBELIX_Status.
    ''' </summary>
    Private Function Get_RENBELIXNr_from_Member_Nr(ByVal MemberNr As Integer) As Integer
        Get_RENBELIXNr_from_Member_Nr = GC.DGV_Member_List.Rows(MemberNr).Cells("C_Member_Nr").Value
    End Function

    ''' <summary>
    ''' Lays out everything from the control height: scale labels, Draw_Area, one slot per bar, the
    ''' indicator rows below it and the grouped name labels. It then widens the root to fit the bars
    ''' and picks header texts by width. Members_Changed calls it after rebuilding the bars, so the
    ''' bar arrays must already be filled.
    ''' </summary>
    Public Overrides Sub Size_Changed(ByVal S As Size)
        Dim Hoehe_Summe As Integer = 30
        Dim LC_y As Integer
        Dim LM_y As Integer
        Dim LL_y As Integer
        Dim L_Vol_y As Integer
        Dim L_InCh_y As Integer
        Dim L_Name_y As Integer
        Dim x_Offset As Integer = 5
        Const Abstand_RC1_Logo As Integer = 5
        ' The scale frame gets the height left after 230 pixels of header and indicator rows. For
        ' the Min_Height of 305 this is 75 pixels.
        Dim Rahmen_Size As Integer = S.Height - Hoehe_Summe - 200
        Hoehe_Summe += 20

        ' With a frame of 75 and a top of 50, the scale labels land at y 50, 63 (50 + 75 * 17.6 /
        ' 100), 76 and 125.
        L_P_15dB.Location = New Point(x_Offset, Hoehe_Summe + Rahmen_Size * Y_P15 / 100)
        L_P_00dB.Location = New Point(x_Offset, Hoehe_Summe + Rahmen_Size * Y_0 / 100)
        L_M_15dB.Location = New Point(x_Offset, Hoehe_Summe + Rahmen_Size * Y_M15 / 100)
        L_M_70dB.Location = New Point(x_Offset, Hoehe_Summe + Rahmen_Size * Y_M70 / 100)

        ' Width and gap both scale with the height. A height of 305 gives 305 / 15 = 20.3, stored
        ' as 20, so each slot is 40 pixels wide.
        Bar_Width = S.Height / 15
        Bar_Abstand = S.Height / 15

        ' With no bars the area still gets one slot's width, so the scale and background keep a
        ' visible size.
        Dim BNr As Object = IIf(Bars_Nr = 0, 1, Bars_Nr)

        ' Draw_Area starts 5 pixels right of the 60-pixel-wide scale labels (x 70 when the labels
        ' sit at x 5). Vertically it runs from the centre of the +15 label to the centre of the
        ' -70 label, plus 2 pixels. With the example positions and 16-pixel labels this gives Y 58
        ' and Height 125 + 8 - 58 + 2 = 77.
        Draw_Area.X = L_P_15dB.Location.X + L_P_15dB.Size.Width + Abstand_RC1_Logo
        Draw_Area.Y = L_P_15dB.Location.Y + L_P_15dB.Size.Height / 2
        Draw_Area.Height = L_M_70dB.Location.Y + L_M_70dB.Size.Height / 2 - Draw_Area.Y + 2

        Draw_Area.Width = BNr * Bar_Width + BNr * Bar_Abstand

        ' The indicator rows start 10 pixels below the drawing area and are stacked 25 pixels
        ' apart. Each LC_y, LM_y and LL_y value is the row's label top plus 8, used to centre the
        ' icons.
        Hoehe_Summe = Draw_Area.Y + Draw_Area.Height + Max_Nr_of_Bars

        L_Clip.Location = New Point(x_Offset, Hoehe_Summe)
        LC_y = Hoehe_Summe + 8
        Hoehe_Summe += 25
        L_Mute.Location = New Point(x_Offset, Hoehe_Summe)
        LM_y = Hoehe_Summe + 8
        Hoehe_Summe += 25

        ' Only channel mode has a Limit row. Input mode uses that slot for the volume texts
        ' instead. In channel mode L_Vol_y stays 0, but the channel Volume labels are hidden by
        ' Members_Changed.
        If IoC = A_Communication.IoC_te.e_Ch Then
            L_Limit.Visible = True
            L_Limit.Location = New Point(x_Offset, Hoehe_Summe)
            LL_y = Hoehe_Summe + 8
            Hoehe_Summe += 25
        Else
            L_Limit.Visible = False
            L_Vol.Location = New Point(x_Offset, Hoehe_Summe)
            L_Vol_y = Hoehe_Summe
            Hoehe_Summe += 25
        End If
        L_InCh.Location = New Point(x_Offset, Hoehe_Summe)
        L_InCh_y = Hoehe_Summe
        Hoehe_Summe += 23
        L_RENBELIX_Name.Location = New Point(x_Offset, Hoehe_Summe)
        L_Name_y = Hoehe_Summe
        Hoehe_Summe += 25

        ' Grid lines pass through the centres of the scale labels. Bar_Rect below spans exactly
        ' from Line_Y(0) to Line_Y(3).
        Line_Y(0) = L_P_15dB.Location.Y + L_P_15dB.Size.Height / 2
        Line_Y(1) = L_P_00dB.Location.Y + L_P_00dB.Size.Height / 2
        Line_Y(2) = L_M_15dB.Location.Y + L_M_15dB.Size.Height / 2
        Line_Y(3) = L_M_70dB.Location.Y + L_M_70dB.Size.Height / 2

        Line_X(0) = Draw_Area.X
        Line_X(1) = Draw_Area.X + Draw_Area.Width

        ' The added and subtracted half gaps cancel, so the first name run starts at Draw_Area.X,
        ' the left edge of slot 0.
        Dim Start_X_Space As Integer = Draw_Area.X + (0) * (Bar_Width + Bar_Abstand) + Bar_Abstand / 2 - Bar_Abstand / 2
        Dim Nr_RENBELIX_Name_in_Row As Integer
        Dim w_RENBELIX_Name As Integer

        Dim W_Postion As Integer = 2
        Dim i As Integer
        For i = 0 To Bars_Nr - 1
            Bar_Rect(i).Y = Line_Y(0)
            Bar_Rect(i).Height = Line_Y(3) - Line_Y(0)
            ' Slot i starts at Draw_Area.X + i * 40 (with 20-pixel bars), and the bar sits half a
            ' gap, 10 pixels, into it. For example, bar 2 of an area at x 70 starts at 70 + 80 +
            ' 10 = 160.
            Bar_Rect(i).X = Draw_Area.X + (i) * (Bar_Width + Bar_Abstand) + Bar_Abstand / 2
            Bar_Rect(i).Width = Bar_Width

            ' Each input or channel label fills its slot minus 2 pixels on each side. For example,
            ' a 40-pixel slot gives a label 36 pixels wide.
            Labels(i).Location = New Point(Bar_Rect(i).X - Bar_Abstand / 2 + W_Postion, L_InCh_y)
            Labels(i).Size = New Size(Bar_Width + Bar_Abstand - 2 * W_Postion, 23)

            ' Centres each icon on its bar. The 4.5 is half of the icon width, and the y of the
            ' row centre minus 5 places the 10-pixel icon on that row.
            Clip(i).Location = New Point(Bar_Rect(i).X + Bar_Rect(i).Width / 2 - 4.5, LC_y - 5)
            Mute(i).Location = New Point(Bar_Rect(i).X + Bar_Rect(i).Width / 2 - 4.5, LM_y - 5)
            If IoC = A_Communication.IoC_te.e_Ch Then
                Limit(i).Location = New Point(Bar_Rect(i).X + Bar_Rect(i).Width / 2 - 4.5, LL_y - 5)
            End If
            ' Volume texts span the whole slot minus 2 pixels and sit on the row that Size_Changed
            ' reserved for volume in input mode.
            Volume(i).Location = New Point(Bar_Rect(i).X - Bar_Abstand / 2, L_Vol_y)
            Volume(i).Size = New Size(Bar_Width + Bar_Abstand - 2, 16)

            ' RENBELIX_Name_Width_Cnt holds the member row of each bar. Consecutive bars from the same
            ' row share one name label that spans w_RENBELIX_Name slots. When the row changes, the
            ' finished run is laid out and a new run starts at this bar. Rows 0,0,1 give a name
            ' two slots wide and one a single slot wide.
            If i > 0 Then
                If RENBELIX_Name_Width_Cnt(i) <> RENBELIX_Name_Width_Cnt(i - 1) Then
                    RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Size = New Size(w_RENBELIX_Name * (Bar_Width + Bar_Abstand) - 2 * W_Postion, RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Height)
                    RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Location = New Point(Start_X_Space + W_Postion, L_Name_y)
                    RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Text = Get_RENBELIX_Name_from_Member_Nr(RENBELIX_Name_Width_Cnt(i - 1))
                    RENBELIX_Name(Nr_RENBELIX_Name_in_Row).BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
                    RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Visible = True
                    RENBELIX_Name(Nr_RENBELIX_Name_in_Row).ForeColor = IIf(RENBELIX_available(Get_RENBELIXNr_from_Member_Nr(RENBELIX_Name_Width_Cnt(i - 1))), A_Colors.Dark_220_Button_Fore_Enabled, Color.Red)
                    Nr_RENBELIX_Name_in_Row += 1
                    Start_X_Space = Bar_Rect(i).X - Bar_Abstand / 2
                    w_RENBELIX_Name = 0
                End If
            End If
            w_RENBELIX_Name += 1
        Next
        ' After the loop, i equals Bars_Nr, so this runs whenever at least one bar exists and lays
        ' out the last open name run, which ends at bar i - 1.
        If i > 0 Then
            RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Size = New Size(w_RENBELIX_Name * (Bar_Width + Bar_Abstand) - 2 * W_Postion, RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Height)
            RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Location = New Point(Start_X_Space + W_Postion, L_Name_y)
            RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Text = Get_RENBELIX_Name_from_Member_Nr(RENBELIX_Name_Width_Cnt(i - 1))
            RENBELIX_Name(Nr_RENBELIX_Name_in_Row).BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
            RENBELIX_Name(Nr_RENBELIX_Name_in_Row).Visible = True
            RENBELIX_Name(Nr_RENBELIX_Name_in_Row).ForeColor = IIf(RENBELIX_available(Get_RENBELIXNr_from_Member_Nr(RENBELIX_Name_Width_Cnt(i - 1))), A_Colors.Dark_220_Button_Fore_Enabled, Color.Red)
        End If

        Dim W As Integer
        ' The root width is the right edge of the bars plus 15, truncated to a multiple of 10,
        ' plus 5. For example, 70 + 120 + 15 = 205 gives 20 * 10 + 5 = 205.
        W = Truncate((Draw_Area.X + Draw_Area.Width + 15) / 10) * 10 + 5
        Set_Root_Size(New Size(W, S.Height))

        Postion_Symbols()

        ' The header and the L_dB caption are shortened on narrow controls. Below 120 pixels the
        ' shortest L_dB text is used, and below 170 the middle one. This overwrites the texts set
        ' in Me_Load.
        Select Case IoC
            Case A_Communication.IoC_te.e_In
                L_Header = IIf(Me.Width <= 135, "Input Lev. [dB]", "Input Levels [dB]")
                If S.Width < 120 Then
                    L_dB.Text = "In. [dB]"
                ElseIf S.Width < 170 Then
                    L_dB.Text = "In. Lev. [dB]"
                Else
                    L_dB.Text = "Input Levels [dB]"
                End If
            Case A_Communication.IoC_te.e_Ch
                L_Header = IIf(Me.Width <= 135, "Channel Lev. [dB]", "Channnel Levels [dB]")
                If S.Width < 120 Then
                    L_dB.Text = "Ch. [dB]"
                ElseIf S.Width < 170 Then
                    L_dB.Text = "Ch. Lev. [dB]"
                Else
                    L_dB.Text = "Channnel Levels [dB]"
                End If
        End Select

        ' L_dB starts 5 pixels right of the PB_Location image and stretches to 25 pixels short of
        ' the right edge.
        L_dB.Location = New Point(PB_Location.Location.X + PB_Location.Size.Width + Abstand_RC1_Logo, 5)
        L_dB.Size = New Size(S.Width - L_dB.Location.X - 25, L_dB.Height)

        L_dB.TextAlign = ContentAlignment.MiddleCenter
        MyBase.Size_Changed(S)
    End Sub
    ''' <summary>
    ''' Copies the volume from RENBELIX_In_Volume_dB into Volume_Encoder_dB, so the next Print shows the
    ''' same value. Channels are left unchanged.
    ''' </summary>
    Private Sub Print_In_Volume()
        ' Bars whose device index is -1 are skipped. When RENBELIX_In_Volume_dB is Nothing, the
        ' volume shows "--" and no encoder value is copied.
        Dim RENBELIXNr As Integer
        Dim InNr As A_Communication.IoC_Nr_te

        For i As Integer = 0 To Bars_Nr - 1
            RENBELIXNr = Bar(i).RENBELIXNr
            InNr = Bar(i).InNr
            If RENBELIXNr > -1 Then
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        If Not IsNothing(RENBELIX_In_Volume_dB) Then
                            Volume(i).Text = Get_Volume_Text(RENBELIX_In_Volume_dB(RENBELIXNr, InNr))
                            A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(InNr) = RENBELIX_In_Volume_dB(RENBELIXNr, InNr)
                        Else
                            Volume(i).Text = "--"
                        End If

                    Case A_Communication.IoC_te.e_Ch

                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Updates the texts and indicator icons of every bar. It runs at the start of each
    ''' Draw_Bargraph. A bar whose device status is complete and whose group control is on shows
    ''' live values. Any other bar with a device shows fallback values, and a bar without a device
    ''' keeps its current texts and images.
    ''' </summary>
    Private Sub Print()
        Dim RENBELIXNr As Integer
        Dim InNr As A_Communication.IoC_Nr_te
        Dim Status_is_available As Boolean
        ' One Try covers the whole loop, so an exception stops the update for the remaining bars
        ' of this pass. The debug line names the device index of the bar that failed.
        Try
            For i As Integer = 0 To Bars_Nr - 1
                RENBELIXNr = Bar(i).RENBELIXNr
                InNr = Bar(i).InNr

                Status_is_available = False

                If RENBELIXNr > -1 Then
                    ' Needs a HID handle, a fully received status and G_Group_Control_OnOff
                    ' together. Otherwise the fallback branch below runs.
                    Status_is_available = (Not IsNothing(A_HID.RENBELIX_Status(RENBELIXNr).HID_Handle) And A_HID.RENBELIX_Status(RENBELIXNr).Status_fully_received) And G_Group_Control_OnOff
                End If

                If Status_is_available Then

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In

                            ' For inputs, the volume text always comes from the device's
                            ' Volume_Encoder_dB value.
                            Dim Input_Volume_Constant As Single = A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(InNr)

                            If InNr = A_Communication.IoC_Nr_te.e_IoC_Nr_3 And (A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = A_Communication.RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO Or A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = A_Communication.RENBELIX_Model_Nr_e.RENBELIX_2_3_STD) Then
                                Volume(i).Text = Get_Volume_Text(Input_Volume_Constant)
                            Else
                                Volume(i).Text = Get_Volume_Text(Input_Volume_Constant)
                            End If

                            ' Each icon is replaced only when its state differs from the cached
                            ' _old field in Bar. The cache is updated first, so each change sets
                            ' the image once.
                            If Bar(i).Bars_In_Clip_State_old <> A_HID.RENBELIX_Status(RENBELIXNr).Bars_In_Clip_State(InNr) Then
                                Bar(i).Bars_In_Clip_State_old = A_HID.RENBELIX_Status(RENBELIXNr).Bars_In_Clip_State(InNr)
                                Clip(i).Image = IIf(A_HID.RENBELIX_Status(RENBELIXNr).Bars_In_Clip_State(InNr), My.Resources.Resources.New_Clip_On_10, My.Resources.Resources.New_Clip_Off_10)
                            End If
                            If Bar(i).Volume_Encoder_Mute_old <> A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(InNr) Then
                                Bar(i).Volume_Encoder_Mute_old = A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(InNr)
                                Mute(i).Image = IIf(A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(InNr), My.Resources.Resources.New_Mute_On_10, My.Resources.Resources.New_Mute_Off_10)
                            End If


                        Case A_Communication.IoC_te.e_Ch
                            ' The limiter icon counts as on while the linear limiter gain is below
                            ' 0.988553. The cached flag stores that comparison, not the gain
                            ' itself.
                            Dim Limiter_Gain As Boolean = A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Limiter_Gain(InNr) < 0.988553
                            If Bar(i).Bars_Ch_Limiter_Gain_old <> Limiter_Gain Then
                                Bar(i).Bars_Ch_Limiter_Gain_old = Limiter_Gain
                                Limit(i).Image = IIf(A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Limiter_Gain(InNr) < 0.988553, My.Resources.Resources.New_Limiter_On_10, My.Resources.Resources.New_Limiter_Off_10)
                            End If
                            If Bar(i).Bars_Ch_Clip_State_old <> A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Clip_State(InNr) Then
                                Bar(i).Bars_Ch_Clip_State_old = A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Clip_State(InNr)
                                Clip(i).Image = IIf(A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Clip_State(InNr), My.Resources.Resources.New_Clip_On_10, My.Resources.Resources.New_Clip_Off_10)
                            End If
                            If Bar(i).Ch_Mute_old <> A_HID.RENBELIX_Status(RENBELIXNr).Ch_Mute(InNr) Then
                                Bar(i).Ch_Mute_old = A_HID.RENBELIX_Status(RENBELIXNr).Ch_Mute(InNr)
                                Mute(i).Image = IIf(A_HID.RENBELIX_Status(RENBELIXNr).Ch_Mute(InNr), My.Resources.Resources.New_Mute_On_10, My.Resources.Resources.New_Mute_Off_10)
                            End If

                    End Select
                Else
                    If Group_Nr = 1 Then
                        Dim tst As Integer = 1
                    End If
                    ' Fallback for a device whose live status is missing. In input mode the mute
                    ' icon follows RENBELIX_In_Mute_dB, but only when the array's first dimension
                    ' reaches the device index.
                    If RENBELIXNr > -1 Then

                        If IoC = A_Communication.IoC_te.e_In Then
                            If Not IsNothing(RENBELIX_In_Mute_dB) Then
                                If UBound(RENBELIX_In_Mute_dB, 1) >= RENBELIXNr Then
                                    ' In RENBELIX_In_Mute_dB, 0 means not muted and anything else shows
                                    ' the mute image.
                                    Dim v_mute As Boolean = (RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = 0)
                                    ' The cache keeps the mute image from being set again on every
                                    ' paint while the value is unchanged.
                                    If Bar(i).RENBELIX_In_Mute_dB_old <> v_mute Then
                                        Bar(i).RENBELIX_In_Mute_dB_old = v_mute
                                        Mute(i).Image = IIf(RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = 0, My.Resources.New_Mute_Off_10, My.Resources.New_Mute_On_10)
                                    End If
                                End If
                            End If
                        End If

                        ' Limit and clip icons are forced off and their caches cleared. When live
                        ' status returns, any true state then differs from the cache and sets the
                        ' On image.
                        Limit(i).Image = My.Resources.New_Limiter_Off_10
                        Clip(i).Image = My.Resources.New_Clip_Off_10
                        Bar(i).Bars_In_Clip_State_old = False
                        Bar(i).Bars_Ch_Clip_State_old = False
                        Bar(i).Bars_Ch_Limiter_Gain_old = False

                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                ' If RENBELIX_In_Volume_dB exists but is too short for this
                                ' device, the previous text stays. Only a missing array shows
                                ' "--".
                                If Not IsNothing(RENBELIX_In_Volume_dB) Then
                                    If UBound(RENBELIX_In_Volume_dB, 1) >= RENBELIXNr Then
                                        Volume(i).Text = Get_Volume_Text(RENBELIX_In_Volume_dB(RENBELIXNr, InNr))
                                    End If
                                Else
                                    Volume(i).Text = "--"
                                End If
                            Case A_Communication.IoC_te.e_Ch
                                ' Channels without live status show "Muted" in a dimmed colour.
                                Volume(i).Text = "Muted"
                                Volume(i).ForeColor = A_Colors.Dark_70
                        End Select

                    End If
                End If
            Next
        Catch ex As Exception
            Debug.WriteLine("ERROR: Bargraph Print(): RENBELIXNr: " & RENBELIXNr)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only while group control is on. Each tick advances the interpolation step and repaints
    ''' Draw_Area.
    ''' </summary>
    Private Sub T_Refresh_Tick(sender As Object, e As EventArgs) Handles T_Refresh.Tick
        If G_Group_Control_OnOff = A_HID.RC_OnOff_e._on Then
            ' A divisor of 0 or less is replaced by 10, which also guards against dividing by zero
            ' below. Values of 10 or more are capped at 10, so a slow reading is spread over at
            ' most 10 ticks.
            If T_Refresh_Counter_Max <= 0 Or T_Refresh_Counter_Max >= Max_Nr_of_Bars Then T_Refresh_Counter_Max = Max_Nr_of_Bars
            T_Refresh_Counter += 1
            Calc_Interpolated_Bar_Values()
            Call_Source = "Refresh by Timer Tick"
            Me.Invalidate(Draw_Area)
        End If
    End Sub
    ''' <summary>
    ''' Linear interpolation: old + (new - old) * counter / max. For example, old -40, new -20,
    ''' counter 3 and max 10 give -40 + 20 * 0.3 = -34.
    ''' </summary>
    Private Sub Get_Interpolated_Value_Double(ByRef value As Double, old_value As Double, new_value As Double)
        value = (new_value - old_value) * T_Refresh_Counter / (T_Refresh_Counter_Max) + old_value
    End Sub

    ''' <summary>
    ''' Only peak and drop are animated. Threshold and limiter gain jump straight to their new
    ''' values. Bars without a device are left unchanged.
    ''' </summary>
    Private Sub Calc_Interpolated_Bar_Values()
        Dim RENBELIXNr As Integer
        Dim InNr As A_Communication.IoC_Nr_te
        For i As Integer = 0 To Bars_Nr - 1
            RENBELIXNr = Bar(i).RENBELIXNr
            InNr = Bar(i).InNr
            If RENBELIXNr > -1 Then
                Get_Interpolated_Value_Double(Bar(i).RENBELIX_Peak, Bar(i).RENBELIX_old_Peak, Bar(i).RENBELIX_new_Peak)
                Get_Interpolated_Value_Double(Bar(i).RENBELIX_Drop, Bar(i).RENBELIX_old_Drop, Bar(i).RENBELIX_new_Drop)
                Bar(i).RENBELIX_Threshold = Bar(i).RENBELIX_new_Threshold
                Bar(i).RENBELIX_Limiter_Gain = Bar(i).RENBELIX_new_Limiter_Gain
            End If
        Next
    End Sub
    ''' <summary>
    ''' Called from Call_from_Timer for each new reading. It shifts new values into old, reads fresh
    ''' values from the device status and makes the fresh values current for the paint that follows.
    ''' Later T_Refresh ticks overwrite peak and drop with interpolated values.
    ''' </summary>
    Private Sub Set_Bar_Values()
        Dim RENBELIXNr As Integer
        Dim InNr As A_Communication.IoC_Nr_te

        ' The ticks counted since the previous reading become the divisor for the next
        ' interpolation. For example, 4 ticks between readings make each tick move a quarter of
        ' the way.
        T_Refresh.Start()
        T_Refresh_Counter_Max = T_Refresh_Counter
        T_Refresh_Counter = 0
        For i As Integer = 0 To Bars_Nr - 1
            RENBELIXNr = Bar(i).RENBELIXNr
            InNr = Bar(i).InNr
            Bar(i).RENBELIX_old_Peak = Bar(i).RENBELIX_new_Peak
            Bar(i).RENBELIX_old_Drop = Bar(i).RENBELIX_new_Drop
            Bar(i).RENBELIX_old_Threshold = Bar(i).RENBELIX_new_Threshold
            Bar(i).RENBELIX_old_Limiter_Gain = Bar(i).RENBELIX_new_Limiter_Gain

            ' -100 dB lies below the -85 floor of the scale, so Draw_Bargraph skips the peak and
            ' drop shapes for bars with no fresh reading.
            Bar(i).RENBELIX_new_Peak = -100
            Bar(i).RENBELIX_new_Drop = -100

            Bar(i).Limiter_OnOff = 0

            If RENBELIXNr > -1 Then
                If A_HID.RENBELIX_Status(RENBELIXNr).Status_fully_received And Not IsNothing(A_HID.RENBELIX_Status(RENBELIXNr).HID_Handle) Then

                    ' Mirrors the mute flag into RENBELIX_In_Mute_dB as 1 (muted) or 0 for both inputs
                    ' and channels. RENBELIX_In_Mute_dB must already hold the RENBELIXNr and InNr indices.
                    RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = Convert.ToInt32(A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(InNr))

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            ' Converts the raw filter value to dB as 20 * Log10 of the scaled
                            ' value. A raw 0 gives Log10(0), which is negative infinity in .NET,
                            ' so that bar is also not drawn.
                            Bar(i).RENBELIX_new_Peak = 20 * Log10(A_HID.RENBELIX_Status(RENBELIXNr).Bars_In_PeakFilter_Value(InNr) * 0.000000000465661287308F)
                            Bar(i).RENBELIX_new_Drop = 20 * Log10(A_HID.RENBELIX_Status(RENBELIXNr).Bars_In_DropDown_Value(InNr) * 0.000000000465661287308F)
                            If Group_Nr = 1 Then
                                Dim tst As Integer = 1
                            End If
                            If InNr = A_Communication.IoC_Nr_te.e_IoC_Nr_3 And G_RENBELIX23 Then
                                MsgBox("RENBELIX2.3 bei Input Bargraph noch hinzufügen")
                            Else
                                ' While muted, the drawn volume is the encoder setting. Otherwise
                                ' it is the volume actually in use.
                                If A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(InNr) Then
                                    Bar(i).Volume_Encoder_dB = A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(InNr)
                                Else
                                    Bar(i).Volume_Encoder_dB = A_HID.RENBELIX_Status(RENBELIXNr).Volume_Used_dB(InNr)
                                End If

                            End If

                        Case A_Communication.IoC_te.e_Ch
                            Bar(i).RENBELIX_new_Peak = 20 * Log10(A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_PeakFilter_Value(InNr) * 0.000000000465661287308F)
                            Bar(i).RENBELIX_new_Drop = 20 * Log10(A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_DropDown_Value(InNr) * 0.000000000465661287308F)
                            ' The limiter threshold is stored 15 below the raw value.
                            ' Draw_Bargraph reads it on the same -value / 85 scale as peaks.
                            Bar(i).RENBELIX_new_Threshold = A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Limiter_Threshold(InNr) - 15

                            ' A gain of exactly 0 is mapped to 0 dB instead of Log10(0). A gain of
                            ' 0.5, for example, gives 20 * Log10(0.5), about -6.02 dB.
                            If A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Limiter_Gain(InNr) = 0 Then
                                Bar(i).RENBELIX_new_Limiter_Gain = 0
                            Else
                                Bar(i).RENBELIX_new_Limiter_Gain = 20 * Log10(A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Limiter_Gain(InNr))
                            End If
                            Bar(i).Limiter_OnOff = A_HID.RENBELIX_Status(RENBELIXNr).Bars_Ch_Limiter_OnOff(InNr)

                    End Select
                    ' Read in both modes. Draw_Bargraph uses it for inputs to draw a locked
                    ' encoder hatched.
                    Bar(i).Volume_Encoder_Combine = A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(InNr)
                End If
            End If
            Bar(i).RENBELIX_Peak = Bar(i).RENBELIX_new_Peak
            Bar(i).RENBELIX_Drop = Bar(i).RENBELIX_new_Drop
            Bar(i).RENBELIX_Threshold = Bar(i).RENBELIX_new_Threshold
            Bar(i).RENBELIX_Limiter_Gain = Bar(i).RENBELIX_new_Limiter_Gain
        Next
    End Sub

    ''' <summary>
    ''' Paints one frame into the given Graphics: background, faint bar tracks, grid lines, then for
    ''' each live bar the peak column, drop marker, channel limiter gain and threshold, and input
    ''' volume strip. Level shapes are drawn only while F_GC_Off is clear and group control is on.
    ''' </summary>
    Private Sub Draw_Bargraph(l_Graphics As Graphics)
        Dim s As Rectangle

        If Not Draw_Bargraph_ongoing Then
            Draw_Bargraph_ongoing = True
            Dim RENBELIXNr As Integer
            Dim InCh As A_Communication.IoC_Nr_te
            Dim i As Integer
            ' Print runs first, so texts and icons match the values painted in the same frame.
            Print()

            Dim PeakFilterValue As Double
            ' Tracks use alpha 64 for a faint version of the mode colour. The same brush is then
            ' set to full colour for the level shapes and disposed at the end.
            Dim MyBar As SolidBrush = New SolidBrush(Color.FromArgb(64, Color.Goldenrod))
            Using Back_Brush As New SolidBrush(IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over, Color.Gray))
                l_Graphics.FillRectangle(Back_Brush, Draw_Area)
            End Using
            Select Case IoC
                Case A_Communication.IoC_te.e_In
                    MyBar.Color = Color.FromArgb(64, Color.Goldenrod)
                Case A_Communication.IoC_te.e_Ch
                    MyBar.Color = Color.FromArgb(64, Color.OliveDrab)
            End Select

            For i = 0 To Bars_Nr - 1
                l_Graphics.FillRectangle(MyBar, Bar_Rect(i))
            Next

            ' Only the +15, 0 and -15 dB lines are drawn here. The -70 dB line is drawn after the
            ' bars so it stays visible over them.
            For i = 0 To 2
                l_Graphics.DrawLine(Pens.Gray, Line_X(0), Line_Y(i), Line_X(1), Line_Y(i))
            Next

            Select Case IoC
                Case A_Communication.IoC_te.e_In
                    MyBar.Color = Color.Goldenrod
                Case A_Communication.IoC_te.e_Ch
                    MyBar.Color = Color.OliveDrab
            End Select

            For i = 0 To Bars_Nr - 1
                If Not IsNothing(s) Then
                    RENBELIXNr = Bar(i).RENBELIXNr
                    InCh = Bar(i).InNr

                    If RENBELIXNr > -1 Then
                        If Not F_GC_Off And G_Group_Control_OnOff = A_HID.RC_OnOff_e._on Then
                            s = Bar_Rect(i)
                            ' The level maps to the fraction of the bar height cut off from the
                            ' top, -dB / 85. For example, -17 dB gives 0.2, so with a 77-pixel bar
                            ' the column starts about 15 pixels down and is about 62 pixels tall.
                            ' Fractions above 1, below the scale, are not drawn.
                            PeakFilterValue = -Bar(i).RENBELIX_Peak / 85
                            If PeakFilterValue <= 1 Then
                                s.Y = s.Y + PeakFilterValue * s.Height
                                s.Height = s.Height * (1 - PeakFilterValue)

                                Select Case IoC
                                    Case A_Communication.IoC_te.e_In
                                        MyBar.Color = Color.Goldenrod
                                    Case A_Communication.IoC_te.e_Ch
                                        MyBar.Color = Color.OliveDrab
                                End Select
                                l_Graphics.FillRectangle(MyBar, s)
                            End If

                            s = Bar_Rect(i)
                            ' The drop value uses the same mapping but is drawn as a 3-pixel
                            ' marker instead of a filled column.
                            PeakFilterValue = -Bar(i).RENBELIX_Drop / 85
                            If PeakFilterValue <= 1 Then
                                s.Y = s.Y + PeakFilterValue * s.Height
                                s.Height = 3
                                Select Case IoC
                                    Case A_Communication.IoC_te.e_In
                                        MyBar.Color = Color.Goldenrod
                                    Case A_Communication.IoC_te.e_Ch
                                        MyBar.Color = Color.OliveDrab
                                End Select
                                l_Graphics.FillRectangle(MyBar, s)
                            End If

                            ' Limiter shapes are drawn only for channels whose limiter is switched
                            ' on.
                            If IoC = A_Communication.IoC_te.e_Ch And Bar(i).Limiter_OnOff Then
                                ' Gain reduction hangs from the top of the bar, |dB| / 85 of the
                                ' height plus 2 pixels. For example, -8.5 dB on 77 pixels gives
                                ' 7.7 + 2, stored as 10. Reductions of 0.1 dB or less are not
                                ' drawn.
                                If Bar(i).RENBELIX_Limiter_Gain < -0.1 Then
                                    s = Bar_Rect(i)
                                    PeakFilterValue = -Bar(i).RENBELIX_Limiter_Gain / 85
                                    s.Height = s.Height * PeakFilterValue + 2
                                    Using Gain_Brush As New SolidBrush(A_Colors.Color_Bars_Limiter_Gain)
                                        l_Graphics.FillRectangle(Gain_Brush, s)
                                    End Using
                                End If

                                If Old_Volume(i) <> Bar(i).RENBELIX_Threshold Then
                                    Debug.WriteLine("BarNr: " & i & ", Old Threshold: " & Old_Volume(i) & ", New Threshold: " & Bar(i).RENBELIX_Threshold)
                                    Old_Volume(i) = Bar(i).RENBELIX_Threshold
                                End If

                                s = Bar_Rect(i)
                                ' The threshold is a narrow strip 30 percent of the bar wide,
                                ' starting 35 percent of Bar_Width in, also hanging from the top.
                                PeakFilterValue = -Bar(i).RENBELIX_Threshold / 85
                                s.X = s.X + Bar_Width * 0.35
                                s.Width = s.Width * 0.3
                                s.Height = s.Height * PeakFilterValue + 2
                                Using Thresh_Brush As New SolidBrush(A_Colors.Color_Bars_Limiter_Thresh)
                                    l_Graphics.FillRectangle(Thresh_Brush, s)
                                End Using

                            End If
                            If IoC = A_Communication.IoC_te.e_In Then
                                s = Bar_Rect(i)
                                ' The volume strip uses the +15 dB top of the scale: -(dB - 15) /
                                ' 85. At 0 dB the fraction is 15 / 85, about 0.18, so on 77 pixels
                                ' the strip starts about 15 pixels down. It is 35 percent of the
                                ' bar wide, starting 30 percent in.
                                PeakFilterValue = -(Bar(i).Volume_Encoder_dB - 15) / 85
                                s.Y = s.Y + (PeakFilterValue * s.Height + 1)
                                s.Height = s.Height * (1 - PeakFilterValue)

                                s.Height = s.Height - 1

                                Dim press_down As Single
                                s.X = s.X + Bar_Width * 0.3
                                s.Width = s.Width * 0.35
                                ' press_down stays 0 when the indices fall outside RENBELIX_In_Mute_dB,
                                ' so the volume strip is then drawn as not muted.
                                If UBound(RENBELIX_In_Mute_dB, 1) >= RENBELIXNr And UBound(RENBELIX_In_Mute_dB, 2) >= InCh Then press_down = RENBELIX_In_Mute_dB(RENBELIXNr, InCh)
                                ' A locked encoder is drawn hatched, and otherwise as a solid
                                ' fill. In both cases a press_down value of 1 switches to the mute
                                ' colour.
                                If Bar(i).Volume_Encoder_Combine = Combine_e.e_EncVol_locked Then
                                    Dim hb As HatchBrush
                                    If press_down = 1 Then
                                        hb = New HatchBrush(HatchStyle.DarkUpwardDiagonal, A_Colors.Dark_220, A_Colors.Color_Mute)
                                    Else
                                        hb = New HatchBrush(HatchStyle.DarkUpwardDiagonal, A_Colors.Dark_220, Color.CornflowerBlue)
                                    End If
                                    l_Graphics.FillRectangle(hb, s)
                                    hb.Dispose()
                                Else
                                    If press_down = 1 Then
                                        Using Mute_Brush As New SolidBrush(A_Colors.Color_Mute)
                                            l_Graphics.FillRectangle(Mute_Brush, s)
                                        End Using
                                    Else
                                        Using Vol_Brush As New SolidBrush(A_Colors.Color_Volume_Enc)
                                            l_Graphics.FillRectangle(Vol_Brush, s)
                                        End Using
                                    End If
                                End If
                                Using Frame_Pen As New Pen(A_Colors.Dark_48_Button_Back_Enabled)
                                    l_Graphics.DrawRectangle(Frame_Pen, s)
                                End Using
                            End If
                        End If
                    End If
                End If
            Next

            l_Graphics.DrawLine(Pens.Gray, Line_X(0), Line_Y(3), Line_X(1), Line_Y(3))
            MyBar.Dispose()

            Draw_Bargraph_ongoing = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the paint Graphics in a field and draws the bar graph before the base painting runs.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        IoC_Levels_Graphics = e.Graphics
        Draw_Bargraph(IoC_Levels_Graphics)
        MyBase.OnPaint(e)
    End Sub


    ''' <summary>
    ''' Entry point for new readings unless Stop_Get_Mute_from_RENBELIX is set. It loads the values,
    ''' lets the base class run, then requests a repaint of the bar area.
    ''' </summary>
    Public Overrides Sub Call_from_Timer()
        If Not Stop_Get_Mute_from_RENBELIX Then
            Set_Bar_Values()
            MyBase.Call_from_Timer()
            Call_Source = "Refresh by Call_from_Timer"
            Me.Invalidate(Draw_Area)
        End If
    End Sub

    ''' <summary>
    ''' After a volume scroll only the volume texts and encoder values are refreshed, without a
    ''' repaint. After a mute click the bar area is repainted. All other commands return after the
    ''' base handling.
    ''' </summary>
    Public Overrides Sub Execute_Controls_Command()

        MyBase.Execute_Controls_Command()

        Select Case G_Controls_Command
            Case G_Controls_Command_e.e_Handle_Volume_after_Scroll
                Print_In_Volume()
                Return
            Case G_Controls_Command_e.e_Handle_Mute_after_Click
            Case Else
                Return
        End Select
        Me.Invalidate(Draw_Area)
    End Sub

    ''' <summary>
    ''' Rebuilds all bars from DGV_Member_List. It first clears every slot, then adds up to 10
    ''' inputs or channels from rows whose C_Member_GroupNr matches Group_Nr, and finally re-lays
    ''' out the control through Size_Changed.
    ''' </summary>
    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()

        Dim RENBELIXNr, Group_Nr_from_DGV As Integer

        ' Resets all 10 slots. Device index -1 and row -1 mark them unused, so stale bars from an
        ' earlier member list are neither drawn nor grouped.
        For i = 0 To 9
            Bar(i).RENBELIXNr = -1
            Labels(i).Visible = False
            Limit(i).Visible = False
            Clip(i).Visible = False
            Mute(i).Visible = False
            Volume(i).Visible = False
            RENBELIX_Name(i).Visible = False
            RENBELIX_Name_Width_Cnt(i) = -1
        Next

        Bars_Nr = 0
        Dim sjk As Integer
        If Group_Nr = 1 Then
            sjk = 1
        End If

        For i = 0 To GC.DGV_Member_List.Rows.Count - 1
            If Bars_Nr > Max_Nr_of_Bars Then
                Exit For
            End If
            ' Rows are scanned in list order. Bars from one row are added consecutively, which
            ' lets Size_Changed merge them under one name label.
            Group_Nr_from_DGV = GC.DGV_Member_List.Rows(i).Cells("C_Member_GroupNr").Value
            If Group_Nr_from_DGV = Group_Nr Then
                RENBELIXNr = GC.DGV_Member_List.Rows(i).Cells("C_Member_Nr").Value

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        L_Vol.Visible = True
                        For j As Integer = 0 To 7
                            Dim IN_BM As Bitmap = GC.DGV_Member_List.Rows(i).Cells("C_Member_In_" & (j + 1).ToString("D2")).Value
                            ' Only an input cell holding a bitmap exactly 13 pixels wide adds a
                            ' bar. Once 10 bars exist, further inputs are ignored.
                            If IN_BM.Size.Width = 13 AndAlso Bars_Nr < Max_Nr_of_Bars Then
                                Dim txt_name As String
                                If RENBELIXNr > -1 Then
                                    txt_name = A_HID.RENBELIX_Status(RENBELIXNr).Names_Input(j)
                                Else
                                    txt_name = ""
                                End If
                                ' Shows the device's input name unless it is empty or the default
                                ' "Input n". Otherwise it shows "In n", with n counted from 1.
                                Labels(Bars_Nr).Text = IIf(txt_name <> "" And txt_name <> "Input " & j + 1, txt_name, "In " & j + 1)
                                Labels(Bars_Nr).Visible = True
                                Clip(Bars_Nr).Visible = True
                                Mute(Bars_Nr).Visible = True
                                Volume(Bars_Nr).Visible = True
                                Volume(Bars_Nr).Text = "--"
                                Bar(Bars_Nr).Name = "RENBELIX Nr: " & RENBELIXNr & ", Input: " & j
                                Bar(Bars_Nr).RENBELIXNr = RENBELIXNr
                                Bar(Bars_Nr).IoC = A_Communication.IoC_te.e_In
                                ' InNr is 1-based (j + 1), while Names_Input above is read at the
                                ' 0-based index j.
                                Bar(Bars_Nr).InNr = j + 1
                                ' Stores the member row, not the device index. Size_Changed turns
                                ' it back into a name and a device index.
                                RENBELIX_Name_Width_Cnt(Bars_Nr) = i
                                Bars_Nr += 1
                            End If
                        Next

                    Case A_Communication.IoC_te.e_Ch
                        L_Vol.Visible = False
                        For j As Integer = 0 To 7
                            Dim CH_BM As Bitmap = GC.DGV_Member_List.Rows(i).Cells("C_Member_Ch_" & (j + 1).ToString("D2")).Value
                            If CH_BM.Size.Width = 13 AndAlso Bars_Nr < Max_Nr_of_Bars Then
                                Dim txt_name As String
                                If RENBELIXNr > -1 Then
                                    txt_name = A_HID.RENBELIX_Status(RENBELIXNr).Names_Channel(j)
                                Else
                                    txt_name = ""
                                End If
                                ' Channels are lettered from j: Chr(0 + 65) gives "A", so j 0 to 7
                                ' map to "Ch A" to "Ch H" unless the device supplies a name other
                                ' than the default "Channel X".
                                Labels(Bars_Nr).Text = IIf(txt_name <> "" And txt_name <> "Channel " & Chr(j + 65), txt_name, "Ch " & Chr(j + 65))
                                Labels(Bars_Nr).Visible = True
                                Limit(Bars_Nr).Visible = True
                                Clip(Bars_Nr).Visible = True
                                Mute(Bars_Nr).Visible = True
                                ' Channel bars keep the Volume label hidden. Its "Muted" text only
                                ' prepares the fallback text that Print also uses.
                                Volume(Bars_Nr).Visible = False
                                Volume(Bars_Nr).Text = "Muted"
                                Volume(Bars_Nr).ForeColor = A_Colors.Dark_70
                                Bar(Bars_Nr).Name = "RENBELIX Nr: " & RENBELIXNr & ", Channel: " & j
                                Bar(Bars_Nr).RENBELIXNr = RENBELIXNr
                                Bar(Bars_Nr).IoC = A_Communication.IoC_te.e_Ch
                                Bar(Bars_Nr).InNr = j + 1
                                RENBELIX_Name_Width_Cnt(Bars_Nr) = i
                                Bars_Nr += 1
                            End If
                        Next
                End Select
            End If
        Next

        ' Layout must follow the member scan because Size_Changed reads Bars_Nr, Bar and
        ' RENBELIX_Name_Width_Cnt.
        Size_Changed(Me.Size)
        Refresh_Group_Nr()
    End Sub
    ''' <summary>
    ''' Sets fixed legend texts, then builds the bars. The texts must be set first because
    ''' Members_Changed runs Size_Changed, which positions the labels and overwrites the header
    ''' texts by width. L_dB ends up hidden.
    ''' </summary>
    Public Overrides Sub Me_Load()

        Select Case IoC
            Case A_Communication.IoC_te.e_In
                L_Header = "Input Levels [dB]"
            Case A_Communication.IoC_te.e_Ch
                L_Header = "Channel Levels [dB]"
        End Select

        L_dB.Text = "Gain"
        L_Limit.Text = "Limit"

        L_P_15dB.Text = "+15dB"
        L_P_00dB.Text = "0dB"
        L_M_15dB.Text = "-15dB"
        L_M_70dB.Text = "-70dB"

        L_Clip.Text = "Clip"
        L_Mute.Text = IIf(IoC = A_Communication.IoC_te.e_In, "Mute", "Ch. Off")

        L_RENBELIX_Name.Text = "RENBELIX"

        Select Case IoC
            Case A_Communication.IoC_te.e_In
                L_Vol.Text = "Volume"
                L_InCh.Text = "Input"
            Case A_Communication.IoC_te.e_Ch
                L_Vol.Text = "Mute"
                L_InCh.Text = "Channel"
        End Select

        Members_Changed()
        L_dB.Location = New Point(PB_Location.Location.X + PB_Location.Size.Width + 5, 5)
        L_dB.Visible = False
        Postion_Symbols()
    End Sub

    ''' <summary>
    ''' Creates all per-bar controls and the 11 legend labels once. Later code only moves, shows,
    ''' hides and relabels them.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            Volumina_ID = Volumina_ID_e.IoC_Levels
            Min_Height = 305
            BackColor = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_48_Button_Back_Enabled, Color.Gray)

            For Index As Integer = 0 To Max_Nr_of_Bars - 1
                ' Clip and Mute icons are 10 by 10 pixels and Limit icons 9 by 9. Size_Changed
                ' centres them with a fixed offset of 4.5 pixels.
                Clip(Index) = New PictureBox With {.Image = My.Resources.New_Clip_Off_10, .Size = New Size(Max_Nr_of_Bars, Max_Nr_of_Bars)}

                Controls.Add(Clip(Index))
                Mute(Index) = New PictureBox With {.Image = My.Resources.New_Mute_Off_10, .Size = New Size(Max_Nr_of_Bars, Max_Nr_of_Bars)}

                Controls.Add(Mute(Index))
                Limit(Index) = New PictureBox With {.Image = My.Resources.New_Limiter_Off_10, .Size = New Size(9, 9)}
                Controls.Add(Limit(Index))
                Labels(Index) = New Label With {.Visible = False, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter, .BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over, .ForeColor = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_220_Button_Fore_Enabled, Color.Black)}
                Controls.Add(Labels(Index))
                Volume(Index) = New Label With {.Visible = False, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter, .BackColor = BackColor, .ForeColor = A_Colors.Dark_220_Button_Fore_Enabled}
                Controls.Add(Volume(Index))
                ' Volume labels are brought to the front so they stay above neighbouring controls
                ' where they overlap.
                Volume(Index).BringToFront()

                RENBELIX_Name(Index) = New Label With {.Visible = False, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter, .BackColor = BackColor, .Padding = New Padding(0, 4, 0, 4), .ForeColor = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_220_Button_Fore_Enabled, Color.Black)}
                Controls.Add(RENBELIX_Name(Index))

            Next
            ' This loop runs to Max_Nr_of_Bars inclusive, creating 11 labels. Their 60-pixel width
            ' sets the left edge of Draw_Area in Size_Changed.
            For Index As Integer = 0 To Max_Nr_of_Bars
                L_Label(Index) = New Label With {.AutoSize = False, .TextAlign = ContentAlignment.MiddleRight, .ForeColor = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_220_Button_Fore_Enabled, Color.Black), .BackColor = BackColor, .Size = New Size(60, 16)}
                Controls.Add(L_Label(Index))
            Next
            ' The named legend fields are assigned from fixed array indices. The last entry, index
            ' 10, becomes the device name legend.
            L_dB = L_Label(0)
            L_dB.TextAlign = ContentAlignment.MiddleCenter

            L_Limit = L_Label(1)
            L_P_15dB = L_Label(2)
            L_P_00dB = L_Label(3)
            L_M_15dB = L_Label(4)
            L_M_70dB = L_Label(5)
            L_Clip = L_Label(6)
            L_Mute = L_Label(7)
            L_Vol = L_Label(8)
            L_InCh = L_Label(9)
            L_RENBELIX_Name = L_Label(Max_Nr_of_Bars)
        Catch ex As Exception
            Dim Abcd = 1
        End Try
    End Sub
End Class
