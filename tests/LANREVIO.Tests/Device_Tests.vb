Imports System.Linq
Imports System.Reflection
Imports LANREVIO

''' <summary>
''' J16-J18, J28: the network window connects the two stand-ins, remote control, read and write settings,
''' and Timer1 sending what the program changes. Values the stand-in holds are asked over its own TCP port.
''' </summary>
<Collection("UI")>
Public Class Device_Tests
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms
    Const GetDCFilter = &H4D591709, GetDCNewEQ_Coe = &H4D59173C, GetLevels_Input = &H4D592721

    ''' <summary>The last row with this IP: a scan of a LAN row saved without MAC adds the device as a row.</summary>
    Shared Function Row_Of(IP As String) As Integer
        Return Enumerable.Range(0, G_NrOfConnectedDSCs).Last(Function(i) RENBELIX_Status(i).Ethernet.IP_RENBELIX_String = IP)
    End Function

    Shared Function Cell(Row As Integer, Col As String) As String
        Return F.W_Network.DGV_Network_List.Rows(Row).Cells(Col).Value
    End Function

    Shared Sub Click_Cell(Row As Integer, Col As String)
        Dim G = F.W_Network.DGV_Network_List
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {New DataGridViewCellEventArgs(G.Columns(Col).Index, Row)})
    End Sub

    Shared Sub Type_In(Row As Integer, Col As String, Text As String)
        Dim G = F.W_Network.DGV_Network_List
        G.CurrentCell = G.Rows(Row).Cells(Col)
        G.BeginEdit(True)
        G.EditingControl.Text = Text
        G.EndEdit()
    End Sub

    Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Shared Sub Pump(ms As Integer)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t : Application.DoEvents() : Threading.Thread.Sleep(10) : End While
    End Sub

    Shared Sub OK_if_Modified()
        If WorkingPresetModified_F Then When_Shown(Function(d) TypeOf d Is myDialog_Info, Sub(d) d.DialogResult = DialogResult.OK)
    End Sub

    ''' <summary>Asks a stand-in on its TCP port; index n of the result is reply byte rb n.</summary>
    Shared Function Ask(IP As String, Cmd As Integer, ParamArray qb5 As Byte()) As Byte()
        Using c As New Net.Sockets.TcpClient(IP, 13670)
            Dim b(79) As Byte
            Text.Encoding.ASCII.GetBytes("PACK").CopyTo(b, 0)
            BitConverter.GetBytes(Cmd).CopyTo(b, 16) : qb5.CopyTo(b, 20)
            c.GetStream.Write(b, 0, 80) : c.GetStream.Read(b, 0, 80)
            Return b.Skip(15).ToArray
        End Using
    End Function

    ''' <summary>Opens the network window and clicks the LAN cell of each stand-in not connected yet.</summary>
    Shared Sub Connect()
        Program_Under_Test.Start()
        F.W_Network.Show_Network(F.RC1)
        For Each IP In Stand_In_IP
            If Not RENBELIX_Status(Row_Of(IP)).LAN_isAvailable Then Click_Cell(Row_Of(IP), "C_LAN")
        Next
    End Sub

    Shared Function Master_IP() As String
        Return RENBELIX_Status(G_MasterRENBELIX).Ethernet.IP_RENBELIX_String
    End Function

    Shared Sub RC_OnOff(Write_First As Boolean)
        F.RC1.CB_std_RC_Direction.Checked = Write_First
        Assert.True(F.RC1.CB_std_RC_OnOff.Enabled)
        If Write_First Then When_Shown(Function(d) TypeOf d Is myDialog_Info, Sub(d) d.DialogResult = DialogResult.OK) Else OK_if_Modified()
        Click(F.RC1.CB_std_RC_OnOff)
        F.RC1.CB_std_RC_Direction.Checked = False
    End Sub

    <Fact>
    Public Sub J16_Both_stand_ins_connect_from_the_network_window_and_a_click_on_the_model_makes_the_master()
        Program_Under_Test.Start()
        ' The USB scan finds nothing here and goes on without a message box.
        Dim Box As String = Nothing, Until = Date.Now.AddSeconds(3)
        When_Shown(Function(d) Date.Now < Until AndAlso d.Modal, Sub(d)
                                                                     Box = d.Text : d.Close()
                                                                 End Sub)
        HID_set_Scan_Flag() : HID_rebuild_from_Scratch()
        Assert.Null(Box)
        Connect()
        For i = 0 To 1
            Dim r = Row_Of(Stand_In_IP(i))
            Assert.False(RENBELIX_Status(r).USB_isAvailable)
            Assert.True(RENBELIX_Status(r).LAN_isAvailable)
            Assert.StartsWith("RENBELIX808", Cell(r, "C_Model"))
            Assert.Equal({"Stand-in " & i + 1, CStr(i + 1)}, {Cell(r, "C_Name"), Cell(r, "C_ID")})
        Next
        Dim Old = G_MasterRENBELIX, Other = Row_Of(Stand_In_IP(If(Old = Row_Of(Stand_In_IP(0)), 1, 0)))
        OK_if_Modified()
        Click_Cell(Other, "C_Model")
        Assert.Equal(Other, G_MasterRENBELIX)
        Assert.True(RENBELIX_Status(Other).IsMaster And Not RENBELIX_Status(Old).IsMaster)
        OK_if_Modified()
        Click_Cell(Old, "C_Model")
    End Sub

    ''' <summary>
    ''' The LAN cell checks a device out and scans it again; the device keeps its row (the MAC text of the
    ''' status read matches the discovery reply). An empty name shows as "-no name-", the device keeps none.
    ''' </summary>
    <Fact>
    Public Sub J16_Name_and_ID_typed_in_the_list_are_what_the_stand_in_reports_on_the_next_scan()
        Connect()
        Dim i = If(RENBELIX_Status(Row_Of(Stand_In_IP(1))).IsMaster, 0, 1), r = Row_Of(Stand_In_IP(i)), Rows = G_NrOfConnectedDSCs
        Type_In(r, "C_Name", "Stage Right")
        Type_In(r, "C_ID", "9")
        Click_Cell(r, "C_LAN") : Assert.False(RENBELIX_Status(r).LAN_isAvailable)
        Click_Cell(r, "C_LAN")
        Assert.Equal(Rows, G_NrOfConnectedDSCs)
        Assert.Equal({"Stage Right", "9"}, {Cell(r, "C_Name"), Cell(r, "C_ID")})
        Type_In(r, "C_Name", "")
        Assert.Equal("-no name-", Cell(r, "C_Name"))
        Click_Cell(r, "C_LAN") : Click_Cell(r, "C_LAN")
        Assert.Equal("", RENBELIX_Status(r).RENBELIX_Name)
        Assert.Equal("-no name-", Cell(r, "C_Name"))
        Type_In(r, "C_Name", "Stand-in " & i + 1) : Type_In(r, "C_ID", CStr(i + 1))
    End Sub

    ''' <summary>
    ''' The PC's IP (myDialog_Network) is the one a device remembers on connecting: with another IP chosen the
    ''' device counts as connected to another RC1 and stays off line; with the IP chosen back it connects.
    ''' </summary>
    <Fact>
    Public Sub J16_A_device_bound_to_the_PC_IP_connects_only_while_that_IP_is_chosen()
        Connect()
        Dim r = Row_Of(Stand_In_IP(If(RENBELIX_Status(Row_Of(Stand_In_IP(1))).IsMaster, 0, 1))), Own = G_IP_address_string
        Click_Cell(r, "C_LAN")
        F.myDialog_Network.New_IP_Selected("127.0.0.250 - other")
        Click_Cell(r, "C_LAN")
        Assert.True(RENBELIX_Status(r).Ethernet.RENBELIX_connected_to_other_RC1 And Not RENBELIX_Status(r).LAN_isAvailable)
        F.myDialog_Network.New_IP_Selected(Own & " - own")
        Click_Cell(r, "C_LAN")
        Assert.True(RENBELIX_Status(r).LAN_isAvailable)
    End Sub

    ''' <summary>J16/J20: a new master is compared with the open project's model, which Store/Load Single Preset follow.</summary>
    <Fact>
    Public Sub J16_A_new_master_is_compared_with_the_project_model()
        Connect()
        Dim Model = Project_RENBELIX_Model, Old = G_MasterRENBELIX, Other = Row_Of(Stand_In_IP(If(Old = Row_Of(Stand_In_IP(0)), 1, 0)))
        Project_RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_404 : G_Project_and_RENBELIX_matches_F = True
        OK_if_Modified()
        Click_Cell(Other, "C_Model")
        Assert.Equal(Other, G_MasterRENBELIX)
        Assert.False(G_Project_and_RENBELIX_matches_F)
        Project_RENBELIX_Model = Model
        OK_if_Modified()
        Click_Cell(Old, "C_Model")
    End Sub

    ''' <summary>J16: a device whose connection was lost is checked out with a click on its LAN cell and connects with the next.</summary>
    <Fact>
    Public Sub J16_A_lost_connection_is_checked_out_and_connects_again()
        Connect()
        RENBELIX_Status(Row_Of(Stand_In_IP(1))).Ethernet.RC1_TCP_Client.Client.Disconnect(False)
        Click_Cell(Row_Of(Stand_In_IP(1)), "C_LAN")
        Assert.False(RENBELIX_Status(Row_Of(Stand_In_IP(1))).LAN_isAvailable)
        Click_Cell(Row_Of(Stand_In_IP(1)), "C_LAN")
        Assert.True(RENBELIX_Status(Row_Of(Stand_In_IP(1))).LAN_isAvailable)
    End Sub

    ''' <summary>J16/J28: a device that went away (Timer1's polls meet the closed connection) keeps its row when it comes back.</summary>
    <Fact>
    Public Sub J16_A_device_that_comes_back_keeps_its_row()
        Connect()
        Dim Rows = G_NrOfConnectedDSCs
        Stand_Ins(1).Kill() : Stand_Ins(1).WaitForExit()
        Pump(8000)
        Stand_Ins(1) = Start_Stand_In(Stand_In_IP(1), "808", 2, "Stand-in 2")
        Click_Cell(Row_Of(Stand_In_IP(1)), "C_LAN")
        Assert.Equal(Rows, G_NrOfConnectedDSCs)
        Assert.True(RENBELIX_Status(Row_Of(Stand_In_IP(1))).LAN_isAvailable)
    End Sub

    <Fact>
    Public Sub J17_Remote_control_on_with_read_or_write_first_and_the_level_meters_follow_the_stand_in()
        Connect()
        Dim IP = Master_IP(), m = G_MasterRENBELIX
        RC_OnOff(False)
        Assert.True(G_RemoteControlOn_F And F.RC1.UC_Volume1.ReleaseBargraph)
        Assert.Equal("Read from RENBELIX and Remote Control activated", F.RC1.TSS_Global_Status.Text)
        ' Input 3 as the meter shows it (8 bytes per input) lies between what the stand-in reports before and after.
        Dim dB = Function(v As Double) 20 * Math.Log10(v / 2147483648.0), Level_3 = Function() dB(BitConverter.ToUInt32(Ask(IP, GetLevels_Input), 17))
        Dim Before = Level_3()
        Pump(300)
        Dim Shown = dB(RENBELIX_Status(m).Bars_In_PeakFilter_Value(3)), After = Level_3()
        Assert.InRange(Shown, Math.Min(Before, After) - 1, Math.Max(Before, After) + 1)
        RC_OnOff(False)
        Assert.False(G_RemoteControlOn_F Or F.RC1.UC_Volume1.ReleaseBargraph)
        ' Write first: the stand-in takes the program's settings.
        Preset(0).Ch(3).Channel__Gain = -2.5D
        RC_OnOff(True)
        Assert.True(G_RemoteControlOn_F)
        Assert.Equal(-2.5F, BitConverter.ToSingle(Ask(IP, GetDCFilter, 2), 17))
        RC_OnOff(False)
        Assert.False(G_RemoteControlOn_F)
    End Sub

    <Fact>
    Public Sub J18_Write_settings_then_read_settings_bring_back_what_the_stand_in_holds()
        Connect()
        Preset(0).Ch(2).Channel__Gain = -4.5D
        When_Shown(Function(d) TypeOf d Is myDialog_Info, Sub(d) d.DialogResult = DialogResult.OK)
        F.RC1.Menu_RENBELIX_WriteSettings.PerformClick()
        Assert.Equal(-4.5F, BitConverter.ToSingle(Ask(Master_IP(), GetDCFilter, 1), 17))
        Preset(0).Ch(2).Channel__Gain = 0
        OK_if_Modified()
        F.RC1.Menu_RENBELIX_ReadSettings.PerformClick()
        Assert.Equal("Read Settings done", F.RC1.TSS_Global_Status.Text)
        Assert.Equal(-4.5D, Preset(0).Ch(2).Channel__Gain)
    End Sub

    <Fact>
    Public Sub J28_Timer1_sends_a_gain_and_an_EQ_band_changed_in_the_program()
        Connect()
        RC_OnOff(False)
        ' As the gain and EQ windows do it, one change per Timer1 tick: the once flag, then the value through its class.
        _Sync1_once_ = True : Main_Graph_AoA.Array_Ch_GainPhase(1).Gain_10____dB = -35
        Pump(500)
        _Sync1_once_ = True : Main_Graph_AoA.Array_In_EQ____(2).P_Class_Single_Filter(3).Gain__Single = 4.5D
        Pump(500)
        Assert.Equal(-3.5F, BitConverter.ToSingle(Ask(Master_IP(), GetDCFilter, 0), 17))
        Assert.Equal(4.5F, BitConverter.ToSingle(Ask(Master_IP(), GetDCNewEQ_Coe, 1, 0, 0, 1, 2), 13))
        RC_OnOff(False)
    End Sub

    ''' <summary>J4: with a stand-in as master the input delay editor's range is the stand-in's default delay per input
    ''' (10 ms, 343 cm); 125 cm typed in it is kept, shown in the overview and sent by Timer1.</summary>
    <Fact>
    Public Sub J4_A_delay_typed_in_the_editor_is_kept_and_reaches_the_stand_in()
        Connect()
        RC_OnOff(False)
        Dim O = F.RC1.UC_Overview1, D = F.SW_In_Delay.P_UserC_Delay, Log_Before = Stand_In_Log.Count
        Click(O.B_Delay_In_02)
        Pump(500) ' the overview has drawn what the click left pending
        Edit_Tests.Type_In(D.TB_Delay, "125")
        Pump(500)
        Assert.Equal({"max 343 cm", "125 cm"}, {D.L_Delay_and_Unit.Text, O.B_Delay_In_02.My_Text})
        Assert.Contains(Stand_In_Log.Skip(Log_Before), Function(l) l.StartsWith(Master_IP()) And l.Contains("parameter 6 In2 index 1: " & 175 / 48.0F))
        F.SW_In_Delay.B_Close.PerformClick()
        RC_OnOff(False)
    End Sub

    ''' <summary>J38: the program's TCP server (off by RC1.G_RC1_TCP_Server; started here as the network window starts it)
    ''' logs a stand-in that logs on while another connection to it sends nothing.</summary>
    <Fact>
    Public Sub J38_The_TCP_server_logs_a_device_on_while_another_connection_sends_nothing()
        Connect()
        L_TCP_Listener.Start_Stop_Main_TCP_Server_Listener_Loop(True)
        Pump(300)
        Try
            Using Silent As New Net.Sockets.TcpClient("127.0.0.1", PORT_TCP_RENBELIX_to_RC1_2), Device As New Net.Sockets.TcpClient(New Net.IPEndPoint(Net.IPAddress.Parse(Stand_In_IP(0)), 0))
                Pump(300)
                Device.Connect("127.0.0.1", PORT_TCP_RENBELIX_to_RC1_2)
                Dim b(79) As Byte
                BitConverter.GetBytes(&H11111111).CopyTo(b, 0) : Text.Encoding.ASCII.GetBytes("J38 log on      ").CopyTo(b, 16)
                Device.GetStream.Write(b, 0, 80)
                Dim t = Date.Now.AddSeconds(6)
                While Date.Now < t And Not F.W_Network.RTB_Log.Text.Contains("J38 log on         Log On") : Pump(100) : End While
                Assert.Contains("J38 log on         Log On", F.W_Network.RTB_Log.Text)
            End Using
        Finally
            Pump(1000)  ' the device's connection thread has ended before the server's threads are stopped
            L_TCP_Listener.Start_Stop_Main_TCP_Server_Listener_Loop(False)
        End Try
    End Sub
End Class
