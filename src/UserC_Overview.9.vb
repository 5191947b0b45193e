' Sets up an overview panel of eight numbered input strips and eight numbered channel strips,
' built from check boxes and buttons placed by the designer. The constructor applies the shared
' color scheme first. Load_Volume then gathers the strip controls into arrays indexed by strip
' number and creates eight hidden source buttons. Init_Color_Overview loops over those arrays to
' give each control its colors, so it only works after Load_Volume has filled them. Link pair
' tables and bit tables for three, six and eight strips, plus layout values, are kept as shared
' state of the class.
Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Eight labels stepping by 6 from "6" to "48", read by zero-based position.
    ''' </summary>
    Public Slope_Name() As String = {"6", "12", "18", "24", "30", "36", "42", "48"}
    ''' <summary>
    ''' Both link rectangles start as a 1 by 1 area at the origin, so they are never empty before
    ''' real bounds are assigned.
    ''' </summary>
    Dim LinkWindowRT1_new As Rectangle = New Rectangle(0, 0, 1, 1)
    Dim LinkWindowRT2_new As Rectangle = New Rectangle(0, 0, 1, 1)
    ''' <summary>
    ''' Holds the previous area next to the current one below, so both old and new bounds are
    ''' available.
    ''' </summary>
    Dim InCh_Inval_idate_Area_old As Rectangle = New Rectangle(0, 0, 1, 1)
    Dim InCh_Invalidate_Area As Rectangle = New Rectangle(0, 0, 1, 1)


    Private In_Y_Offset As Integer = 0

    Dim Pen_Width As Integer = 2
    ''' <summary>
    ''' Labels "1" to "8" sit at indexes 0 to 7; any index of 8 gets "ERROR" instead of a strip
    ''' number.
    ''' </summary>
    Dim RoutingText_MonoInput() As String = {"1", "2", "3", "4", "5", "6", "7", "8", "ERROR"}

    ''' <summary>
    ''' Arrays sized (8) have indexes 0 to 8, but only 1 to 8 are filled in Load_Volume, so index 0
    ''' stays Nothing and loops must start at 1.
    ''' </summary>
    Dim In_Input() As MyCheckBox = New MyCheckBox(8) {}
    Dim Ch_Channel() As MyCheckBox = New MyCheckBox(8) {}


    Private In_Source() As MyButton = New MyButton(8) {}
    ''' <summary>
    ''' Sized (4) for the four mono boxes at indexes 1 to 4, each named after a pair of inputs (12,
    ''' 34, 56, 78).
    ''' </summary>
    Dim In_Mono() As MyCheckBox = New MyCheckBox(4) {}

    Dim In_DelayOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim In_EQOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim In_Delay() As MyButton = New MyButton(8) {}
    Dim In_EQ() As MyButton = New MyButton(8) {}

    Public In_MuteOnOff() As MyCheckBox = New MyCheckBox(8) {}

    Dim Ch_ChannelOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim Ch_EQOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim Ch_LimitOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim Ch_DelayOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim Ch_LPFOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Dim Ch_HPFOnOff() As MyCheckBox = New MyCheckBox(8) {}
    Public Ch_Gain() As MyButton = New MyButton(8) {}
    Dim Ch_LPF() As MyButton = New MyButton(8) {}
    Dim Ch_HPF() As MyButton = New MyButton(8) {}
    Dim Ch_Limiter() As MyButton = New MyButton(8) {}
    Dim Ch_Delay() As MyButton = New MyButton(8) {}
    Dim Ch_EQ() As MyButton = New MyButton(8) {}
    Dim Ch_Routing() As MyButton = New MyButton(8) {}


    ''' <summary>
    ''' Sized (9) but filled only at 1 to 8; Ch_Link_L holds the same eight boxes as Ch_Link,
    ''' shifted by one place.
    ''' </summary>
    Dim Ch_Link_L() As MyCheckBox = New MyCheckBox(9) {}
    Dim Ch_Link() As MyCheckBox = New MyCheckBox(9) {}
    ''' <summary>
    ''' Only indexes 1 to 7 are filled, one for each entry of the seven-pair link tables below.
    ''' </summary>
    Dim In_Link() As MyCheckBox = New MyCheckBox(8) {}
    ''' <summary>
    ''' Each from/to table is read in pairs at the same index: for three strips the pairs are 1-2,
    ''' 2-3 and 1-3.
    ''' </summary>
    Dim Link_fr_3() As Integer = {1, 2, 1}
    Dim Link_to_3() As Integer = {2, 3, 3}

    ''' <summary>
    ''' Six-strip pairs: 1-2, 1-3, 3-4, 4-6, 5-6 and 1-6.
    ''' </summary>
    Dim Link_fr_6() As Integer = {1, 1, 3, 4, 5, 1}
    Dim Link_to_6() As Integer = {2, 3, 4, 6, 6, 6}

    ''' <summary>
    ''' Eight-strip pairs: 1-2, 1-4, 3-4, 1-8, 5-6, 5-8 and 7-8, in the same order as In_Link(1) to
    ''' In_Link(7), whose control names carry the same digit pairs.
    ''' </summary>
    Dim Link_fr_n() As Integer = {1, 1, 3, 1, 5, 5, 7}
    Dim Link_to_n() As Integer = {2, 4, 4, 8, 6, 8, 8}

    ''' <summary>
    ''' Sized (7), so indexes 0 to 7 are available.
    ''' </summary>
    Dim Link_Frame_Y1(7) As Integer
    Dim Link_Frame_Y2(7) As Integer
    Dim LinkWindow_TabType As Integer = IoC_te.e_In

    ''' <summary>
    ''' Entry k+1 of each bit table sets bits from-1 through to-1 of pair k, and entry 0 is 0; for
    ''' example pair 1-3 gives binary 111 = 7.
    ''' </summary>
    Dim Link_Bits_3() As Integer = {0, 3, 6, 7}
    ''' <summary>
    ''' Pair 4-6 gives bits 3 to 5, binary 111000 = 56; pair 1-6 gives 63.
    ''' </summary>
    Dim Link_Bits_6() As Integer = {0, 3, 7, 12, 56, 48, 63}
    ''' <summary>
    ''' Pair 1-4 gives binary 1111 = 15, pair 5-8 gives 11110000 = 240, and pair 1-8 gives 255; the
    ''' trailing 0 follows the seven pair entries.
    ''' </summary>
    Dim Link_Bits_n() As Integer = {0, 3, 15, 12, 255, 48, 240, 192, 0}


    Dim Mouse_IoC As Integer = IoC_te.e_Ch

    ''' <summary>
    ''' Both start at 46 pixels.
    ''' </summary>
    Dim DY_Top As Integer = 46
    Dim DY_Path As Integer = 46
    Dim DY_Top_Line As Integer
    Dim Timer_Cnt As Integer
    Dim LinkWindowVisible As Boolean
    ''' <summary>
    ''' Four fixed heights in pixels, growing from 21 to 33.
    ''' </summary>
    Dim H_object_0 As Integer = 21
    Dim H_object_1 As Integer = 23
    Dim H_object_2 As Integer = 27
    Dim H_object_3 As Integer = 33


    ''' <summary>
    ''' Runs the designer setup, the color scheme, Load_Volume and Init_Color_Overview in that order
    ''' inside one Try, so a failure at any step skips the steps after it without reporting an
    ''' error.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        Try

            InitializeComponent()

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            A_Colors.Init_Color_Sceme(Me.Controls)

            Load_Volume()

            ' Must follow Load_Volume, because it reads every array that Load_Volume fills.
            Init_Color_Overview()

        Catch ex As System.Exception
        End Try
    End Sub


    ''' <summary>
    ''' Fills each control array by strip number from the designer fields, so later code can loop
    ''' over N = 1 to 8 instead of naming each control. It then creates the source buttons that have
    ''' no designer fields of their own.
    ''' </summary>
    Private Sub Load_Volume()
        '-------------------------------------
        'Init controls dependend of each other
        '-------------------------------------

        '---------------
        'In controls
        '---------------
        In_Mono(1) = CB_Mono12
        In_Mono(2) = CB_Mono34
        In_Mono(3) = CB_Mono56
        In_Mono(4) = CB_Mono78

        ' The name digits give the linked pair: index 2 is inputs 1 to 4, index 4 is inputs 1 to
        ' 8.
        In_Link(1) = B_Link12_In_01
        In_Link(2) = B_Link14_In_02
        In_Link(3) = B_Link34_In_03
        In_Link(4) = B_Link18_In_04
        In_Link(5) = B_Link56_In_05
        In_Link(6) = B_Link58_In_06
        In_Link(7) = B_Link78_In_07
        '---------------
        'Ch controls
        '---------------
        Ch_Link(1) = B_LinkAB_Ch_01
        Ch_Link(2) = B_LinkAD_Ch_02
        Ch_Link(3) = B_LinkCD_Ch_03
        Ch_Link(4) = B_LinkAH_Ch_04
        Ch_Link(5) = B_LinkEF_Ch_05
        Ch_Link(6) = B_LinkEH_Ch_06
        Ch_Link(7) = B_LinkGH_Ch_07
        ' The same box appears at index 8 here and at index 1 of Ch_Link_L.
        Ch_Link(8) = B_FxLink_Ch_08

        ' This order puts the last box first and moves the other seven up by one, so Ch_Link_L(N +
        ' 1) is Ch_Link(N) for N = 1 to 7.
        Ch_Link_L(1) = B_FxLink_Ch_08
        Ch_Link_L(2) = B_LinkAB_Ch_01
        Ch_Link_L(3) = B_LinkAD_Ch_02
        Ch_Link_L(4) = B_LinkCD_Ch_03
        Ch_Link_L(5) = B_LinkAH_Ch_04
        Ch_Link_L(6) = B_LinkEF_Ch_05
        Ch_Link_L(7) = B_LinkEH_Ch_06
        Ch_Link_L(8) = B_LinkGH_Ch_07

        Ch_Routing(1) = B_Routing_Ch_01
        Ch_Routing(2) = B_Routing_Ch_02
        Ch_Routing(3) = B_Routing_Ch_03
        Ch_Routing(4) = B_Routing_Ch_04
        Ch_Routing(5) = B_Routing_Ch_05
        Ch_Routing(6) = B_Routing_Ch_06
        Ch_Routing(7) = B_Routing_Ch_07
        Ch_Routing(8) = B_Routing_Ch_08

        '---------------
        'In controls
        '---------------
        In_DelayOnOff(1) = B_DelayOnOff_In_01
        In_DelayOnOff(2) = B_DelayOnOff_In_02
        In_DelayOnOff(3) = B_DelayOnOff_In_03
        In_DelayOnOff(4) = B_DelayOnOff_In_04
        In_DelayOnOff(5) = B_DelayOnOff_In_05
        In_DelayOnOff(6) = B_DelayOnOff_In_06
        In_DelayOnOff(7) = B_DelayOnOff_In_07
        In_DelayOnOff(8) = B_DelayOnOff_In_08

        In_EQOnOff(1) = B_EQOnOff_In_01
        In_EQOnOff(2) = B_EQOnOff_In_02
        In_EQOnOff(3) = B_EQOnOff_In_03
        In_EQOnOff(4) = B_EQOnOff_In_04
        In_EQOnOff(5) = B_EQOnOff_In_05
        In_EQOnOff(6) = B_EQOnOff_In_06
        In_EQOnOff(7) = B_EQOnOff_In_07
        In_EQOnOff(8) = B_EQOnOff_In_08

        In_EQ(1) = B_EQ_In_01
        In_EQ(2) = B_EQ_In_02
        In_EQ(3) = B_EQ_In_03
        In_EQ(4) = B_EQ_In_04
        In_EQ(5) = B_EQ_In_05
        In_EQ(6) = B_EQ_In_06
        In_EQ(7) = B_EQ_In_07
        In_EQ(8) = B_EQ_In_08

        '---------------
        'Ch controls
        '---------------
        Ch_EQ(1) = B_EQ_Ch_01
        Ch_EQ(2) = B_EQ_Ch_02
        Ch_EQ(3) = B_EQ_Ch_03
        Ch_EQ(4) = B_EQ_Ch_04
        Ch_EQ(5) = B_EQ_Ch_05
        Ch_EQ(6) = B_EQ_Ch_06
        Ch_EQ(7) = B_EQ_Ch_07
        Ch_EQ(8) = B_EQ_Ch_08


        '-------------
        'In controls
        '-------------
        In_MuteOnOff(1) = B_MuteOnOff_In_01
        In_MuteOnOff(2) = B_MuteOnOff_In_02
        In_MuteOnOff(3) = B_MuteOnOff_In_03
        In_MuteOnOff(4) = B_MuteOnOff_In_04
        In_MuteOnOff(5) = B_MuteOnOff_In_05
        In_MuteOnOff(6) = B_MuteOnOff_In_06
        In_MuteOnOff(7) = B_MuteOnOff_In_07
        In_MuteOnOff(8) = B_MuteOnOff_In_08

        '-------------
        'Ch controls
        '-------------
        Ch_ChannelOnOff(1) = B_ChannelOnOff_Ch_01
        Ch_ChannelOnOff(2) = B_ChannelOnOff_Ch_02
        Ch_ChannelOnOff(3) = B_ChannelOnOff_Ch_03
        Ch_ChannelOnOff(4) = B_ChannelOnOff_Ch_04
        Ch_ChannelOnOff(5) = B_ChannelOnOff_Ch_05
        Ch_ChannelOnOff(6) = B_ChannelOnOff_Ch_06
        Ch_ChannelOnOff(7) = B_ChannelOnOff_Ch_07
        Ch_ChannelOnOff(8) = B_ChannelOnOff_Ch_08

        Ch_Gain(1) = B_GainDB_Ch_01
        Ch_Gain(2) = B_GainDB_Ch_02
        Ch_Gain(3) = B_GainDB_Ch_03
        Ch_Gain(4) = B_GainDB_Ch_04
        Ch_Gain(5) = B_GainDB_Ch_05
        Ch_Gain(6) = B_GainDB_Ch_06
        Ch_Gain(7) = B_GainDB_Ch_07
        Ch_Gain(8) = B_GainDB_Ch_08

        Ch_EQOnOff(1) = B_EQOnOff_Ch_01
        Ch_EQOnOff(2) = B_EQOnOff_Ch_02
        Ch_EQOnOff(3) = B_EQOnOff_Ch_03
        Ch_EQOnOff(4) = B_EQOnOff_Ch_04
        Ch_EQOnOff(5) = B_EQOnOff_Ch_05
        Ch_EQOnOff(6) = B_EQOnOff_Ch_06
        Ch_EQOnOff(7) = B_EQOnOff_Ch_07
        Ch_EQOnOff(8) = B_EQOnOff_Ch_08

        Ch_LPFOnOff(1) = B_LPFOnOff_Ch_01
        Ch_LPFOnOff(2) = B_LPFOnOff_Ch_02
        Ch_LPFOnOff(3) = B_LPFOnOff_Ch_03
        Ch_LPFOnOff(4) = B_LPFOnOff_Ch_04
        Ch_LPFOnOff(5) = B_LPFOnOff_Ch_05
        Ch_LPFOnOff(6) = B_LPFOnOff_Ch_06
        Ch_LPFOnOff(7) = B_LPFOnOff_Ch_07
        Ch_LPFOnOff(8) = B_LPFOnOff_Ch_08

        Ch_HPFOnOff(1) = B_HPFOnOff_Ch_01
        Ch_HPFOnOff(2) = B_HPFOnOff_Ch_02
        Ch_HPFOnOff(3) = B_HPFOnOff_Ch_03
        Ch_HPFOnOff(4) = B_HPFOnOff_Ch_04
        Ch_HPFOnOff(5) = B_HPFOnOff_Ch_05
        Ch_HPFOnOff(6) = B_HPFOnOff_Ch_06
        Ch_HPFOnOff(7) = B_HPFOnOff_Ch_07
        Ch_HPFOnOff(8) = B_HPFOnOff_Ch_08

        Ch_LimitOnOff(1) = B_LimiterOnOff_Ch_01
        Ch_LimitOnOff(2) = B_LimiterOnOff_Ch_02
        Ch_LimitOnOff(3) = B_LimiterOnOff_Ch_03
        Ch_LimitOnOff(4) = B_LimiterOnOff_Ch_04
        Ch_LimitOnOff(5) = B_LimiterOnOff_Ch_05
        Ch_LimitOnOff(6) = B_LimiterOnOff_Ch_06
        Ch_LimitOnOff(7) = B_LimiterOnOff_Ch_07
        Ch_LimitOnOff(8) = B_LimiterOnOff_Ch_08

        Ch_DelayOnOff(1) = B_DelayOnOff_Ch_01
        Ch_DelayOnOff(2) = B_DelayOnOff_Ch_02
        Ch_DelayOnOff(3) = B_DelayOnOff_Ch_03
        Ch_DelayOnOff(4) = B_DelayOnOff_Ch_04
        Ch_DelayOnOff(5) = B_DelayOnOff_Ch_05
        Ch_DelayOnOff(6) = B_DelayOnOff_Ch_06
        Ch_DelayOnOff(7) = B_DelayOnOff_Ch_07
        Ch_DelayOnOff(8) = B_DelayOnOff_Ch_08

        '---------------
        'In controls
        '---------------
        In_Delay(1) = B_Delay_In_01
        In_Delay(2) = B_Delay_In_02
        In_Delay(3) = B_Delay_In_03
        In_Delay(4) = B_Delay_In_04
        In_Delay(5) = B_Delay_In_05
        In_Delay(6) = B_Delay_In_06
        In_Delay(7) = B_Delay_In_07
        In_Delay(8) = B_Delay_In_08

        '-------------
        'Ch controls
        '-------------
        Ch_LPF(1) = B_LPF_Ch_01
        Ch_LPF(2) = B_LPF_Ch_02
        Ch_LPF(3) = B_LPF_Ch_03
        Ch_LPF(4) = B_LPF_Ch_04
        Ch_LPF(5) = B_LPF_Ch_05
        Ch_LPF(6) = B_LPF_Ch_06
        Ch_LPF(7) = B_LPF_Ch_07
        Ch_LPF(8) = B_LPF_Ch_08

        Ch_HPF(1) = B_HPF_Ch_01
        Ch_HPF(2) = B_HPF_Ch_02
        Ch_HPF(3) = B_HPF_Ch_03
        Ch_HPF(4) = B_HPF_Ch_04
        Ch_HPF(5) = B_HPF_Ch_05
        Ch_HPF(6) = B_HPF_Ch_06
        Ch_HPF(7) = B_HPF_Ch_07
        Ch_HPF(8) = B_HPF_Ch_08

        Ch_Limiter(1) = B_Limiter_Ch_01
        Ch_Limiter(2) = B_Limiter_Ch_02
        Ch_Limiter(3) = B_Limiter_Ch_03
        Ch_Limiter(4) = B_Limiter_Ch_04
        Ch_Limiter(5) = B_Limiter_Ch_05
        Ch_Limiter(6) = B_Limiter_Ch_06
        Ch_Limiter(7) = B_Limiter_Ch_07
        Ch_Limiter(8) = B_Limiter_Ch_08

        Ch_Delay(1) = B_Delay_Ch_01
        Ch_Delay(2) = B_Delay_Ch_02
        Ch_Delay(3) = B_Delay_Ch_03
        Ch_Delay(4) = B_Delay_Ch_04
        Ch_Delay(5) = B_Delay_Ch_05
        Ch_Delay(6) = B_Delay_Ch_06
        Ch_Delay(7) = B_Delay_Ch_07
        Ch_Delay(8) = B_Delay_Ch_08

        '-------------
        'Input
        '-------------

        In_Input(1) = B_Input_In_01
        In_Input(2) = B_Input_In_02
        In_Input(3) = B_Input_In_03
        In_Input(4) = B_Input_In_04
        In_Input(5) = B_Input_In_05
        In_Input(6) = B_Input_In_06
        In_Input(7) = B_Input_In_07
        In_Input(8) = B_Input_In_08

        Ch_Channel(1) = B_Channel_Ch_01
        Ch_Channel(2) = B_Channel_Ch_02
        Ch_Channel(3) = B_Channel_Ch_03
        Ch_Channel(4) = B_Channel_Ch_04
        Ch_Channel(5) = B_Channel_Ch_05
        Ch_Channel(6) = B_Channel_Ch_06
        Ch_Channel(7) = B_Channel_Ch_07
        Ch_Channel(8) = B_Channel_Ch_08

        ' Builds each source button in code: dark background, no border, named with a two-digit
        ' suffix (N = 3 gives "B_Source_In_03"), hidden, and added to Me.Controls so it belongs to
        ' this control.
        For N = 1 To 8
            In_Source(N) = New MyButton
            In_Source(N).FlatAppearance.BorderColor = Color.DarkGray
            In_Source(N).Name = "B_Source_In_" & N.ToString("D2")
            In_Source(N).My_BackColor = A_Colors.Dark_130
            In_Source(N).My_Enabled = True
            In_Source(N).FlatAppearance.BorderSize = 0
            ' Set_Color follows the color properties, so it sees the values set above.
            In_Source(N).Set_Color()
            In_Source(N).Visible = False
            Me.Controls.Add(In_Source(N))
        Next N


        ' Points the named fields at the created buttons, so code that uses B_Source_In_01 to
        ' B_Source_In_08 reaches the same instances as In_Source.
        B_Source_In_01 = In_Source(1)
        B_Source_In_02 = In_Source(2)
        B_Source_In_03 = In_Source(3)
        B_Source_In_04 = In_Source(4)
        B_Source_In_05 = In_Source(5)
        B_Source_In_06 = In_Source(6)
        B_Source_In_07 = In_Source(7)
        B_Source_In_08 = In_Source(8)
    End Sub



    ''' <summary>
    ''' Shared style for on/off boxes: dark when unchecked or disabled, olive when checked, no
    ''' border, with a separator. Set_Color comes last so it sees every property set before it;
    ''' callers may override single properties after this call.
    ''' </summary>
    Public Sub Set_CheckBox_OnOff(CB As MyCheckBox)

        CB.My_UnChecked_BackColor = A_Colors.Dark_80
        CB.My_Checked_BackColor = Color.OliveDrab
        CB.My_Disabled_Unchecked_BackColor = A_Colors.Dark_80
        CB.My_Disabled_Checked_BackColor = A_Colors.Dark_80
        CB.FlatAppearance.BorderSize = 0
        CB.Use_Checked_for_Not_Cheched_BackColor = True
        CB.Use_Separator = True

        CB.Set_Color()
    End Sub

    ''' <summary>
    ''' Gives every control gathered by Load_Volume its colors, one group at a time, and ends by
    ''' setting the panel background. Each block sets the color properties first and then calls
    ''' Set_Color.
    ''' </summary>
    Public Sub Init_Color_Overview()

        ' Input selector boxes use goldenrod when checked and channel boxes use olive drab, both
        ' without border.
        For N = 1 To 8
            In_Input(N).My_Checked_BackColor = A_Colors.Color_Goldenrod
            In_Input(N).FlatAppearance.BorderSize = 0
            In_Input(N).Use_Checked_for_Not_Cheched_BackColor = True

            In_Input(N).Set_Color()
        Next N


        For N = 1 To 8
            Ch_Channel(N).My_Checked_BackColor = Color.OliveDrab
            Ch_Channel(N).FlatAppearance.BorderSize = 0
            Ch_Channel(N).Use_Checked_for_Not_Cheched_BackColor = True

            Ch_Channel(N).Set_Color()
        Next N

        '--------------------
        'Init color of Links
        '--------------------

        CB_Mono12.My_UnChecked_BackColor = A_Colors.Dark_80
        CB_Mono12.My_Checked_BackColor = A_Colors.Dark_130
        CB_Mono12.FlatAppearance.BorderSize = 0
        CB_Mono12.Set_Color()
        CB_Mono34.My_UnChecked_BackColor = A_Colors.Dark_80
        CB_Mono34.My_Checked_BackColor = A_Colors.Dark_130
        CB_Mono34.FlatAppearance.BorderSize = 0
        CB_Mono34.Set_Color()
        CB_Mono56.My_UnChecked_BackColor = A_Colors.Dark_80
        CB_Mono56.My_Checked_BackColor = A_Colors.Dark_130
        CB_Mono56.FlatAppearance.BorderSize = 0
        CB_Mono56.Set_Color()
        CB_Mono78.My_UnChecked_BackColor = A_Colors.Dark_80
        CB_Mono78.My_Checked_BackColor = A_Colors.Dark_130
        CB_Mono78.FlatAppearance.BorderSize = 0
        CB_Mono78.Set_Color()


        ' Runs to 7 because In_Link is filled only at 1 to 7; index 8 is Nothing.
        For N = 1 To 7
            Dim Y As Boolean = In_Link(N).Enabled

            In_Link(N).My_Checked_BackColor = A_Colors.Color_Link
            In_Link(N).FlatAppearance.BorderSize = 0
            In_Link(N).Use_Checked_for_Not_Cheched_BackColor = True
            In_Link(N).Set_Color()
        Next N

        ' Ch_Link runs to 8 and includes the last link box, and both link groups share the link
        ' color.
        For N = 1 To 8

            Ch_Link(N).My_Checked_BackColor = A_Colors.Color_Link
            Ch_Link(N).FlatAppearance.BorderSize = 0
            Ch_Link(N).Use_Checked_for_Not_Cheched_BackColor = True
            Ch_Link(N).Set_Color()

        Next N

        Dim SpColor As Color = A_Colors.Dark_80

        ' Input delay and EQ on/off boxes use goldenrod with a separator, while their value
        ' buttons get a lighter dark shade when enabled and Dark_80 when disabled.
        For N = 1 To 8

            In_DelayOnOff(N).My_UnChecked_BackColor = A_Colors.Dark_80
            In_DelayOnOff(N).My_Checked_BackColor = Color.Goldenrod
            In_DelayOnOff(N).FlatAppearance.BorderSize = 0
            In_DelayOnOff(N).Use_Checked_for_Not_Cheched_BackColor = True
            In_DelayOnOff(N).Use_Separator = True
            In_DelayOnOff(N).Set_Color()


            In_EQOnOff(N).My_UnChecked_BackColor = A_Colors.Dark_80
            In_EQOnOff(N).My_Checked_BackColor = Color.Goldenrod
            In_EQOnOff(N).FlatAppearance.BorderSize = 0
            In_EQOnOff(N).Use_Checked_for_Not_Cheched_BackColor = True
            In_EQOnOff(N).Use_Separator = True
            In_EQOnOff(N).Set_Color()


            In_Delay(N).My_BackColor = A_Colors.Dark_130
            In_Delay(N).My_Disabled_BackColor = A_Colors.Dark_80
            In_Delay(N).FlatAppearance.BorderSize = 0
            In_Delay(N).Set_Color()


            In_EQ(N).My_BackColor = A_Colors.Dark_130
            In_EQ(N).My_Disabled_BackColor = A_Colors.Dark_80
            In_EQ(N).FlatAppearance.BorderSize = 0
            In_EQ(N).Set_Color()

        Next N

        ' Channel on/off boxes take the shared style, and the channel on/off and input mute boxes
        ' then change single properties after it.
        For N = 1 To 8


            Set_CheckBox_OnOff(Ch_DelayOnOff(N))
            Set_CheckBox_OnOff(Ch_LimitOnOff(N))
            Set_CheckBox_OnOff(Ch_HPFOnOff(N))
            Set_CheckBox_OnOff(Ch_LPFOnOff(N))

            Set_CheckBox_OnOff(Ch_ChannelOnOff(N))
            ' These overrides come after the Set_Color call inside Set_CheckBox_OnOff, and no
            ' further Set_Color follows here: the channel box drops its separator and uses the
            ' mute color when unchecked.
            Ch_ChannelOnOff(N).Use_Separator = False
            Ch_ChannelOnOff(N).My_UnChecked_BackColor = A_Colors.Color_Mute

            Set_CheckBox_OnOff(Ch_EQOnOff(N))

            Set_CheckBox_OnOff(In_MuteOnOff(N))
            ' Input mute shows the mute color when checked, the opposite state from the channel
            ' on/off box above.
            In_MuteOnOff(N).My_Checked_BackColor = A_Colors.Color_Mute


            ' Channel value buttons share one pattern: Dark_130 enabled, Dark_80 disabled, no
            ' border.
            Ch_Gain(N).My_BackColor = A_Colors.Dark_130
            Ch_Gain(N).My_Disabled_BackColor = A_Colors.Dark_80
            Ch_Gain(N).FlatAppearance.BorderSize = 0
            Ch_Gain(N).Set_Color()


            Ch_HPF(N).My_BackColor = A_Colors.Dark_130
            Ch_HPF(N).My_Disabled_BackColor = A_Colors.Dark_80
            Ch_HPF(N).FlatAppearance.BorderSize = 0
            Ch_HPF(N).Set_Color()


            Ch_LPF(N).My_BackColor = A_Colors.Dark_130
            Ch_LPF(N).My_Disabled_BackColor = A_Colors.Dark_80
            Ch_LPF(N).FlatAppearance.BorderSize = 0
            Ch_LPF(N).Set_Color()


            Ch_EQ(N).My_BackColor = A_Colors.Dark_130
            Ch_EQ(N).My_Disabled_BackColor = A_Colors.Dark_80
            Ch_EQ(N).FlatAppearance.BorderSize = 0
            Ch_EQ(N).Set_Color()


            Ch_Limiter(N).My_BackColor = A_Colors.Dark_130
            Ch_Limiter(N).My_Disabled_BackColor = A_Colors.Dark_80
            Ch_Limiter(N).FlatAppearance.BorderSize = 0
            Ch_Limiter(N).Set_Color()


            Ch_Delay(N).My_BackColor = A_Colors.Dark_130
            Ch_Delay(N).My_Disabled_BackColor = A_Colors.Dark_80
            Ch_Delay(N).FlatAppearance.BorderSize = 0
            Ch_Delay(N).Set_Color()

        Next

        ' Set last, after every child control has its own colors.
        Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled


    End Sub

End Class
