' Lays out the overview panel as rows of controls: up to 8 input rows on the left and up to 8
' channel rows on the right, with a header label above each column. It also binds the EQ and gain
' buttons to their per-input and per-channel data. InitMe resizes the mixer control and links
' buttons to Main_Graph_AoA arrays. Overview_Set_Object_Locations then sizes, positions and shows
' or hides every row from the global input and channel counts and Get_Visible. It stores the row
' pitch and input offset in DY_Path and In_Y_Offset. Mouse enter and leave on the channel filter,
' filter on/off and gain buttons are forwarded with an enter or leave event.
#Region " Option & Imports										"

Option Explicit On

Imports LANREVIO.Form_SplashScreenAbout

Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports LANREVIO.A_Communication
Imports System.IO.Ports

Imports Microsoft.VisualBasic.DateAndTime
Imports System.Runtime.InteropServices

#End Region

Partial Public Class UserC_Overview
    Inherits UserControl

#Region " Mouse move enter / leave handling 					"

    ''' <summary>
    ''' Registers the main channel's crossover filter window when one of its HPF or LPF buttons is
    ''' used. The channel number and filter type come only from the sender's control name.
    ''' </summary>
    Private Sub Handle_XOver_Marker_Click(ByVal sender As Object, ByVal _Event As A_MouseMove_Handler.Event_e)
        ' Takes the last two characters of the name as the channel number, so "B_HPF_Ch_03" gives
        ' 3. A name that does not end in two digits makes CByte throw.
        Dim what_ch As Byte = CByte(Strings.Right(sender.name, 2))
        ' On/off buttons pass e_FPT.MeNothing and value buttons pass e_FPT.Fc, so the registered
        ' window knows which kind of button triggered it.
        Dim fpt As e_FPT = CType(IIf(sender.name.contains("OnOff"), e_FPT.MeNothing, e_FPT.Fc), e_FPT)

        ' Buttons of any channel other than G_Main_ChNr are ignored.
        If what_ch = G_Main_ChNr Then
            ' HPF is tested before LPF. "B_HPFOnOff_Ch_05" also contains "HPF", so on/off buttons
            ' register the same window as the value button, only with a different fpt. Gain button
            ' names match neither test and register nothing.
            If sender.name.Contains("HPF") Then
                A_MouseMove_Handler.Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_HPF_Overview, 7, _Event, fpt)
            ElseIf sender.name.Contains("LPF") Then
                A_MouseMove_Handler.Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_LPF_Overview, 6, _Event, fpt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every filter, filter on/off and gain button of all 8 channels shares this handler, which
    ''' forwards the control with e_Enter.
    ''' </summary>
    Private Sub B_Ch1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        B_LPF_Ch_01.MouseEnter, B_LPF_Ch_02.MouseEnter, B_LPF_Ch_03.MouseEnter, B_LPF_Ch_04.MouseEnter,
        B_LPF_Ch_05.MouseEnter, B_LPF_Ch_06.MouseEnter, B_LPF_Ch_07.MouseEnter, B_LPF_Ch_08.MouseEnter,
        B_HPF_Ch_01.MouseEnter, B_HPF_Ch_02.MouseEnter, B_HPF_Ch_03.MouseEnter, B_HPF_Ch_04.MouseEnter,
        B_HPF_Ch_05.MouseEnter, B_HPF_Ch_06.MouseEnter, B_HPF_Ch_07.MouseEnter, B_HPF_Ch_08.MouseEnter,
        B_GainDB_Ch_01.MouseEnter, B_GainDB_Ch_02.MouseEnter, B_GainDB_Ch_03.MouseEnter, B_GainDB_Ch_04.MouseEnter,
        B_GainDB_Ch_05.MouseEnter, B_GainDB_Ch_06.MouseEnter, B_GainDB_Ch_07.MouseEnter, B_GainDB_Ch_08.MouseEnter,
        B_LPFOnOff_Ch_01.MouseEnter, B_LPFOnOff_Ch_02.MouseEnter, B_LPFOnOff_Ch_03.MouseEnter, B_LPFOnOff_Ch_04.MouseEnter,
        B_LPFOnOff_Ch_05.MouseEnter, B_LPFOnOff_Ch_06.MouseEnter, B_LPFOnOff_Ch_07.MouseEnter, B_LPFOnOff_Ch_08.MouseEnter,
        B_HPFOnOff_Ch_01.MouseEnter, B_HPFOnOff_Ch_02.MouseEnter, B_HPFOnOff_Ch_03.MouseEnter, B_HPFOnOff_Ch_04.MouseEnter,
        B_HPFOnOff_Ch_05.MouseEnter, B_HPFOnOff_Ch_06.MouseEnter, B_HPFOnOff_Ch_07.MouseEnter, B_HPFOnOff_Ch_08.MouseEnter
        Handle_XOver_Marker_leave_enter(sender, A_MouseMove_Handler.Event_e.e_Enter)
    End Sub

    ''' <summary>
    ''' Leave counterpart of the enter handler: the same set of buttons, forwarded with e_Leave.
    ''' </summary>
    Private Sub B_Ch1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        B_LPF_Ch_01.MouseLeave, B_LPF_Ch_02.MouseLeave, B_LPF_Ch_03.MouseLeave, B_LPF_Ch_04.MouseLeave,
        B_LPF_Ch_05.MouseLeave, B_LPF_Ch_06.MouseLeave, B_LPF_Ch_07.MouseLeave, B_LPF_Ch_08.MouseLeave,
        B_HPF_Ch_01.MouseLeave, B_HPF_Ch_02.MouseLeave, B_HPF_Ch_03.MouseLeave, B_HPF_Ch_04.MouseLeave,
        B_HPF_Ch_05.MouseLeave, B_HPF_Ch_06.MouseLeave, B_HPF_Ch_07.MouseLeave, B_HPF_Ch_08.MouseLeave,
        B_GainDB_Ch_01.MouseLeave, B_GainDB_Ch_02.MouseLeave, B_GainDB_Ch_03.MouseLeave, B_GainDB_Ch_04.MouseLeave,
        B_GainDB_Ch_05.MouseLeave, B_GainDB_Ch_06.MouseLeave, B_GainDB_Ch_07.MouseLeave, B_GainDB_Ch_08.MouseLeave,
        B_LPFOnOff_Ch_01.MouseLeave, B_LPFOnOff_Ch_02.MouseLeave, B_LPFOnOff_Ch_03.MouseLeave, B_LPFOnOff_Ch_04.MouseLeave,
        B_LPFOnOff_Ch_05.MouseLeave, B_LPFOnOff_Ch_06.MouseLeave, B_LPFOnOff_Ch_07.MouseLeave, B_LPFOnOff_Ch_08.MouseLeave,
        B_HPFOnOff_Ch_01.MouseLeave, B_HPFOnOff_Ch_02.MouseLeave, B_HPFOnOff_Ch_03.MouseLeave, B_HPFOnOff_Ch_04.MouseLeave,
        B_HPFOnOff_Ch_05.MouseLeave, B_HPFOnOff_Ch_06.MouseLeave, B_HPFOnOff_Ch_07.MouseLeave, B_HPFOnOff_Ch_08.MouseLeave
        Handle_XOver_Marker_leave_enter(sender, A_MouseMove_Handler.Event_e.e_Leave)
    End Sub

#End Region

#Region " Design & Init 							"

    ''' <summary>
    ''' Sizes the mixer control and links the input EQ, channel EQ and gain buttons to their entries
    ''' in Main_Graph_AoA. Array index n goes to the button numbered n, from 1 to 8.
    ''' </summary>
    Public Sub InitMe()

        ' Stretches the mixer so its right edge stops 8 pixels short of the channel routing
        ' column. The routing buttons must already be at their final X when this runs.
        UC_Mixer1.Size = New Size(B_Routing_Ch_01.Location.X - UC_Mixer1.Location.X - 8, UC_Mixer1.Height)
        ' Keeps the group box as wide as the resized mixer.
        UC_Mixer1.GroupBox1.Size = New Size(UC_Mixer1.Width, UC_Mixer1.GroupBox1.Height)

        'For Linking dependency
        B_EQ_In_01.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(1)
        ' Input EQ buttons get 7 bands; the channel EQ buttons below get 5.
        B_EQ_In_01.NrOfEQ = 7
        B_EQ_In_01.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_02.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(2)
        B_EQ_In_02.NrOfEQ = 7
        B_EQ_In_02.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_03.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(3)
        B_EQ_In_03.NrOfEQ = 7
        B_EQ_In_03.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_04.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(4)
        B_EQ_In_04.NrOfEQ = 7
        B_EQ_In_04.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_05.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(5)
        B_EQ_In_05.NrOfEQ = 7
        B_EQ_In_05.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_06.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(6)
        B_EQ_In_06.NrOfEQ = 7
        B_EQ_In_06.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_07.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(7)
        B_EQ_In_07.NrOfEQ = 7
        B_EQ_In_07.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_In_08.My_InputEQ = Main_Graph_AoA.Array_In_EQ____(8)
        B_EQ_In_08.NrOfEQ = 7
        B_EQ_In_08.My_Style = MyButton.eMyButtonStyle.EQ

        ' Channel EQ buttons bind to My_FilterAndEQ from Array_Ch_EQ_Filter, a different property
        ' and array than the input buttons use.
        B_EQ_Ch_01.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(1)
        B_EQ_Ch_01.NrOfEQ = 5
        B_EQ_Ch_01.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_02.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(2)
        B_EQ_Ch_02.NrOfEQ = 5
        B_EQ_Ch_02.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_03.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(3)
        B_EQ_Ch_03.NrOfEQ = 5
        B_EQ_Ch_03.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_04.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(4)
        B_EQ_Ch_04.NrOfEQ = 5
        B_EQ_Ch_04.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_05.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(5)
        B_EQ_Ch_05.NrOfEQ = 5
        B_EQ_Ch_05.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_06.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(6)
        B_EQ_Ch_06.NrOfEQ = 5
        B_EQ_Ch_06.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_07.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(7)
        B_EQ_Ch_07.NrOfEQ = 5
        B_EQ_Ch_07.My_Style = MyButton.eMyButtonStyle.EQ

        B_EQ_Ch_08.My_FilterAndEQ = Main_Graph_AoA.Array_Ch_EQ_Filter(8)
        B_EQ_Ch_08.NrOfEQ = 5
        B_EQ_Ch_08.My_Style = MyButton.eMyButtonStyle.EQ

        ' Each gain button holds the gain/phase object of the channel with the same number.
        B_GainDB_Ch_01.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(1)
        B_GainDB_Ch_02.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(2)
        B_GainDB_Ch_03.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(3)
        B_GainDB_Ch_04.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(4)

        B_GainDB_Ch_05.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(5)
        B_GainDB_Ch_06.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(6)
        B_GainDB_Ch_07.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(7)
        B_GainDB_Ch_08.My_Channel = Main_Graph_AoA.Array_Ch_GainPhase(8)

        Dim Dx = (B_HPFOnOff_Ch_01.Location.X - 5)
        Dim Dy As Integer = (B_HPFOnOff_Ch_01.Location.Y - 5)
        Dim My_Graph_Size_Width As Integer
        Dim My_Graph_Size_Height As Integer

        My_Graph_Size_Width = +B_LPFOnOff_Ch_01.Location.X - Dx + B_HPFOnOff_Ch_01.Size.Width + B_LPF_Ch_01.Size.Width + 5
        My_Graph_Size_Height = +Ch_HPFOnOff(8).Location.Y - Dy + Ch_HPFOnOff(8).Size.Width + 5

    End Sub

    ''' <summary>
    ''' Places the input rows first and the channel rows second, then the column headers, and
    ''' finally sizes the control. Column X positions are built by adding widths left to right, and
    ''' row Y positions by multiplying DY_Path by the row index.
    ''' </summary>
    Private Sub Overview_Set_Object_Locations(ByVal Only_In As Boolean)

        ' DY_Path is the vertical pitch between rows and is also read outside this method as a
        ' field. The height of the mono button below depends on it.
        DY_Path = 46
        ' Column widths in pixels. The header label widths further down are sums of these, so
        ' changing one moves its header too.
        Dim Size_X_In_Input As Integer = 70
        Dim Size_X_In_Output As Integer = 40
        Dim Size_X_In_Routing As Integer = 27
        Dim Size_X_In_EQ As Integer = 27

        Dim Size_X_Ch_Routing As Integer = 55
        Dim Size_X_Ch_EQ As Integer = 82
        Dim Size_X_Ch_Gain As Integer = 66
        Dim Size_X_Ch_LPF_HPF As Integer = 90
        Dim Size_X_Ch_Limiter As Integer = 50
        Dim Size_X_Ch_Channel As Integer = 30

        Dim Size_X_Ch_Gain_Phase As Integer = 80
        Dim Size_X_Ch_OnOff As Integer = 27
        Dim Size_X_Ch_Mute As Integer = 27

        Dim size_Input_Input As New Size(Size_X_In_Input, H_object_1)
        Dim size_Input_Output As New Size(Size_X_In_Output, H_object_0)
        Dim size_Input_Routing As New Size(Size_X_In_Routing, H_object_2)
        Dim size_Input_EQ As New Size(Size_X_In_EQ, H_object_3)

        Dim size_Ch_Routing As New Size(Size_X_Ch_Routing, H_object_2)
        Dim size_Ch_EQ As New Size(Size_X_Ch_EQ, H_object_2)
        Dim size_Ch_Gain As New Size(Size_X_Ch_Gain, H_object_2)
        Dim size_Ch_LPF_HPF As New Size(Size_X_Ch_LPF_HPF, H_object_3)
        Dim size_Ch_Limiter As New Size(Size_X_Ch_Limiter, H_object_2)

        Dim size_Ch_Gain_Phase As New Size(Size_X_Ch_Gain_Phase, H_object_2)
        Dim size_Ch_OnOff As New Size(Size_X_Ch_OnOff, H_object_2)

        ' The mono button is DY_Path + H_object_2 tall, so placed on an odd row it reaches down
        ' over the even row beneath it and covers both rows of the pair.
        Dim size_Input_Mono As New Size(Size_X_Ch_Mute, DY_Path + H_object_2)

        'dy...
        Dim Dy_Input_Connections As Integer
        Dim Dy_Ch_Mono As Integer

        ' Half the height difference between a routing-height row and the input label, used to
        ' centre input and channel labels vertically in their row.
        Dy_Input_Connections = CInt(((H_object_2 - H_object_1) / 2))
        ' Negative, so the taller H_object_3 filter controls are shifted up by half their extra
        ' height and stay centred on the row.
        Dy_Ch_Mono = CInt(-(H_object_3 - H_object_2) / 2)

        ' Any exception during layout is caught and discarded. Controls placed before the failure
        ' keep their new positions and the rest keep their old ones.
        Try
            ' Centres the input block against the channel block. With 8 channels and 2 inputs the
            ' offset is (8 - 2) / 2 * 46 = 138 pixels. With fewer channels than inputs it is
            ' negative.
            In_Y_Offset = CInt((G_NrOfAvailableChannels - G_NrOfAvailableInputs) / 2 * DY_Path)

            'In objects...
            Dim xb, yb As Integer
            Dim Dx_Path = 0
            ' Gap in pixels between columns. It is doubled after the input, mute and mono/source
            ' columns.
            Dim dx_Routing As Integer = 9

            ' All 8 rows are sized every time; only the rows up to G_NrOfAvailableInputs are
            ' positioned and shown.
            For i As Integer = 1 To 8
                In_Input(i).Size = size_Input_Input
                ' Links sit between adjacent rows, so 8 rows have 7 links.
                If i < 8 Then In_Link(i).Size = size_Input_Output
                In_MuteOnOff(i).Size = size_Input_Routing
                ' Even rows size the mono button of their pair: i = 2, 4, 6, 8 give indices 1 to
                ' 4.
                If (i And 1) = 0 Then In_Mono(i >> 1).Size = size_Input_Mono
                In_DelayOnOff(i).Size = size_Input_Routing
                In_EQOnOff(i).Size = size_Input_Routing

                In_Delay(i).Size = size_Ch_Routing
                In_EQ(i).Size = size_Ch_EQ

                ' For odd rows this gives the pair index: i = 1, 3, 5, 7 give 1, 2, 3, 4.
                Dim i_Mono As Integer = (i >> 1) + 1
                If (i <= G_NrOfAvailableInputs) Then
                    xb = Dx_Path
                    ' Row Y: DY_Top plus the row pitch times the row index, plus the centring
                    ' offset.
                    yb = DY_Top + (i - 1) * DY_Path + In_Y_Offset
                    In_Input(i).Location = New Point(xb, yb + Dy_Input_Connections)
                    ' The link for rows i-1 and i is placed just above row i, overlapping the top
                    ' by one pixel.
                    If Not (i < 2) Then
                        In_Link(i - 1).Location = New Point(xb + 15, yb - H_object_0 + 1)
                    End If
                    ' With the 70-pixel input width the mute column starts at 0 + 70 + 9 + 9 = 88.
                    xb += +In_Input(i).Size.Width + dx_Routing + dx_Routing

                    In_MuteOnOff(i).Location = New Point(xb, yb)
                    ' After the 27-pixel mute button xb = 88 + 27 + 18 = 133.
                    xb += In_MuteOnOff(i).Size.Width + dx_Routing + dx_Routing

                    If G_NrOfAvailableInputs > 1 Then
                        ' When the source selector is shown for more than one input, the next
                        ' column is pushed 80 pixels right, to 213 in the trace above.
                        xb += CInt(IIf(G_Input_Source, 80, 0))
                    End If
                    In_MuteOnOff(i).Use_Separator = False
                    In_MuteOnOff(i).Use_Normal_Enabled = True
                    ' The mono button is placed only on odd rows; its height carries it over the
                    ' even row.
                    If (i And 1) = 1 Then
                        In_Mono(i_Mono).Location = New Point(xb, yb)
                    End If

                    ' Source and mono share the same X; only one of them is shown, chosen by
                    ' G_Input_Source.
                    In_Source(i).Location = New Point(xb, yb)
                    In_Source(i).Size = New Point(35, In_EQ(i).Height)
                    ' Advances by the width of whichever of source or mono is in use, plus the
                    ' double gap.
                    xb += (CInt(IIf(G_Input_Source, In_Source(1).Width + dx_Routing + dx_Routing, CB_Mono12.Size.Width + dx_Routing + dx_Routing)))

                    ' Each on/off button is followed directly by its value control with no gap;
                    ' dx_Routing is added only after the pair.
                    In_DelayOnOff(i).Location = New Point(xb, yb)
                    xb += In_DelayOnOff(i).Size.Width
                    In_Delay(i).Location = New Point(xb, yb)
                    xb += In_Delay(i).Size.Width + dx_Routing

                    In_EQOnOff(i).Location = New Point(xb, yb)
                    xb += In_EQOnOff(i).Size.Width
                    In_EQ(i).Location = New Point(xb, yb)
                    xb += In_EQ(i).Size.Width + dx_Routing

                    In_Input(i).Visible = True
                    ' The delay on/off button is also hidden when G_7_Seg_Version_with_Delay is
                    ' set, while the delay value control below follows only Get_Visible.
                    In_DelayOnOff(i).Visible = Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_In_Delay_OnOff) And _
                        Not G_7_Seg_Version_with_Delay
                    In_EQOnOff(i).Visible = Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_In_EQ_OnOff)
                    In_Delay(i).Visible = Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_In_Delay_OnOff)
                    In_EQ(i).Visible = Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_In_EQ_OnOff)
                    In_Source(i).Visible = G_Input_Source

                    yb = 63 + (i - 2) * DY_Path + In_Y_Offset
                    If i > 1 Then In_Link(i - 1).Visible = True
                    ' Decides the mono button of the pair starting at this odd row.
                    If (i And 1) = 1 Then
                        Dim i_Mono_ As Integer
                        i_Mono_ = (i + 1) >> 1
                        ' The mono button is shown only if the partner row i+1 exists, so with 3
                        ' inputs pair 2 (rows 3 and 4) stays hidden.
                        If (i + 1) <= G_NrOfAvailableInputs Then
                            ' 1 And Not flag gives 1 (True) when G_Input_Source is False and 0
                            ' when it is True, so mono shows only without the source selector.
                            In_Mono(i_Mono_).Visible = (1 And Not G_Input_Source)
                        Else
                            In_Mono(i_Mono_).Visible = False
                        End If

                    End If
                Else
                    ' Rows beyond the available input count are hidden but keep their old
                    ' positions.
                    In_MuteOnOff(i).Visible = False
                    In_Input(i).Visible = False
                    In_DelayOnOff(i).Visible = False
                    In_EQOnOff(i).Visible = False
                    In_Delay(i).Visible = False
                    In_EQ(i).Visible = False
                    In_Source(i).Visible = False
                    If i > 1 Then In_Link(i - 1).Visible = False
                    ' i_Mono is at most 4 for every odd i up to 7, so the test reduces to the
                    ' odd-row check.
                    If (i And 1) = 1 And i_Mono <= 4 Then
                        Dim i_Mono_ As Integer
                        i_Mono_ = (i + 1) >> 1
                        In_Mono(i_Mono_).Visible = False
                    End If
                End If
            Next i

            'Channel objects in case of mute
            Dim Ch_X_Offset As Integer = CInt(IIf(G_NrOfAvailableChannels > 1, 150, 20))

            ' Y_Bottom ends as the bottom of the last visible channel row and becomes the control
            ' height.
            Dim Y_Bottom As Integer
            ' Not binds tighter than Or, so this is (Not Only_In) Or 1. That is nonzero for either
            ' value, and the channel rows are laid out on every call.
            If Not Only_In Or 1 Then
                For i As Integer = 1 To 8
                    Ch_Channel(i).Size = size_Input_Input
                    Ch_Link(i).Size = size_Input_Output
                    Ch_DelayOnOff(i).Size = size_Input_Routing
                    Ch_EQOnOff(i).Size = size_Input_Routing
                    Ch_LimitOnOff(i).Size = size_Input_Routing
                    ' The filter on/off buttons use the H_object_3 height like the filters
                    ' themselves, which is why they share the Dy_Ch_Mono shift.
                    Ch_LPFOnOff(i).Size = size_Input_EQ
                    Ch_HPFOnOff(i).Size = size_Input_EQ
                    Ch_Gain(i).Size = size_Ch_Gain_Phase

                    Ch_LPF(i).Size = size_Ch_LPF_HPF
                    Ch_HPF(i).Size = size_Ch_LPF_HPF

                    Ch_Limiter(i).Size = size_Ch_Limiter
                    Ch_Delay(i).Size = size_Ch_Routing
                    Ch_EQ(i).Size = size_Ch_Gain
                    Ch_Routing(i).Size = size_Ch_OnOff

                    ' Channel rows start Ch_X_Offset right of the X that A_Colors.Get_X reports
                    ' for B_EQ_In_01. The offset is 150 with several channels and 20 with one.
                    xb = A_Colors.Get_X(B_EQ_In_01) + Ch_X_Offset
                    ' Channel rows are not shifted by In_Y_Offset; the input block is centred
                    ' against them instead.
                    yb = DY_Top + (i - 1) * DY_Path
                    Ch_Routing(i).Location = New Point(xb, yb)
                    xb += Ch_Routing(i).Size.Width + dx_Routing + dx_Routing

                    Ch_ChannelOnOff(i).Location = New Point(xb, yb)
                    xb += Ch_ChannelOnOff(i).Size.Width + dx_Routing

                    Ch_Gain(i).Location = New Point(xb, yb)
                    xb += Ch_Gain(i).Size.Width + dx_Routing

                    ' HPF and LPF pairs are moved up by Dy_Ch_Mono to centre their taller controls
                    ' on the row.
                    Ch_HPFOnOff(i).Location = New Point(xb, yb + Dy_Ch_Mono)
                    xb += Ch_HPFOnOff(i).Size.Width
                    Ch_HPF(i).Location = New Point(xb, yb + Dy_Ch_Mono)
                    xb += Ch_HPF(i).Size.Width + dx_Routing

                    Ch_LPFOnOff(i).Location = New Point(xb, yb + Dy_Ch_Mono)
                    xb += Ch_LPFOnOff(i).Size.Width
                    Ch_LPF(i).Location = New Point(xb, yb + Dy_Ch_Mono)

                    xb += Ch_LPF(i).Size.Width + dx_Routing

                    Ch_EQOnOff(i).Location = New Point(xb, yb)
                    xb += Ch_EQOnOff(i).Size.Width
                    Ch_EQ(i).Location = New Point(xb, yb)

                    xb += Ch_EQ(i).Size.Width + dx_Routing

                    Ch_LimitOnOff(i).Location = New Point(xb, yb)
                    xb += Ch_LimitOnOff(i).Size.Width
                    Ch_Limiter(i).Location = New Point(xb, yb)

                    xb += Ch_Limiter(i).Size.Width + dx_Routing

                    Ch_DelayOnOff(i).Location = New Point(xb, yb)
                    xb += Ch_DelayOnOff(i).Size.Width
                    Ch_Delay(i).Location = New Point(xb, yb)

                    xb += Ch_Delay(i).Size.Width + dx_Routing

                    ' The channel label ends the row, and its link sits just above it, mirroring
                    ' the input column.
                    Ch_Channel(i).Location = New Point(xb, yb + Dy_Input_Connections)
                    Ch_Link_L(i).Location = New Point(xb + 15, yb - H_object_0 + 1)

                    Dim tx = Ch_Link(i).My_Text
                    ' True only for exactly one input and one channel. In that case both channel
                    ' delay controls are hidden.
                    Dim Delay_Filter_Available As Boolean = CBool(IIf(G_NrOfAvailableInputs = 1 And G_NrOfAvailableChannels = 1, True, False))

                    ' Each channel control shows only for rows within G_NrOfAvailableChannels and
                    ' only if Get_Visible allows that parameter.
                    Ch_EQOnOff(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_EQ_OnOff)
                    Ch_LimitOnOff(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_Limiter_OnOff)
                    Ch_DelayOnOff(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_Delay_OnOff) And Not (Delay_Filter_Available)
                    Ch_Gain(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_Gain)
                    Ch_LPF(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_LPF_OnOff)
                    Ch_HPF(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_HPF_OnOff)
                    Ch_Limiter(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_Limiter_OnOff)
                    Ch_Delay(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_Delay_OnOff) And Not (Delay_Filter_Available)
                    Ch_EQ(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_EQ_OnOff)

                    Ch_LPFOnOff(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_LPF_OnOff)
                    Ch_HPFOnOff(i).Visible = (i <= G_NrOfAvailableChannels) And Get_Visible(G_MasterRENBELIX, IoCNr, Detailed_Parameter_te.e_Ch_HPF_OnOff)

                    Ch_Channel(i).Visible = (i <= G_NrOfAvailableChannels)
                    ' Updated for every visible row, so after the loop it holds the last visible
                    ' channel's Y plus 10.
                    If (i <= G_NrOfAvailableChannels) Then Y_Bottom = A_Colors.Get_Y(Ch_Channel(i)) + 10
                    ' Routing is hidden for every row when there is a single input.
                    If G_NrOfAvailableInputs = 1 Then Ch_Routing(i).Visible = False Else Ch_Routing(i).Visible = (i <= G_NrOfAvailableChannels)

                    ' The link between rows i-1 and i is shown only when row i exists.
                    If Not (i < 2) Then Ch_Link(i - 1).Visible = CBool(IIf((i <= G_NrOfAvailableChannels), True, False))

                    Ch_Routing(i).My_BackColor = A_Colors.Dark_130
                    ' Set_Color is called after the back colour is assigned so the new colour is
                    ' applied.
                    Ch_Routing(i).Set_Color()

                Next i
                ' Places the crossover warning 5 pixels left of the first channel's link label and
                ' 4 pixels above it.
                L_XOVER_Warning.Location = New Point(Ch_Link_L(1).Left - L_XOVER_Warning.Width - 5, Ch_Link_L(1).Top - 4)
            End If

            ' Header labels sit at Y 0. Single-button columns are centred over the button of row 1
            ' by adding Get_X_Center to that button's Left.
            L_In_Link.Location = New Point(A_Colors.Get_X_Center(L_In_Link, B_Input_In_01) + B_Input_In_01.Left, 0)
            L_In_Link.BackColor = Color.Transparent
            L_In_Mute.Location = New Point(A_Colors.Get_X_Center(L_In_Mute, B_MuteOnOff_In_01) + B_MuteOnOff_In_01.Left, 0)
            L_In_Mute.BackColor = Color.Transparent
            ' In source mode the mono header is centred using the source button's width but is
            ' still offset from CB_Mono12.Left, which shares its X.
            If G_Input_Source Then
                L_In_Mono.Location = New Point(A_Colors.Get_X_Center(L_In_Mono, B_Source_In_01) + CB_Mono12.Left, 0)
                L_In_Mono.BackColor = Color.Transparent
            Else
                L_In_Mono.Location = New Point(A_Colors.Get_X_Center(L_In_Mono, CB_Mono12) + CB_Mono12.Left, 0)
                L_In_Mono.BackColor = Color.Transparent
            End If
            L_In_Delay.Location = New Point(B_DelayOnOff_In_01.Left, 0)
            ' Spans the delay on/off and value pair: 27 + 55 = 82 pixels.
            L_In_Delay.Size = New Size(Size_X_In_Routing + Size_X_Ch_Routing, 21)
            L_In_Delay.BackColor = Color.Transparent
            L_In_EQ.Location = New Point(B_EQOnOff_In_01.Left, 0)
            ' Spans the input EQ pair: 27 + 82 = 109 pixels, matching In_EQ's size_Ch_EQ width.
            L_In_EQ.Size = New Size(Size_X_In_Routing + Size_X_Ch_EQ, 21)
            L_In_EQ.BackColor = Color.Transparent

            L_Ch_Routing.Location = New Point(A_Colors.Get_X_Center(L_Ch_Routing, B_Routing_Ch_01) + B_Routing_Ch_01.Left, 0)
            L_Ch_Routing.BackColor = Color.Transparent
            L_Ch_OnOff.Location = New Point(B_ChannelOnOff_Ch_01.Left, 0)
            L_Ch_OnOff.Size = New Size(Size_X_Ch_Channel, 21)
            L_Ch_OnOff.BackColor = Color.Transparent
            L_Ch_Gain_Phase.Location = New Point(B_GainDB_Ch_01.Left, 0)
            L_Ch_Gain_Phase.Size = New Size(Size_X_Ch_Gain_Phase, 21)
            L_Ch_Gain_Phase.BackColor = Color.Transparent
            L_Ch_HPF.Location = New Point(B_HPFOnOff_Ch_01.Left, 0)
            ' Spans HPF on/off plus HPF: 27 + 90 = 117 pixels.
            L_Ch_HPF.Size = New Size(Size_X_In_Routing + Size_X_Ch_LPF_HPF, 21)
            L_Ch_HPF.BackColor = Color.Transparent
            L_Ch_LPF.Location = New Point(B_LPFOnOff_Ch_01.Left, 0)
            L_Ch_LPF.Size = New Size(Size_X_In_Routing + Size_X_Ch_LPF_HPF, 21)
            L_Ch_LPF.BackColor = Color.Transparent
            L_Ch_EQ.Location = New Point(B_EQOnOff_Ch_01.Left, 0)
            ' Channel EQ controls are sized with size_Ch_Gain, so the header is 27 + 66 = 93
            ' pixels.
            L_Ch_EQ.Size = New Size(Size_X_In_Routing + Size_X_Ch_Gain, 21)
            L_Ch_EQ.BackColor = Color.Transparent
            L_Ch_Limiter.Location = New Point(B_LimiterOnOff_Ch_01.Left, 0)
            L_Ch_Limiter.Size = New Size(Size_X_In_Routing + Size_X_Ch_Limiter, 21)
            L_Ch_Limiter.BackColor = Color.Transparent
            L_Ch_Delay.Location = New Point(B_DelayOnOff_Ch_01.Left, 0)
            L_Ch_Delay.Size = New Size(Size_X_In_Routing + Size_X_Ch_Routing, 21)
            L_Ch_Delay.BackColor = Color.Transparent
            L_Ch_Link.Location = New Point(A_Colors.Get_X_Center(L_Ch_Link, B_Channel_Ch_01) + B_Channel_Ch_01.Left, 0)
            L_Ch_Link.BackColor = Color.Transparent

            ' Width is the X of the last available channel label; height is Y_Bottom from the
            ' channel loop.
            Me.Size = New Size(A_Colors.Get_X(Ch_Channel(G_NrOfAvailableChannels)), Y_Bottom)
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
