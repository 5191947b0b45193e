Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting
Imports LANREVIO

''' <summary>
''' J3-J7 and the windows on MyForm (issue 3): the overview opens the editor windows, their edits change Preset(0)
''' and the curves UserC_Graph draws, the view and dock options, the copy/clear menu, undo and redo.
''' </summary>
<Collection("UI")>
Public Class Edit_Tests
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms

    Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Types Text into the box and presses Enter.</summary>
    Shared Sub Type_In(TB As TextBox, Text As String)
        TB.Text = Text
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(TB, {New KeyPressEventArgs(ChrW(13))})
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

    Shared Sub Near(Expected As Double, Actual As Double)
        Assert.InRange(Actual, Expected - 0.1, Expected + 0.1)
    End Sub

    Shared Function Shown_In_Header(W As MyForm, Text As String) As Boolean
        Return W.Visible And W.My_Form_Header_Text = Text And W.B_Close.Visible And W.B_Close.Bottom < W.My_Form_Header_Heigth
    End Function

    <Fact>
    Public Sub Issue3_Every_editor_window_opens_from_the_overview_with_its_header_and_closes()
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
    Public Sub Issue3_J4_The_HPF_editor_sets_the_filter_that_the_graph_draws()
        Program_Under_Test.Start()
        Dim O = F.RC1.UC_Overview1
        Click(O.B_HPF_Ch_01)
        If Not Preset(0).Ch(1).Filter_Set(7).Filter_OnOff Then Click(O.B_HPFOnOff_Ch_01)
        Type_In(F.SW_Ch_HPF.P_UserC_Filter.TB_Fc, "200")
        Assert.Equal(200D, Preset(0).Ch(1).Filter_Set(7).Fc____Single)
        Assert.InRange(dB_at("SingleChannel1", 200), -4, -2)
        Assert.True(dB_at("SingleChannel1", 50) < -30)
        Assert.Contains("200 Hz", O.B_HPF_Ch_01.My_Text)
        Click(O.B_HPFOnOff_Ch_01)
        Near(0, dB_at("SingleChannel1", 50))
        F.SW_Ch_HPF.B_Close.PerformClick()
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
        M.TB_dBScale.Value = 1
        M.TB_dBScale.Change_Value(2, True)
        Near(24, Area.AxisY.Maximum)
        M.TB_dBScale.Change_Value(-2, True)
        Near(12, Area.AxisY.Maximum)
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
        F.SW_Ch_Gain_Mute_Phase.P_UserC_Gain_Mute_Phase.TB_Gain.Change_Value(-60, True)
        Pump(400)
        Near(18, Area.AxisY2.Maximum)
        M.Menu_Utilities_Flat_Gain.PerformClick()
        Near(12, Area.AxisY2.Maximum)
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
        Dim Before = Preset(0).Ch(2).Filter_Set(7).Fc____Single
        M.Menu_Utilities_InverseScrollDirection.PerformClick()
        GetType(Control).GetMethod("OnMouseWheel", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.SW_Ch_HPF, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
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
        ' A mute of channel B and back is an undo step of its own; then channel B goes to input 1 too.
        Click(O.B_ChannelOnOff_Ch_02) : Click(O.B_ChannelOnOff_Ch_02)
        Click(R.CB_1)
        ' Channels A and B on input 1 sum to +6 dB in input 1's view.
        Click(O.B_Delay_In_01)
        If Not M.CB_std_Sum_Channels.Checked Then Click(M.CB_std_Sum_Channels)
        Near(6, dB_at("Sum_Channels", 1000))
        M.Menu2_Undo.PerformClick()
        Assert.Equal(2, Preset(0).Ch(2).Routing)
        Near(0, dB_at("Sum_Channels", 1000))
        M.Menu2_Redo.PerformClick()
        Assert.Equal(1, Preset(0).Ch(2).Routing)
        Near(6, dB_at("Sum_Channels", 1000))
        Click(O.B_Routing_Ch_02) : Click(R.CB_2)
        Click(M.CB_std_Sum_Channels)
        F.SW_Ch_Routing.B_Close.PerformClick()
        F.SW_In_Delay.B_Close.PerformClick()
    End Sub
    ''' <summary>Moves the cursor onto (Hz, dB) of the graph and sends the chart a mouse move.</summary>
    Shared Sub Mouse_to(Hz As Double, dB As Double)
        Dim C = F.RC1.UC_Graph1.Chart1, A = C.ChartAreas(0)
        Cursor.Position = C.PointToScreen(New Drawing.Point(A.AxisX.ValueToPixelPosition(Hz), A.AxisY.ValueToPixelPosition(dB)))
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)})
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
        With_Button(MouseButtons.Left, Sub()
                                           GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M.UC_Graph1.Chart1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                                           Mouse_to(120, 3)
                                       End Sub)
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M.UC_Graph1.Chart1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.InRange(Preset(0).In(1).Filter_Set(1).Fc____Single, 115, 125)
        Dim EQ = Preset(0).In(1).Filter_Set(1)
        Assert.InRange(EQ.Gain__Single, 2.5D, 3.5D)
        Near(EQ.Gain__Single, dB_at("InputSumAmp1", EQ.Fc____Single))
        M.Menu2_Undo.PerformClick()
        Assert.Equal(60D, Preset(0).In(1).Filter_Set(1).Fc____Single)
        Click(Band.CB_EQ_OnOff)
        F.SW_In_EQ_Bank.B_Close.PerformClick()
    End Sub
    ''' <summary>A right press on an overview value opens the copy/clear menu for that section.</summary>
    Shared Sub Right_Press(B As Control)
        With_Button(MouseButtons.Right, Sub() GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(B, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)}))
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
End Class
