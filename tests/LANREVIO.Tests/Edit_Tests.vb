Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting
Imports LANREVIO

''' <summary>
''' J3-J7 and the windows on MyForm: the overview opens the editor windows, their edits change Preset(0)
''' and the curves UserC_Graph draws, the view and dock options, the copy/clear menu, undo and redo.
''' </summary>
<Collection("UI")>
Public Class Edit_Tests
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms

    ''' <summary>Raises the control's event as a user's action does (OnClick, OnMouseDown ...).</summary>
    Shared Sub Raise(C As Control, Name As String, Optional e As EventArgs = Nothing)
        GetType(Control).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {If(e, EventArgs.Empty)})
    End Sub

    Shared Sub Click(C As Control)
        Raise(C, "OnClick")
    End Sub

    ''' <summary>Types Text into the box and presses Enter.</summary>
    Shared Sub Type_In(TB As TextBox, Text As String)
        TB.Text = Text
        Raise(TB, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Runs Act with the mouse button B held, as the handlers read it from Control.MouseButtons.</summary>
    Shared Sub With_Button(B As MouseButtons, Act As Action)
        Dim State = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("MouseState", BindingFlags.NonPublic Or BindingFlags.Static)
        State.SetValue(Nothing, B)
        Try : Act() : Finally : State.SetValue(Nothing, MouseButtons.None) : End Try
    End Sub

    Shared Sub Pump(ms As Integer)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t : Application.DoEvents() : Threading.Thread.Sleep(10) : End While
    End Sub

    ''' <summary>The level the graph draws at Hz on the named curve (after Timer1 has redrawn).</summary>
    Shared Function dB_at(Curve As String, Hz As Double) As Double
        Pump(400)
        Dim P = F.RC1.UC_Graph1.Chart1.Series(Curve).Points(Array.FindIndex(XAxisValues, Function(x) x >= Hz))
        Return GetType(DataPoint).GetField("Y", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(P)
    End Function

    Shared Sub Near(Expected As Double, Actual As Double, Optional Tolerance As Double = 0.1)
        Assert.InRange(Actual, Expected - Tolerance, Expected + Tolerance)
    End Sub

    Shared Function Shown_In_Header(W As MyForm, Text As String) As Boolean
        Return W.Visible And W.My_Form_Header_Text = Text And W.B_Close.Visible And W.B_Close.Bottom < W.My_Form_Header_Heigth
    End Function

    <Fact>
    Public Sub J4_Every_editor_window_opens_from_the_overview_with_its_header_and_closes()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1
        For Each Pair In {(O.B_Delay_In_01, F.SW_In_Delay, "In. 1 - Delay"), (O.B_EQ_In_02, F.SW_In_EQ_Bank, "Input 2 - EQ"),
                          (O.B_Routing_Ch_01, F.SW_Ch_Routing, "Ch.A"), (O.B_GainDB_Ch_01, F.SW_Ch_Gain_Mute_Phase, "Ch.A- Gain"),
                          (O.B_HPF_Ch_03, F.SW_Ch_HPF, "Channel C - HPF"), (O.B_LPF_Ch_01, F.SW_Ch_LPF, "Channel A - LPF"),
                          (O.B_EQ_Ch_01, F.SW_Ch_EQ_Bank, "Channel A - EQ"), (O.B_Limiter_Ch_01, F.SW_Ch_Limiter, "Channel A - Limiter"),
                          (O.B_Delay_Ch_01, F.SW_Ch_Delay, "Ch. 1 - Delay")}
            Dim W As MyForm = Pair.Item2
            Click(Pair.Item1)
            Assert.True(Shown_In_Header(W, Pair.Item3), Pair.Item3)
            W.B_Close.PerformClick()
            Assert.False(W.Visible)
        Next
        ' The type button of a band switched on opens SW_EQ_Types over the bank; a type click closes it.
        Click(O.B_EQ_In_01)
        Dim Band = F.SW_In_EQ_Bank.P_UserC_PEQ_Bank.UC_Single_EQ(2)
        If Not Band.CB_EQ_OnOff.Checked Then Click(Band.CB_EQ_OnOff)
        Band.B_Type.PerformClick()
        Assert.True(F.SW_EQ_Types.Visible)
        Click(F.SW_EQ_Types.CB_N)
        Assert.False(F.SW_EQ_Types.Visible)
        Assert.Equal(A_FilterRoutines.FilterType_Index_e.Notch, Preset(0).In(1).Filter_Set(2).Type___Index)
        Click(Band.CB_EQ_OnOff)
        F.SW_In_EQ_Bank.B_Close.PerformClick()
    End Sub

    <Fact>
    Public Sub J4_The_HPF_editor_sets_the_filter_that_the_graph_draws()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1
        ' Levels against 5 kHz (LPF off) and 100 Hz (HPF off): the channel gain may be anything.
        If Preset(0).Ch(1).Filter_Set(6).Filter_OnOff Then Click(O.B_LPFOnOff_Ch_01)
        Click(O.B_HPF_Ch_01)
        If Not Preset(0).Ch(1).Filter_Set(7).Filter_OnOff Then Click(O.B_HPFOnOff_Ch_01)
        Dim HPF = F.SW_Ch_HPF.P_UserC_Filter
        Type_In(HPF.TB_Fc, "200")
        Click(HPF.GB_Type.Controls(0))
        Assert.Equal(200D, Preset(0).Ch(1).Filter_Set(7).Fc____Single)
        Near(-3, dB_at("SingleChannel1", 200) - dB_at("SingleChannel1", 5000), 0.5)
        Assert.True(dB_at("SingleChannel1", 50) - dB_at("SingleChannel1", 5000) < -20)
        Assert.Contains("200 Hz", O.B_HPF_Ch_01.My_Text)
        Click(O.B_HPFOnOff_Ch_01)
        Near(0, dB_at("SingleChannel1", 50) - dB_at("SingleChannel1", 5000))
        F.SW_Ch_HPF.B_Close.PerformClick()
        ' The LPF editor: Linkwitz 48 dB at 1 kHz is -6 dB there.
        Click(O.B_LPF_Ch_01)
        Click(O.B_LPFOnOff_Ch_01)
        Dim LPF = F.SW_Ch_LPF.P_UserC_Filter
        Type_In(LPF.TB_Fc, "1000")
        Click(LPF.GB_Type.Controls(2)) : Click(LPF.GB_Slope.Controls(7))
        Assert.Equal({3, 7}, {CInt(Preset(0).Ch(1).Filter_Set(6).Type___Index), CInt(Preset(0).Ch(1).Filter_Set(6).Slope__Index)})
        Near(-6, dB_at("SingleChannel1", 1000) - dB_at("SingleChannel1", 100), 0.5)
        Click(O.B_LPFOnOff_Ch_01)
        F.SW_Ch_LPF.B_Close.PerformClick()
    End Sub

    <Fact>
    Public Sub J3_Dock_lines_the_editors_up_under_the_main_window_and_they_follow_it()
        Program_Under_Test.Start()
        Dim Row As MyForm() = {F.SW_In_Delay, F.SW_In_EQ_Bank, F.SW_Ch_Routing, F.SW_Ch_Gain_Mute_Phase, F.SW_Ch_HPF, F.SW_Ch_LPF, F.SW_Ch_EQ_Bank, F.SW_Ch_Limiter, F.SW_Ch_Delay}
        Click(F.RC1.CB_std_Dock)
        For i = 0 To Row.Length - 1
            Assert.True(Row(i).Visible And Row(i).L_Dock)
            Assert.Equal(F.RC1.Bottom, Row(i).Top)
            If i > 0 Then Assert.Equal(Row(i - 1).Right, Row(i).Left)
        Next
        ' The row follows each move of the main window (centred again, with the now visible channel delay).
        F.RC1.Left += 40 : Pump(300)
        Dim X = Row(0).Left
        F.RC1.Left -= 40 : Pump(300)
        Assert.Equal(X - 40, Row(0).Left)
        Click(F.RC1.CB_std_Dock)
        F.RC1.Left += 40 : Pump(300)
        F.RC1.Left -= 40
        Assert.Equal(X - 40, Row(0).Left)
        Assert.False(Row.Any(Function(W) W.L_Dock))
        For Each W In Row : W.B_Close.PerformClick() : Next
    End Sub

    ''' <summary>
    ''' J3 view: dB scale, the view and sum boxes, flat gain, expert menu, multiple input routing, inverse
    ''' scroll and level speed, with channel A shown.
    ''' </summary>
    <Fact>
    Public Sub J3_View_options_change_what_the_graph_shows()
        Program_Under_Test.Start()
        Dim M = F.RC1, O = M.UC_Overview1, Area = M.UC_Graph1.Chart1.ChartAreas(0)
        Click(O.B_GainDB_Ch_01)
        Dim Scale = M.TB_dBScale.Value
        M.TB_dBScale.Value = 1
        M.TB_dBScale.Change_Value(2, True)
        Near(24, Area.AxisY.Maximum)
        M.TB_dBScale.Change_Value(Scale - 3, True)
        Near(ScaleValues_Array(Scale), Area.AxisY.Maximum)
        ' The view box shows channel A's input, the sum box the sum of the channels on it.
        If M.CB_std_View_IoC.Checked Then Click(M.CB_std_View_IoC)
        Click(M.CB_std_View_IoC)
        If Not M.CB_std_Sum_Channels.Checked Then Click(M.CB_std_Sum_Channels)
        Pump(400)
        Assert.True(M.UC_Graph1.Chart1.Series("InputSumAmp1").Enabled And M.UC_Graph1.Chart1.Series("Sum_Channels").Enabled)
        Click(M.CB_std_View_IoC)
        Click(M.CB_std_Sum_Channels)
        Pump(400)
        Assert.False(M.UC_Graph1.Chart1.Series("InputSumAmp1").Enabled Or M.UC_Graph1.Chart1.Series("Sum_Channels").Enabled)
        ' The channel gain moves the curve axis, except with flat gain.
        Dim Y2 = Area.AxisY2.Maximum
        F.SW_Ch_Gain_Mute_Phase.P_UserC_Gain_Mute_Phase.TB_Gain.Change_Value(-60, True)
        Pump(400)
        Near(Y2 + 6, Area.AxisY2.Maximum)
        M.Menu_Utilities_Flat_Gain.PerformClick()
        Near(Area.AxisY.Maximum, Area.AxisY2.Maximum)
        M.Menu_Utilities_Flat_Gain.PerformClick()
        F.SW_Ch_Gain_Mute_Phase.P_UserC_Gain_Mute_Phase.TB_Gain.Change_Value(60, True)
        F.SW_Ch_Gain_Mute_Phase.B_Close.PerformClick()
        ' The expert menu shows the read/write choice for remote control.
        M.Menu_Utilities_ExpertMenu.PerformClick()
        Assert.Equal(M.Menu_Utilities_ExpertMenu.Checked, M.CB_std_RC_Direction.Visible)
        M.Menu_Utilities_ExpertMenu.PerformClick()
        Assert.Equal(M.Menu_Utilities_ExpertMenu.Checked, M.CB_std_RC_Direction.Visible)
        ' Inverse scroll turns the wheel round in the editor windows.
        Click(O.B_HPF_Ch_02)
        If Not Preset(0).Ch(2).Filter_Set(7).Filter_OnOff Then Click(O.B_HPFOnOff_Ch_02)
        Type_In(F.SW_Ch_HPF.P_UserC_Filter.TB_Fc, "1000")
        Dim Before = Preset(0).Ch(2).Filter_Set(7).Fc____Single
        M.Menu_Utilities_InverseScrollDirection.PerformClick()
        Raise(F.SW_Ch_HPF, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
        M.Menu_Utilities_InverseScrollDirection.PerformClick()
        Assert.True(Preset(0).Ch(2).Filter_Set(7).Fc____Single < Before)
        Click(O.B_HPFOnOff_Ch_02)
        F.SW_Ch_HPF.B_Close.PerformClick()
        ' Level speed keeps Timer1 at 100 ms.
        M.Menu_Utilities_LevelSpeed.SelectedIndex = 2
        Assert.Equal(100, M.T_Timer1_Send.Interval)
    End Sub

    ''' <summary>
    ''' Only one input feeds a channel unless multiple input routing is on; the routing changes the
    ''' sum of the channels drawn for input 1, and undo and redo step through it (J7).
    ''' </summary>
    <Fact>
    Public Sub J7_Routing_changes_the_sum_curve_and_undo_and_redo_bring_it_back()
        Program_Under_Test.Start()
        Dim M = F.RC1, O = M.UC_Overview1
        Click(O.B_Routing_Ch_02)
        Dim R = F.SW_Ch_Routing.P_UserC_Routing
        Click(R.CB_1)
        Assert.Equal(1, Preset(0).Ch(2).Routing)
        Click(R.CB_2)
        Assert.Equal(2, Preset(0).Ch(2).Routing)
        M.Menu_Utilities_MultipleInputRouting.PerformClick()
        Click(R.CB_1)
        Assert.Equal(3, Preset(0).Ch(2).Routing)
        Click(R.CB_1)
        M.Menu_Utilities_MultipleInputRouting.PerformClick()
        ' A mute of channel B and back is an undo step of its own; then the sum of the channels on input 1 in its view.
        If Preset(0).Ch(2).Channel_OnOff Then Click(O.B_ChannelOnOff_Ch_02)
        Click(O.B_ChannelOnOff_Ch_02) : Click(O.B_ChannelOnOff_Ch_02)
        Click(O.B_Delay_In_01)
        If Not M.CB_std_Sum_Channels.Checked Then Click(M.CB_std_Sum_Channels)
        Dim A_alone = dB_at("Sum_Channels", 1000)
        ' Channel B on input 1 too adds to the sum.
        Click(R.CB_1)
        Click(O.B_Delay_In_01)
        Dim A_and_B = dB_at("Sum_Channels", 1000)
        Assert.True(A_and_B > A_alone + 2)
        M.Menu2_Undo.PerformClick()
        Assert.Equal(2, Preset(0).Ch(2).Routing)
        Near(A_alone, dB_at("Sum_Channels", 1000))
        M.Menu2_Redo.PerformClick()
        Assert.Equal(1, Preset(0).Ch(2).Routing)
        Near(A_and_B, dB_at("Sum_Channels", 1000))
        Click(O.B_Routing_Ch_02) : Click(R.CB_2)
        Click(M.CB_std_Sum_Channels)
        F.SW_Ch_Routing.B_Close.PerformClick()
        F.SW_In_Delay.B_Close.PerformClick()
    End Sub

    ''' <summary>Moves the cursor onto (Hz, dB) of the graph and sends the chart a mouse move.</summary>
    Shared Sub Mouse_to(Hz As Double, dB As Double)
        Dim C = F.RC1.UC_Graph1.Chart1, A = C.ChartAreas(0)
        Cursor.Position = C.PointToScreen(New Drawing.Point(A.AxisX.ValueToPixelPosition(Hz), A.AxisY.ValueToPixelPosition(dB)))
        Raise(C, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
    End Sub

    ''' <summary>J4: links in the overview, the wheel on an overview value and a drag of an EQ point in the graph.</summary>
    <Fact>
    Public Sub J4_Links_the_wheel_and_a_drag_in_the_graph_edit_the_settings()
        Program_Under_Test.Start()
        Dim M = F.RC1, O = M.UC_Overview1
        ' A channel is in one link only: the link A-D takes A and B out of the link A+B.
        Click(O.B_LinkAB_Ch_01)
        Click(O.B_LinkAD_Ch_02)
        Assert.True(O.B_LinkAD_Ch_02.Checked And Not O.B_LinkAB_Ch_01.Checked)
        O.Element_Mouse_Enter("Ch_Gain_02", True)
        Assert.Equal(15, CInt(Global_7_LinkBits))
        Click(O.B_LinkAD_Ch_02)
        ' One wheel notch on channel C's gain in the overview raises it by 0.1 dB.
        Click(O.B_GainDB_Ch_03)
        Dim Gain = Preset(0).Ch(3).Channel__Gain
        GetType(MyButton).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(O.B_GainDB_Ch_03, {Message.Create(O.B_GainDB_Ch_03.Handle, &H20A, New IntPtr(120 << 16), IntPtr.Zero)})
        Near(Gain + 0.1, Preset(0).Ch(3).Channel__Gain)
        F.SW_Ch_Gain_Mute_Phase.B_Close.PerformClick()
        ' Input 1, EQ band 1 (60 Hz, 0 dB) on: a drag of its point to 120 Hz and +3 dB sets both.
        Click(O.B_EQ_In_01)
        If Not Preset(0).In(1).EQ_Bank_OnOff Then Click(O.B_EQOnOff_In_01)
        Dim Band = F.SW_In_EQ_Bank.P_UserC_PEQ_Bank.UC_Single_EQ(1)
        If Not Band.CB_EQ_OnOff.Checked Then Click(Band.CB_EQ_OnOff)
        Type_In(Band.TB_Fc, "60") : Type_In(Band.TB_Gain, "0")
        Pump(400)
        Mouse_to(60, 0)
        Dim Press = New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        With_Button(MouseButtons.Left, Sub()
                                           Raise(M.UC_Graph1.Chart1, "OnMouseDown", Press)
                                           Mouse_to(120, 3)
                                       End Sub)
        Raise(M.UC_Graph1.Chart1, "OnMouseUp", Press)
        Dim EQ = Preset(0).In(1).Filter_Set(1)
        Assert.InRange(EQ.Fc____Single, 115D, 125D)
        Assert.InRange(EQ.Gain__Single, 2.5D, 3.5D)
        Near(EQ.Gain__Single, dB_at("InputSumAmp1", EQ.Fc____Single))
        M.Menu2_Undo.PerformClick()
        Assert.Equal(60D, Preset(0).In(1).Filter_Set(1).Fc____Single)
        Click(Band.CB_EQ_OnOff)
        F.SW_In_EQ_Bank.B_Close.PerformClick()
    End Sub

    ''' <summary>The mouse enters an overview value and presses the right button: the copy/clear menu for that section.</summary>
    Shared Sub Right_Press(B As Control)
        Raise(B, "OnMouseEnter")
        With_Button(MouseButtons.Right, Sub() Raise(B, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
    End Sub

    <Fact>
    Public Sub J6_The_right_click_menu_copies_a_HPF_to_another_channel_and_clears_it()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1, K = F.KW_Kontext
        Click(O.B_HPF_Ch_01)
        If Not Preset(0).Ch(1).Filter_Set(7).Filter_OnOff Then Click(O.B_HPFOnOff_Ch_01)
        Type_In(F.SW_Ch_HPF.P_UserC_Filter.TB_Fc, "150")
        F.SW_Ch_HPF.B_Close.PerformClick()
        Right_Press(O.B_HPF_Ch_01)
        Assert.True(Shown_In_Header(K, Nothing))
        Assert.Equal(Dark_48_Button_Back_Enabled, K.B_Clear_Unit.BackColor)
        Assert.Equal({"Copy HPF", "Clear HPF"}, {K.B_Copy_Unit.Text, K.B_Clear_Unit.Text})
        Click(K.CB_Copy(4))
        Click(K.B_Copy_Unit)
        Assert.False(K.Visible)
        Assert.True(Preset(0).Ch(4).Filter_Set(7).Filter_OnOff)
        Assert.Equal(150D, Preset(0).Ch(4).Filter_Set(7).Fc____Single)
        Assert.Contains("150 Hz", O.B_HPF_Ch_04.My_Text)
        ' The clicked channel starts ticked for clearing.
        Right_Press(O.B_HPF_Ch_04)
        Assert.True(K.CB_Clear(4).Checked)
        Click(K.B_Clear_Unit)
        Assert.False(Preset(0).Ch(4).Filter_Set(7).Filter_OnOff)
        Assert.Equal(1000D, Preset(0).Ch(4).Filter_Set(7).Fc____Single)
        Click(O.B_HPFOnOff_Ch_01)
    End Sub

    ''' <summary>A right click on a mono box (inputs 1+2) opens the menu with nothing to copy or clear.</summary>
    <Fact>
    Public Sub J6_The_right_click_menu_of_a_mono_box_opens_with_nothing_to_copy_or_clear()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1, K = F.KW_Kontext
        Right_Press(O.CB_Mono12)
        Assert.True(K.Visible)
        Assert.False(K.B_Copy_Unit.Enabled Or K.B_Copy_IoC.Enabled Or K.B_Clear_Unit.Enabled Or K.B_Clear_Channel.Enabled)
        K.Hide()
    End Sub

    ''' <summary>Encoder volumes and mutes of a stand-in (read, mode 0): volume of input n at index 5 + 4n, mute at 46 + n.</summary>
    Shared Function Encoder(IP As String) As Byte()
        Using c As New Net.Sockets.TcpClient(IP, 13670)
            Dim b(79) As Byte
            Text.Encoding.ASCII.GetBytes("PACK").CopyTo(b, 0)
            BitConverter.GetBytes(&H7F72E0FD).CopyTo(b, 16)
            c.GetStream.Write(b, 0, 80) : c.GetStream.Read(b, 0, 80)
            Return b.Skip(15).ToArray
        End Using
    End Function

    ''' <summary>
    ''' J5 with the stand-in (model 808 with the encoder volume bit) as master: the network window
    ''' docks above the main window at its right, the generator at its left; with remote control on, the volume
    ''' window docks at its right side, its mute and volume and the master mute reach the stand-in.
    ''' </summary>
    <Fact>
    Public Sub J5_Network_generator_and_volume_windows_and_the_master_mute_with_the_stand_in()
        Program_Under_Test.Start()
        Dim M = F.RC1, N = F.W_Network
        If N.Visible Then N.B_Close.PerformClick()
        Click(M.B_Network_2)
        Assert.True(Shown_In_Header(N, "Network"))
        Assert.Equal(New Drawing.Point(M.Right - N.Width, M.Top - N.Height), N.Location)
        Dim Row = Enumerable.Range(0, G_NrOfConnectedDSCs).Last(Function(i) RENBELIX_Status(i).Ethernet.IP_RENBELIX_String = Stand_In_IP(0))
        If G_MasterRENBELIX < 0 Then GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(N.DGV_Network_List, {New DataGridViewCellEventArgs(N.DGV_Network_List.Columns("C_LAN").Index, Row)})
        Pump(1000)
        Dim IP = RENBELIX_Status(G_MasterRENBELIX).Ethernet.IP_RENBELIX_String
        N.B_Close.PerformClick()
        Assert.False(N.Visible)

        M.Menu_RENBELIX_Generator.PerformClick()
        Assert.True(Shown_In_Header(F.W_Generator, F.W_Generator.My_Form_Header_Text) And F.W_Generator.Enabled)
        Assert.Equal(New Drawing.Point(M.Left, M.Top - F.W_Generator.Height), F.W_Generator.Location)
        F.W_Generator.B_Close.PerformClick()
        Assert.False(F.W_Generator.Visible)

        If WorkingPresetModified_F Then When_Shown(Function(d) TypeOf d Is myDialog_Info, Sub(d) d.DialogResult = DialogResult.OK)
        Click(M.CB_std_RC_OnOff)
        Assert.True(G_RemoteControlOn_F)
        Try
            ' The program lays the volume window out for 1, 2 or 4 inputs and says so for the stand-in's 8.
            Dim Said As Boolean
            When_Shown(Function(d) d.Modal, Sub(d)
                                                Said = True
                                                d.Close()
                                            End Sub)
            Click(M.CB_std_RV_OnOff)
            Dim V = F.W_Volume
            Assert.True(Said)
            Assert.True(V.Visible And V.My_Form_Header_Text = "Volume [dB]" And V.B_TopMost.Visible)
            Assert.Equal(New Drawing.Point(M.Right, M.Top), V.Location)
            Click(V.CB_Mute(1))
            V.TB_Volume(1).My_dB = -10 : V.TB_Volume(1).Change_Value(0, True)
            Pump(2000)
            Assert.Equal({1, -10}, {Encoder(IP)(47), CInt(BitConverter.ToSingle(Encoder(IP), 9))})
            ' The window shows the mute the stand-in reports.
            Assert.True(V.CB_Mute(1).Checked)
            ' Master mute mutes every input of the stand-in; pressed again, none.
            For Each Muted In {1, 0}
                Click(M.CB_std_MasterMute_Volume)
                Pump(2000)
                Assert.All(Encoder(IP).Skip(47).Take(8), Sub(b) Assert.Equal(Muted, b))
                Assert.Equal(Muted = 1, V.CB_Mute(2).Checked)
            Next
            V.TB_Volume(1).My_dB = 0 : V.TB_Volume(1).Change_Value(0, True)
            Click(M.CB_std_RV_OnOff)
            Assert.False(V.Visible)
        Finally
            Click(M.CB_std_RC_OnOff)
        End Try
        Assert.False(G_RemoteControlOn_F)
    End Sub

    ''' <summary>MyForm: a drag of the header moves the window; pinned, it keeps its distance to the main window.</summary>
    <Fact>
    Public Sub J3_A_pinned_editor_moved_by_its_header_follows_the_main_window()
        Program_Under_Test.Start()
        Dim M = F.RC1, W = F.SW_Ch_Gain_Mute_Phase
        Click(M.UC_Overview1.B_GainDB_Ch_01)
        Dim Mouse = Sub(Name As String, X As Integer)
                        Cursor.Position = W.PointToScreen(New Drawing.Point(X, 5))
                        Raise(W, Name, New MouseEventArgs(MouseButtons.Left, 1, X, 5, 0))
                    End Sub
        Dim Start = W.Location
        Mouse("OnMouseDown", 10) : Mouse("OnMouseMove", 40) : Mouse("OnMouseUp", 40)
        Assert.Equal(Start.X + 30, W.Left)
        Assert.True(W.B_Pin.Visible And W.B_Pin.Bottom < W.My_Form_Header_Heigth)
        W.B_Pin.PerformClick()
        M.Left += 40 : Pump(300)
        Assert.Equal(Start.X + 70, W.Left)
        W.B_Pin.PerformClick()
        M.Left -= 40 : Pump(300)
        Assert.Equal(Start.X + 70, W.Left)
        W.B_Close.PerformClick()
    End Sub

    ''' <summary>The mouse over a channel's HPF before Timer1 has drawn its curve (the curve has no point at Fc yet).</summary>
    <Fact>
    Public Sub Pointing_at_a_filter_whose_curve_is_not_drawn_yet_is_harmless()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1
        O.SetInCh("Ch_01", True)
        If Not Preset(0).Ch(1).Filter_Set(7).Filter_OnOff Then Click(O.B_HPFOnOff_Ch_01)
        Pump(400)
        Dim Curve = F.RC1.UC_Graph1.Chart1.Series("FilterAndEQ7")
        Curve.Points.DataBindXY(New Double() {}, New Double() {})
        F.RC1.UC_Graph1.SingleEQDemandsGraph(7, False, IoC_te.e_Ch, e_FPT.Fc)
        Assert.True(Preset(0).Ch(1).Filter_Set(7).Filter_OnOff)
        ' Filter names on: the curve is drawn again and its label (name and Fc) stands at Fc.
        Dim Names = F.RC1.CB_std_Lable_Name, Was = Names.Checked
        Click(Names) : If Not Names.Checked Then Click(Names)
        Pump(400)
        Assert.EndsWith("Hz", Curve.Points(Preset(0).Ch(1).Filter_Set(7).PointFc).Label)
        If Not Was Then Click(Names)
        Click(O.B_HPFOnOff_Ch_01)
        ' The same for input 1's band 3: the pointer moves on from it to band 4 before its curve is drawn.
        Click(O.B_EQ_In_01)
        Dim Band = F.SW_In_EQ_Bank.P_UserC_PEQ_Bank.UC_Single_EQ(3)
        If Not Band.CB_EQ_OnOff.Checked Then Click(Band.CB_EQ_OnOff)
        Pump(400)
        F.RC1.UC_Graph1.Chart1.Series("InputEQ3").Points.DataBindXY(New Double() {}, New Double() {})
        F.RC1.UC_Graph1.SingleEQDemandsGraph(3, False, IoC_te.e_In, e_FPT.Fc)
        F.RC1.UC_Graph1.SingleEQDemandsGraph(4, False, IoC_te.e_In, e_FPT.Fc)
        Assert.True(Preset(0).In(1).Filter_Set(3).Filter_OnOff)
        Click(Band.CB_EQ_OnOff) : F.SW_In_EQ_Bank.B_Close.PerformClick()
    End Sub

    ''' <summary>J4: the limiter window's sliders (threshold, attack, release, Fc) change the settings that undo keeps and Timer1 sends.</summary>
    <Fact>
    Public Sub J4_Limiter_sliders_change_the_settings()
        Program_Under_Test.Start()
        Click(F.RC1.UC_Overview1.B_Limiter_Ch_01)
        Dim U = F.SW_Ch_Limiter.P_UserC_Limiter, L = U.P_Class_Limiter
        For Each TB In {U.TB_Threshold, U.TB_Attack___, U.TB_Release__, U.TB_CutOff___}
            TB.Change_Value(If(TB.Value < TB.Maximum, 1, -1), True)
        Next
        With Preset(0).Ch(1).Limiter
            Assert.Equal({L.Threshold__dB, L.Attack_____ms, L.Release____ms, L.CutOff_____Hz}, {CSng(.Threshold__dB), CSng(.Attack_____ms), CSng(.Release____ms), CSng(.CutOff_____Hz)})
        End With
        F.SW_Ch_Limiter.B_Close.PerformClick()
    End Sub

    ''' <summary>J4: the limiter window's On/Off switch shows the state it switched to.</summary>
    <Fact>
    Public Sub J4_The_limiter_switch_shows_its_new_state()
        Program_Under_Test.Start()
        Click(F.RC1.UC_Overview1.B_Limiter_Ch_01)
        Dim CB = F.SW_Ch_Limiter.P_UserC_Limiter.CB_OnOff_Ch_Limiter
        For i = 1 To 2
            Click(CB)
            Assert.Equal({CB.Checked, CB.Checked}, {Preset(0).Ch(1).Limiter.Limiter_OnOff, CB.My_Text = "On"})
        Next
        F.SW_Ch_Limiter.B_Close.PerformClick()
    End Sub

    ''' <summary>J4: the channel EQ window's arrow opens the rows of all channels below it and closes them again.</summary>
    <Fact>
    Public Sub J4_The_channel_EQ_arrow_opens_the_rows_of_all_channels()
        Program_Under_Test.Start()
        Click(F.RC1.UC_Overview1.B_EQ_Ch_01)
        Dim W = F.SW_Ch_EQ_Bank, Before = W.Size
        Try
            Click(W.PB_enhanced_View)
            Assert.Equal(New Drawing.Size(Before.Width, Before.Height + 52 * G_NrOfAvailableChannels), W.Size)
            Click(W.PB_enhanced_View)
            Assert.Equal(Before, W.Size)
        Finally
            If W_RC1_Funktionen.G_enhanced_View_F Then Click(W.PB_enhanced_View)
            W.B_Close.PerformClick()
        End Try
    End Sub

    ''' <summary>J7: after the undo history is reset (New, Open, Close Project) the first change is one step back to the reset state.</summary>
    <Fact>
    Public Sub J7_After_a_reset_the_first_change_is_one_undo_step()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1
        O.SetInCh("Ch_01", True)
        Click(O.B_ChannelOnOff_Ch_01) : Pump(300)
        Reset_Undo()
        Dim Before = Preset(0).Ch(1).Channel_OnOff
        Click(O.B_ChannelOnOff_Ch_01) : Pump(300)
        Assert.Equal(1, Undo_BackCnt)
        F.RC1.Menu2_Undo.PerformClick()
        Assert.Equal(Before, Preset(0).Ch(1).Channel_OnOff)
        Click(O.B_ChannelOnOff_Ch_01) : Pump(300)
    End Sub

    ''' <summary>At the start the graph shows no input or channel: a left or right press in it changes nothing.</summary>
    <Fact>
    Public Sub Graph_press_with_no_input_or_channel_shown_is_harmless()
        Program_Under_Test.Start()
        Dim Chart = F.RC1.UC_Graph1.Chart1
        Main_Graph_AoA.IoC = IoC_te.e_no_In_or_Ch : Main_Graph_AoA.IoCNr = IoC_Nr_te.e_IoC_Nr_nothing
        Dim Before = Preset(0).Ch(1).Channel__Gain
        For Each B In {MouseButtons.Left, MouseButtons.Right}
            With_Button(B, Sub() Raise(Chart, "OnMouseDown", New MouseEventArgs(B, 1, 100, 50, 0)))
            Raise(Chart, "OnMouseUp", New MouseEventArgs(B, 1, 100, 50, 0))
        Next
        Assert.Equal(Before, Preset(0).Ch(1).Channel__Gain)
        F.RC1.UC_Overview1.SetInCh("Ch_01", True)
    End Sub

    ''' <summary>
    ''' Class_Source (J7, inputs with a source choice): a click steps Left, Right, Left and Right, Left; the
    ''' source is in Preset(0) and undo brings the previous one back.
    ''' </summary>
    <Fact>
    Public Sub J7_The_source_of_an_input_steps_round_and_undo_brings_it_back()
        Program_Under_Test.Start()
        Dim B = F.RC1.UC_Overview1.B_Source_In_03
        Dim Seen As New List(Of Integer)
        For i = 1 To 3
            Click(B)
            Seen.Add(Preset(0).In(3).Input_Source)
        Next
        Assert.Equal(3, Seen.Distinct.Count)
        Assert.All(Seen, Sub(x) Assert.InRange(x, 1, 3))
        Assert.Equal(Seen(0) Mod 3 + 1, Seen(1))
        Click(F.RC1.UC_Overview1.B_ChannelOnOff_Ch_01) : Click(F.RC1.UC_Overview1.B_ChannelOnOff_Ch_01)
        Click(B)
        F.RC1.Menu2_Undo.PerformClick()
        Assert.Equal(Seen(2), CInt(Preset(0).In(3).Input_Source))
    End Sub

    ''' <summary>J4: a move of the gain window's slider shows the new gain in the overview's cell too.</summary>
    <Fact>
    Public Sub J4_The_gain_slider_shows_its_value_in_the_overview()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1, TB = F.SW_Ch_Gain_Mute_Phase.P_UserC_Gain_Mute_Phase.TB_Gain
        Click(O.B_GainDB_Ch_01)
        Dim Before = TB.Value
        TB.Change_Value(-103 - Before, True) : Pump(400)
        Assert.Equal("-10.3", O.B_GainDB_Ch_01.My_Text)
        TB.Change_Value(Before + 103, True)
        F.SW_Ch_Gain_Mute_Phase.B_Close.PerformClick()
    End Sub

    ''' <summary>J4: a band's type change on input 2 clamps the gain that input 2's settings hold to the new type's range, and
    ''' leaves the same band of input 1 alone.</summary>
    <Fact>
    Public Sub J4_A_type_change_on_input_2_clamps_its_own_band_not_input_1s()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1
        For Each B In {O.B_EQ_In_01, O.B_EQ_In_02}
            Click(B)
            Dim Band = F.SW_In_EQ_Bank.P_UserC_PEQ_Bank.UC_Single_EQ(3)
            If Not Band.CB_EQ_OnOff.Checked Then Click(Band.CB_EQ_OnOff)
            Band.B_Type.PerformClick() : Click(F.SW_EQ_Types.CB_B)
            Type_In(Band.TB_Gain, "10")
            ' A notch cuts only: its gain range is -100 to 0 dB.
            If B Is O.B_EQ_In_02 Then Band.B_Type.PerformClick() : Click(F.SW_EQ_Types.CB_N)
            F.SW_In_EQ_Bank.B_Close.PerformClick()
        Next
        Assert.Equal({10D, 0D}, {Preset(0).In(1).Filter_Set(3).Gain__Single, Preset(0).In(2).Filter_Set(3).Gain__Single})
        For Each B In {O.B_EQ_In_01, O.B_EQ_In_02}
            Click(B)
            Dim Band = F.SW_In_EQ_Bank.P_UserC_PEQ_Bank.UC_Single_EQ(3)
            Band.B_Type.PerformClick() : Click(F.SW_EQ_Types.CB_B)
            Type_In(Band.TB_Gain, "0") : Click(Band.CB_EQ_OnOff)
            F.SW_In_EQ_Bank.B_Close.PerformClick()
        Next
    End Sub
End Class
