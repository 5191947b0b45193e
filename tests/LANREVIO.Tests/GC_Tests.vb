Imports LANREVIO
Imports System.Reflection

''' <summary>
''' J29-J37: the group control window (GC), reached through the Group Control edition (set here behind the
''' licence check), with the two device stand-ins as members of group 1. What the stand-ins hold is asked
''' over their own TCP frames; device values a test changes are set back, the stand-ins stay connected.
''' </summary>
<Collection("UI")>
Public Class GC_Tests
    ''' <summary>
    ''' Shared view of the application's default form instances, so every helper and test works on
    ''' the same RC1, GC and dialog objects; whatever one test leaves in them is what the next one
    ''' finds, which is why each test ends with Close_GC.
    ''' </summary>
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms

    ''' <summary>GC opened from the main menu with a new group (unsaved changes of an earlier one dropped).</summary>
    Shared Sub Open_New_Group()
        Program_Under_Test.Start()
        ' The edition flag is set directly, as J27 does for the Manufacturer edition, so the Group
        ' Control menu entry can open GC without any licence key being entered.
        F.RC1.G_Group_Control_Edition_F = True
        F.RC1.Menu_Go_to_Group_Control.PerformClick()
        ' Group control goes off first, so nothing done while the new group is built is sent to
        ' member devices.
        Set_Group_Control_OnOff(RC_OnOff_e._off)
        ' A protection left by an earlier test is cleared before the New click below.
        If G_Protected Then G_Protected = False
        ' Answers are queued before the click that shows the dialog: with unsaved volumina or
        ' setup changes, New asks, and No drops those changes.
        If G_Modified_Group_Volumina Or G_Modified_Group_Setup Then Answer(Of myDialog_Info)(Sub(d) d.No.PerformClick())
        ' The text filter makes this answer fit only the Info dialog that asks "Do you want", so
        ' it is not spent on some other Info message shown first.
        If G_Modified_Group_Control Then Answer(Of myDialog_Info)(Sub(d) d.No.PerformClick(), Function(d) d.TB_Info.Text.Contains("Do you want"))
        F.GC.TS_New_Group_Control.PerformClick()
    End Sub

    ''' <summary>Leaves GC as a test found it: group control off, window closed (the stand-ins stay connected).</summary>
    Shared Sub Close_GC()
        ' Switched off before the window closes, so no member device keeps receiving group values
        ' after the test.
        Set_Group_Control_OnOff(RC_OnOff_e._off)
        G_Protected = False
        ' All three modified flags are cleared so the close click below has no unsaved group,
        ' volumina or setup changes to ask about.
        W_Group_Control_File.Set_Group_Modified(False)
        Set_G_Modified_Group_Volumina(False, Nothing) : Set_G_Modified_Group_Setup(False, Nothing)
        F.GC.B_Close_Group.PerformClick()
        ' The edition flag is cleared after the window is closed; the next test starts with the
        ' edition off unless it sets the flag itself.
        F.RC1.G_Group_Control_Edition_F = False
    End Sub

    ''' <summary>Connects the stand-ins as a user does: network window, click of each row's LAN cell.</summary>
    Shared Sub Connect()
        ' Opening the network window from GC fills DGV_Network_List, which the loop below walks
        ' row by row.
        F.GC.TS_Network.PerformClick()
        ' Each row is mapped to its device number; only rows whose IP is in Stand_In_IP and whose
        ' LAN is not yet available get a click on cell 18, so a second call to Connect clicks
        ' nothing.
        For r = 0 To F.W_Network.DGV_Network_List.Rows.Count - 1
            Dim N = Get_RENBELIXNr_from_RowNr(r)
            If Stand_In_IP.Contains(RENBELIX_Status(N).Ethernet.IP_RENBELIX_String) And Not RENBELIX_Status(N).LAN_isAvailable Then Cell_Click(F.W_Network.DGV_Network_List, 18, r)
        Next
    End Sub

    ''' <summary>Group 1 gets both stand-ins as members, input 1 (with channel A) of each selected.</summary>
    Shared Sub Add_Both_Members()
        Connect()
        ' Row 0 is group 1; selecting it decides which group B_Add_Member fills.
        Select_Row(F.GC.DGV_Group_List, 0)
        Answer(Of myDialog_Select_Group_Member)(Sub(d)
                                                    Dim Last As Boolean
                                                    Do
                                                        ' The count is read before the click, so the click
                                                        ' on the final entry still happens; the loop ends
                                                        ' only because each click takes the clicked entry
                                                        ' out of the list, and it would not end otherwise.
                                                        Last = d.LB_Availble_DSCs.Items.Count = 1
                                                        Click(d.LB_Availble_DSCs)
                                                    Loop Until Last
                                                End Sub)
        ' The member dialog is answered by the handler queued above, which picks every offered
        ' device.
        F.GC.B_Add_Member.PerformClick()
        For r = 0 To F.GC.DGV_Member_List.Rows.Count - 1
            ' For each member row, the cell of column C_Member_In_01 is clicked, selecting input 1
            ' of that device.
            Cell_Click(F.GC.DGV_Member_List, F.GC.DGV_Member_List.Columns("C_Member_In_01").Index, r)
        Next
    End Sub

    ''' <summary>B_Add_Control with the element picked in the dialog; returns the new element.</summary>
    Shared Function Add_Control(Item As String) As Group_Control_Base
        ' The picker dialog is answered with Item selected; Item must be an entry the dialog
        ' offers, or no element of that name is added.
        Answer(Of myDialog_Select_Group_Member)(Sub(d)
                                                    d.LB_Availble_DSCs.SelectedItem = Item
                                                    Click(d.LB_Availble_DSCs)
                                                End Sub)
        F.GC.B_Add_Control.PerformClick()
        ' G_Container tells which view is active, so the new element is looked for in the Volumina
        ' container or the Setup one.
        Dim C = If(G_Container = Container_e.Volumina, F.GC.GC_Container_Volumina, F.GC.GC_Container_Setup).Controls
        ' Relies on the new element being the last Group_Control_Base in that container's
        ' Controls.
        Return C.OfType(Of Group_Control_Base).Last
    End Function

    Shared Sub File_Dialog(Path As String)
        ' The file dialog is matched by its runtime type name; its editable ComboBox (the one
        ' whose style is not DropDownList) gets the path, and the first button labelled Save or
        ' Open confirms it.
        When_Shown(Function(d) d.GetType.Name = "DialogForm", Sub(d)
                                                                  d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = Path
                                                                  d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                                                              End Sub)
    End Sub

    ''' <summary>
    ''' Is_It narrows the match when several dialogs of type T can appear, as with Info messages
    ''' told apart by their text.
    ''' </summary>
    Shared Sub Answer(Of T As Form)(Act As Action(Of T), Optional Is_It As Func(Of T, Boolean) = Nothing)
        When_Shown(Function(d) TypeOf d Is T AndAlso (Is_It Is Nothing OrElse Is_It(CType(d, T))), Sub(d)
                                                                                                         ' A failing action is written to the console and its
                                                                                                         ' dialog closed, so a broken answer cannot leave a
                                                                                                         ' modal dialog open and stall the test.
                                                                                                         Try
                                                                                                             Act(CType(d, T))
                                                                                                         Catch ex As Exception
                                                                                                             Console.WriteLine("IN DIALOG: " & ex.ToString) : d.Close()
                                                                                                         End Try
                                                                                                     End Sub)
    End Sub

    Shared Sub Click(c As Control)
        ' Raising Click through the protected OnClick works for any control, including the ListBox
        ' and CheckBox controls used here, which have no PerformClick.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Shared Sub Cell_Click(G As DataGridView, Col As Integer, Row As Integer)
        ' Raises CellClick for the given column and row the way a mouse click on that cell would,
        ' without any layout or hit testing.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {New DataGridViewCellEventArgs(Col, Row)})
    End Sub

    ''' <summary>
    ''' Mono keeps the pointer state (Control.MouseButtons / MousePosition) in XplatUIX11; this sets it as a
    ''' real press and move would, for the handlers that read it.
    ''' </summary>
    Shared Sub Mouse(Buttons As MouseButtons, Optional At As Drawing.Point = Nothing)
        Dim X11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        ' Writing the static MouseState field makes Control.MouseButtons report Buttons to the
        ' handlers that read it afterwards.
        X11.GetField("MouseState", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Buttons)
        ' Point has no null, so Nothing is the point (0, 0): the cursor cannot be moved to (0, 0)
        ' with this helper, and a call without At leaves it where it is.
        If At <> Nothing Then Cursor.Position = At
    End Sub

    ''' <summary>A raw mouse message (0x201 left down, 0x200 move with the left button, 0x202 up) to C.</summary>
    Shared Sub Message(C As Control, Msg As Integer)
        ' The wParam is 1 (left button down) for the down and move messages and 0 for the up
        ' message; lParam is zero, so handlers that need a position take it from the cursor set by
        ' Mouse.
        Dim M = Windows.Forms.Message.Create(C.Handle, Msg, New IntPtr(If(Msg = &H202, 0, 1)), IntPtr.Zero)
        ' WndProc is called on the control's own type, so its handling of these messages runs as
        ' for a real mouse message.
        C.GetType.GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {M})
    End Sub

    Shared Sub Mouse_Event(C As Control, Name As String)
        ' The event args carry the button state set by Mouse and a position of (0, 0); only
        ' handlers that read the cursor or Control.MouseButtons see where the pointer went.
        GetType(Control).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {New MouseEventArgs(Control.MouseButtons, 1, 0, 0, 0)})
    End Sub

    ''' <summary>A mouse click that selects row Row of a list.</summary>
    Shared Sub Select_Row(G As DataGridView, Row As Integer)
        ' The left button counts as pressed while the row is selected, so handlers that check
        ' Control.MouseButtons take the change as a user's click; it is released afterwards.
        Mouse(MouseButtons.Left)
        ' The current cell goes to the first column whose name ends with "Name"; the grid must
        ' have such a column, or First throws.
        G.CurrentCell = G.Rows(Row).Cells(G.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Name.EndsWith("Name")).Index)
        G.Rows(Row).Selected = True
        Mouse(MouseButtons.None)
    End Sub

    Shared Sub Pump(ms As Integer)
        Dim t = Date.Now.AddMilliseconds(ms)
        ' Waits ms milliseconds while still handling window messages and timers every 10 ms, so
        ' asynchronous sends to the devices get done before the next assertion.
        While Date.Now < t : Application.DoEvents() : Threading.Thread.Sleep(10) : End While
    End Sub

    ''' <summary>Asks stand-in Dev over its own TCP frame protocol; returns the reply, payload from index 1.</summary>
    Shared Function Ask(Dev As Integer, Command As Integer, ParamArray qb5 As Byte()) As Byte()
        ' One new TCP connection per request, closed by the Using block when the reply has been
        ' read.
        Using c As New Net.Sockets.TcpClient(Stand_In_IP(Dev), 13670)
            Dim o(79) As Byte, r(79) As Byte, got = 0
            ' An 80 byte frame: the text "PACK" padded with spaces to 16 bytes, then the command
            ' as a 32-bit integer at offset 16 and the parameter bytes from offset 20; more than
            ' 60 parameter bytes make CopyTo throw.
            Text.Encoding.ASCII.GetBytes("PACK            ").CopyTo(o, 0)
            BitConverter.GetBytes(Command).CopyTo(o, 16) : qb5.CopyTo(o, 20)
            c.GetStream().Write(o, 0, 80)
            ' Read may return fewer bytes than asked, so reading goes on until all 80 reply bytes
            ' are in.
            While got < 80 : got += c.GetStream().Read(r, got, 80 - got) : End While
            ' The first 15 reply bytes are dropped, so index 0 of the result is reply byte 15 and
            ' a payload offset k here is reply byte 15 + k.
            Return r.Skip(15).ToArray
        End Using
    End Function

    ''' <summary>Volume the stand-in holds for input 1 (encoder volume read, mode 0).</summary>
    Shared Function Volume_In_1(Dev As Integer) As Single
        ' Sends the single parameter byte 0 and reads a Single from result offset 9, that is reply
        ' bytes 24 to 27.
        Return BitConverter.ToSingle(Ask(Dev, &H7F72E0FD, 0), 9)
    End Function

    <Fact>
    Public Sub J29_GC_opens_from_the_main_menu_and_its_close_button_hides_it()
        Open_New_Group()
        Assert.True(F.GC.Visible)
        Close_GC()
        Assert.False(F.GC.Visible)
        Assert.True(F.RC1.Visible)
    End Sub

    <Fact>
    Public Sub J29_Start_with_group_control_is_mirrored_to_the_main_menu_and_kept_in_the_ini()
        Open_New_Group()
        ' Turning this option on hides RC1 and checks the matching main menu entry.
        F.GC.TS_Start_With_Group_Control.PerformClick()
        Assert.True(F.RC1.Menu_Utilities_Start_With_Group_Control.Checked)
        Assert.False(F.RC1.Visible)
        SaveIni_XML()
        ' The ini text is read while the option is on; the click below turns it off again and
        ' shows RC1.
        Dim Ini = IO.File.ReadAllText(IO.Path.Combine(Settings_Folder, "RENBELIX_RC", "RENBELIX_RC_14.XML"))
        F.GC.TS_Start_With_Group_Control.PerformClick()
        Assert.True(F.RC1.Visible)
        Assert.Contains("Start_With=""True""", Ini)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J30_A_group_saved_as_gpl_is_cleared_by_New_and_comes_back_on_Open()
        Open_New_Group()
        Add_Control("Input Volume")
        Dim P = IO.Path.Combine(Settings_Folder, "J30.gpl")
        File_Dialog(P)
        ' Save as saves to the path queued by File_Dialog, which then becomes the group's file for
        ' the plain Save below.
        F.GC.TS_Save_Group_Control_as.PerformClick()
        Assert.True(IO.File.Exists(P))
        Add_Control("Fader Speed")
        F.GC.TS_Save_Group_Control.PerformClick()       ' Save: the same file, no dialog
        Open_New_Group()
        ' After New, the Volumina container holds no group elements, so what follows can only come
        ' from the file.
        Assert.Empty(F.GC.GC_Container_Volumina.Controls.OfType(Of Group_Control_Base))
        File_Dialog(P)
        F.GC.TS_Open_Group_Control.PerformClick()
        ' Type names are sorted so the check does not depend on the order the elements are in.
        Assert.Equal({"Group_Control_In_Volume", "Group_Control_Volume_Speed"}, F.GC.GC_Container_Volumina.Controls.OfType(Of Group_Control_Base).Select(Function(c) c.GetType.Name).OrderBy(Function(n) n))
        Assert.Equal("J30.gpl", F.GC.L_Group_Name.Text)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J30_A_failed_Open_leaves_GC_unprotected_and_the_file_forgotten()
        Open_New_Group()
        Dim P = IO.Path.Combine(Settings_Folder, "J30_bad.gpl")
        IO.File.WriteAllText(P, "not a group file")
        ' A preset name set before the Open; a failed Open must clear it.
        G_Group_Volumina_Name(2) = "Quiet" ' a preset of the group open before
        ' The error message is closed by its window title, so the test goes on after the failed
        ' load.
        When_Shown(Function(d) d.Text = "ERROR", Sub(d) d.Close())
        File_Dialog(P)
        F.GC.TS_Open_Group_Control.PerformClick()
        Assert.True(F.GC.TS_File.Visible And F.GC.B_Add_Control.Visible)
        Assert.False(F.GC.TS_Save_Group_Control.Enabled)
        ' Appending "" turns Nothing into "", so the check passes whether the name was cleared to
        ' Nothing or to an empty string.
        Assert.Equal("", G_Group_Volumina_Name(2) & "")
        SaveIni_XML()
        ' The failed file's path must not be written into the ini.
        Assert.DoesNotContain(P, IO.File.ReadAllText(IO.Path.Combine(Settings_Folder, "RENBELIX_RC", "RENBELIX_RC_14.XML")))
        Close_GC()
    End Sub

    ''' <summary>J30: a member whose unit was swapped for one with the same ID and name (another MAC in the file) is that unit on Open.</summary>
    <Fact>
    Public Sub J30_A_member_whose_MAC_is_not_on_the_network_is_found_by_its_ID_and_name()
        Open_New_Group()
        Add_Both_Members()
        Dim N = Get_RENBELIXNr_from_MemberNr(0), MAC = CStr(F.GC.DGV_Member_List.Rows(0).Cells("C_Member_MAC_Short").Value)
        Dim P = IO.Path.Combine(Settings_Folder, "J30_swapped.gpl")
        File_Dialog(P)
        F.GC.TS_Save_Group_Control_as.PerformClick()
        ' The saved MAC of member 0 is replaced in the file's text, and the file is written back
        ' as UTF-16.
        IO.File.WriteAllText(P, IO.File.ReadAllText(P).Replace("RENBELIX_MAC=""" & MAC & """", "RENBELIX_MAC=""1:23:45"""), Text.Encoding.Unicode)
        Open_New_Group()
        File_Dialog(P)
        F.GC.TS_Open_Group_Control.PerformClick()
        Assert.Equal("1:23:45", F.GC.DGV_Member_List.Rows(0).Cells("C_Member_MAC_Short").Value)
        ' Row 0 of the device list is the same device number as before the change, found without
        ' its MAC.
        Assert.Equal(N, CInt(F.GC.DGV_RENBELIX_List.Rows(0).Cells("C_RENBELIX_List_Nr").Value))
        Close_GC()
    End Sub

    <Fact>
    Public Sub J31_Members_are_added_removed_and_replaced()
        Open_New_Group()
        Add_Both_Members()
        Assert.Equal(2, F.GC.DGV_Member_List.Rows.Count)
        Assert.Equal(2, F.GC.DGV_RENBELIX_List.Rows.Count)
        Assert.Equal("2", F.GC.DGV_Group_List.Rows(0).Cells("C_Group_Members").Value.ToString)
        Select_Row(F.GC.DGV_Member_List, 1)
        F.GC.B_Remove_Member.PerformClick()
        ' Single fails unless exactly one member is left.
        Assert.Equal("Stand-in 1", F.GC.DGV_Member_List.Rows.Cast(Of DataGridViewRow).Single.Cells("C_Member_Name").Value)
        Select_Row(F.GC.DGV_RENBELIX_List, 0)
        Answer(Of myDialog_Select_Group_Member)(Sub(d)
                                                    d.LB_Availble_DSCs.SelectedItem = d.LB_Availble_DSCs.Items.Cast(Of String).First(Function(x) x.StartsWith("2: Stand-in 2"))
                                                    Click(d.LB_Availble_DSCs)
                                                End Sub)
        ' The confirmation that mentions "replaced" is answered with OK before the Replace click
        ' shows it.
        Answer(Of myDialog_Info)(Sub(d) d.OK.PerformClick(), Function(d) d.TB_Info.Text.Contains("replaced"))
        F.GC.B_Replace_RENBELIX.PerformClick()
        Assert.Equal("Stand-in 2", F.GC.DGV_Member_List.Rows(0).Cells("C_Member_Name").Value)
        Assert.Equal("Stand-in 2", F.GC.DGV_RENBELIX_List.Rows(0).Cells("C_RENBELIX_List_Name").Value)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J31_After_Remove_Member_nothing_stays_selected()
        Open_New_Group()
        Add_Both_Members()
        Select_Row(F.GC.DGV_Member_List, 0)
        F.GC.B_Remove_Member.PerformClick()
        ' The first click removes the selected member; the second must remove nothing, because no
        ' row stays selected.
        F.GC.B_Remove_Member.PerformClick()
        Assert.Equal("Stand-in 2", F.GC.DGV_Member_List.Rows.Cast(Of DataGridViewRow).Single.Cells("C_Member_Name").Value)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J32_Controls_are_added_once_per_group_moved_resized_and_removed()
        Open_New_Group()
        Dim V = Add_Control("Input Volume")
        Add_Control("Fader Speed")
        Dim Offered As List(Of String) = Nothing
        Answer(Of myDialog_Select_Group_Member)(Sub(d)
                                                    Offered = d.LB_Availble_DSCs.Items.Cast(Of String).ToList
                                                    ' Setting DialogResult on a modal form closes it, so
                                                    ' the offered list is only read and nothing is
                                                    ' added.
                                                    d.DialogResult = DialogResult.Cancel
                                                End Sub)
        F.GC.B_Add_Control.PerformClick()
        Assert.DoesNotContain("Input Volume", Offered)
        Assert.Contains("User Label", Offered)
        ' Drag the element body 63 px right and 45 px down (a 10 px grid), then its size handle (Volume: height only).
        Dim L0 = V.Location, S0 = V.Size
        Mouse(MouseButtons.Left, New Drawing.Point(500, 500)) : Message(V, &H201)
        Mouse(MouseButtons.Left, New Drawing.Point(563, 545)) : Message(V, &H200)
        Mouse(MouseButtons.None, New Drawing.Point(563, 545)) : Message(V, &H202)
        Assert.Equal(New Drawing.Point(((L0.X + 63) \ 10) * 10, ((L0.Y + 45) \ 10) * 10), V.Location)
        Dim PB = V.Controls("PB_Size")
        Mouse(MouseButtons.Left, New Drawing.Point(500, 500)) : Mouse_Event(PB, "OnMouseDown")
        Mouse(MouseButtons.Left, New Drawing.Point(540, 560)) : Mouse_Event(PB, "OnMouseMove")
        Mouse(MouseButtons.None)
        ' A 60 px drag on the handle: with S0.Height = 205 the height is 265, rounded down to 260
        ' and then 5 added, 265; the width stays the same.
        Assert.Equal(New Drawing.Size(S0.Width, ((S0.Height + 60) \ 10) * 10 + 5), V.Size)
        CType(V.Controls("B_Close"), Button).PerformClick()
        Assert.Single(F.GC.GC_Container_Volumina.Controls.OfType(Of Group_Control_Base))
        F.GC.B_Remove_all_Controls.PerformClick()
        Assert.Empty(F.GC.GC_Container_Volumina.Controls.OfType(Of Group_Control_Base))
        Close_GC()
    End Sub

    <Fact>
    Public Sub J33_Setup_and_Volumina_views_the_configuration_area_and_the_selected_group()
        Open_New_Group()
        Dim V1 = Add_Control("Input Volume")
        ' Selecting group list row 1 puts the next element into group 2.
        Select_Row(F.GC.DGV_Group_List, 1)
        Dim V2 = Add_Control("Input Volume")
        Click(F.GC.CB_Setup)
        Assert.True(F.GC.GC_Container_Setup.Visible And F.GC.GC_Container_Volumina.Visible And F.GC.GC_Container_Separator.Visible)
        Assert.Equal("Store Setup", F.GC.B_Store_Preset.Text)
        Click(F.GC.CB_Volumina)
        ' Hiding Volumina while Setup is shown hides the separator as well.
        Assert.False(F.GC.GC_Container_Volumina.Visible Or F.GC.GC_Container_Separator.Visible)
        Click(F.GC.CB_Volumina) : Click(F.GC.CB_Setup)
        Assert.Equal("Store Volumina", F.GC.B_Store_Preset.Text)
        Dim W = F.GC.Width
        Click(F.GC.CB_Configuration)
        Assert.False(F.GC.DGV_Member_List.Visible)
        ' Hiding the configuration area makes the window narrower.
        Assert.True(F.GC.Width < W)
        Click(F.GC.CB_Configuration)
        Assert.True(F.GC.DGV_Member_List.Visible)
        Click(F.GC.CB_Show_selected_Groups)
        ' With only selected groups shown, group 1's element is hidden and the element of the
        ' selected group 2 stays visible.
        Assert.False(V1.Visible)
        Assert.True(V2.Visible)
        Click(F.GC.CB_Show_selected_Groups)
        Assert.True(V1.Visible)
        Close_GC()
    End Sub

    ''' <summary>B_Store_Preset / B_Load_Preset with preset Nr picked in the list (and named, when storing).</summary>
    Shared Sub Preset(B As Control, Nr As Integer, Optional Name As String = Nothing)
        Answer(Of myDialog_Select_Group_Member)(Sub(d)
                                                    ' Preset numbers count from 1 and list indexes from
                                                    ' 0, so preset Nr is index Nr - 1.
                                                    d.LB_Availble_DSCs.SelectedIndex = Nr - 1
                                                    Click(d.LB_Availble_DSCs)
                                                End Sub)
        ' The rename dialog is answered only when a Name is given, that is, for a store.
        If Name IsNot Nothing Then Answer(Of myDialog_RenameRENBELIXPreset)(Sub(d)
                                                                               d.NewPresetName.Text = Name
                                                                               d.OK.PerformClick()
                                                                           End Sub)
        CType(B, Button).PerformClick()
    End Sub

    <Fact>
    Public Sub J34_A_stored_volumina_preset_gives_its_volume_back_by_Load_and_by_quick_access()
        Open_New_Group()
        Add_Both_Members()
        Dim V = CType(Add_Control("Input Volume"), Group_Control_In_Volume)
        Dim Q = Add_Control("Quick Access")
        ' With group control on, volume changes and preset loads are sent to the member devices.
        Click(F.GC.CB_std_GC_OnOff)
        V.TB_Volume.Change_Value(-10, True)
        Preset(F.GC.B_Store_Preset, 2, "Quiet")
        Assert.Equal("2: Quiet", F.GC.L_Group_V_P_Name.Text)
        V.TB_Volume.Change_Value(8, True)
        ' Loading preset 2 must undo the +8 step, giving back the stored -5 dB in the window and
        ' on the devices.
        Preset(F.GC.B_Load_Preset, 2)
        Pump(500)
        Assert.Equal(-5.0F, V.TB_Volume.My_dB)
        Assert.Equal(-5.0F, Volume_In_1(1))
        V.TB_Volume.Change_Value(8, True)
        Pump(500)
        ' The first Quick Access button brings the stored volume back a second time, checked here
        ' on device 0.
        Click(Q.Controls("But01"))
        Pump(500)
        Assert.Equal(-5.0F, Volume_In_1(0))
        ' The +10 step undoes the -10 one, so the devices get back the volume they had before.
        V.TB_Volume.Change_Value(10, True) : Pump(500)
        Close_GC()
    End Sub

    ''' <summary>Store Volumina for another number, cancelled, leaves the active preset as it was.</summary>
    <Fact>
    Public Sub J34_A_cancelled_Store_Volumina_keeps_the_active_preset()
        Open_New_Group()
        Dim V = CType(Add_Control("Input Volume"), Group_Control_In_Volume)
        Preset(F.GC.B_Store_Preset, 2, "Quiet")
        ' Queued after the first store has taken its rename answer, this Cancel answers the store
        ' for preset 3, which Preset below starts without a name.
        Answer(Of myDialog_RenameRENBELIXPreset)(Sub(d) d.Cancle.PerformClick())
        Preset(F.GC.B_Store_Preset, 3)
        V.TB_Volume.Change_Value(-10, True)
        ' The asterisk marks preset 2 as still active but changed; the cancelled store did not
        ' make preset 3 active.
        Assert.Equal("2: Quiet *", F.GC.L_Group_V_P_Name.Text)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J34_The_active_volumina_preset_of_a_saved_group_comes_back_on_Open()
        Open_New_Group()
        CType(Add_Control("Input Volume"), Group_Control_In_Volume).TB_Volume.Change_Value(-10, True)
        Preset(F.GC.B_Store_Preset, 2, "Quiet")
        Dim P = IO.Path.Combine(Settings_Folder, "J34.gpl")
        File_Dialog(P)
        F.GC.TS_Save_Group_Control_as.PerformClick()
        Open_New_Group()
        File_Dialog(P)
        F.GC.TS_Open_Group_Control.PerformClick()
        Assert.Equal("2: Quiet", F.GC.L_Group_V_P_Name.Text)
        Assert.Equal(-5.0F, F.GC.GC_Container_Volumina.Controls.OfType(Of Group_Control_In_Volume).Single.TB_Volume.My_dB)
        Close_GC()
    End Sub

    ''' <summary>Setup 11 stored with group control on, then loaded: the members make it their power-on preset.</summary>
    <Fact>
    Public Sub J34_A_setup_loaded_with_group_control_on_reaches_the_members()
        ' Command codes for the devices' TCP frames, used with Ask below.
        Const GetDCPresetName = &H4D59170D, SetDCPresetNr = &H4D591713
        Open_New_Group()
        Add_Both_Members()
        ' The devices' replies are saved so that their presets and names can be written back at
        ' the end.
        Dim Was = {Ask(0, GetDCPresetName, 0), Ask(1, GetDCPresetName, 0)}
        Click(F.GC.CB_Setup)
        Click(F.GC.CB_std_GC_OnOff)
        Preset(F.GC.B_Store_Preset, 11, "Show")
        ' Setting the power-on preset to 0 on each device means the later check on 11 can only
        ' pass if the load set it.
        For Dev = 0 To 1 : Ask(Dev, SetDCPresetNr, 0) : Next      ' power-on preset no longer 11
        Preset(F.GC.B_Load_Preset, 11)
        For Dev = 0 To 1
            ' Reply byte 21 holds the power-on preset number.
            Assert.Equal(CByte(11), Ask(Dev, GetDCPresetName, 0)(21))
            Ask(Dev, &H4D591780, 0, 0, 0, &H55, 11) : Ask(Dev, SetDCPresetNr, Was(Dev)(21), Was(Dev)(22))   ' the stand-ins as before: U11 gone, power-on preset and name back
            ' The saved name goes back as a 0 byte followed by bytes 1 to 12 of the saved reply.
            Ask(Dev, &H4D59170E, {CByte(0)}.Concat(Was(Dev).Skip(1).Take(12)).ToArray)
        Next
        Click(F.GC.CB_Setup)
        Close_GC()
    End Sub

    ''' <summary>The stand-in's password as GetStatus shows it ("" when none is requested).</summary>
    Shared Function Password(Dev As Integer) As String
        Dim r = Ask(Dev, &HB54FAFD7, 0)
        ' Bit 0 of result byte 59 tells whether a password is requested; the four ASCII bytes at
        ' 55 are then the password.
        Return If((r(59) And 1) = 1, Text.Encoding.ASCII.GetString(r, 55, 4), "")
    End Function

    Shared Sub Unprotect(PIN As String)
        Answer(Of myDialog_Password_Verify)(Sub(d)
                                                d.Password1.Text = PIN
                                                d.OK.PerformClick()
                                            End Sub)
        ' While protected, TS_Protect asks for the PIN through the verify dialog answered above.
        F.GC.TS_Protect.PerformClick()
    End Sub

    <Fact>
    Public Sub J36_Protect_pushes_the_PIN_to_the_members_and_a_wrong_PIN_does_not_unprotect()
        Open_New_Group()
        Add_Both_Members()
        Answer(Of myDialog_Password_Group_Protect)(Sub(d)
                                                       d.Password1.Text = "1234"
                                                       d.OK.PerformClick()
                                                   End Sub)
        File_Dialog(IO.Path.Combine(Settings_Folder, "J36.gpl"))
        ' Protecting needs a PIN and the group file path, so both answers are queued before the
        ' click.
        F.GC.TS_Protect.PerformClick()
        Assert.True(G_Protected)
        Assert.False(F.GC.B_Add_Control.Visible)
        Assert.Equal("1234", Password(0))
        Assert.Equal("1234", Password(1))
        ' The Info dialog with "Wrong Password" is answered, so the wrong PIN below leaves the
        ' group protected.
        Answer(Of myDialog_Info)(Sub(d) d.OK.PerformClick(), Function(d) d.TB_Info.Text.Contains("Wrong Password"))
        Unprotect("4321")
        Assert.True(G_Protected)
        Unprotect("1234")
        Assert.False(G_Protected)
        Assert.Equal("", Password(0))
        ' The file keeps the protection and its PIN (encrypted): opened again, it is protected with 1234.
        Answer(Of myDialog_Info)(Sub(d) d.No.PerformClick(), Function(d) d.TB_Info.Text.Contains("Do you want"))
        File_Dialog(IO.Path.Combine(Settings_Folder, "J36.gpl"))
        F.GC.TS_Open_Group_Control.PerformClick()
        Assert.True(G_Protected)
        Assert.Equal("1234", Password(1))
        Unprotect("1234")
        Assert.False(G_Protected)
        F.GC.TS_Start_With_Group_Control.PerformClick()
        Close_GC()
    End Sub

    <Fact>
    Public Sub J37_Layers_show_their_groups_and_the_overview_stores_names_to_the_members()
        Open_New_Group()
        Add_Both_Members()
        Dim V1 = Add_Control("Input Volume")
        Select_Row(F.GC.DGV_Group_List, 1)
        Dim V2 = Add_Control("Input Volume")
        F.GC.TS_Use_Layers.PerformClick()
        Dim Col = F.GC.DGV_Group_List.Columns("C_Group_Layer")
        Assert.True(Col.Visible)
        ' Setting the value and then raising CellEndEdit gives the same handling as a user
        ' finishing the edit of that cell.
        F.GC.DGV_Group_List.Rows(1).Cells(Col.Index).Value = "2"
        GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.GC.DGV_Group_List, {New DataGridViewCellEventArgs(Col.Index, 1)})
        ' The typed "2" is written back as "Layer 2".
        Assert.Equal("Layer 2", F.GC.DGV_Group_List.Rows(1).Cells(Col.Index).Value)
        Assert.True(V1.Visible And Not V2.Visible)
        ' RB_Layer(1) is the second layer button, so only group 2's element shows.
        RB_Layer(1).PerformClick()
        Assert.True(V2.Visible And Not V1.Visible)
        F.GC.TS_Use_Layers.PerformClick()
        Assert.True(V1.Visible And V2.Visible)
        F.GC.TS_Show_Overview.PerformClick()
        Pump(300)
        Assert.True(F.W_Group_Overview.Visible)
        ' Member 0's first input name is what the overview shows in one of its text boxes, which
        ' is how the box is found.
        Dim Name = RENBELIX_Status(Get_RENBELIXNr_from_MemberNr(0)).Names_Input(0)
        Dim Box = F.W_Group_Overview.Controls.OfType(Of TextBox).First(Function(t) t.Text = Name)
        Box.Text = "Lectern"
        F.W_Group_Overview.B_Store_Names.PerformClick()
        ' Reads the name back from device 0; "Lectern" is 7 UTF-8 bytes, taken from result offset
        ' 2.
        Assert.Equal("Lectern", Text.Encoding.UTF8.GetString(Ask(0, &H7567330D, 2, 1, 0), 2, 7))
        ' The old name is stored back so the device keeps the name it had.
        Box.Text = Name : F.W_Group_Overview.B_Store_Names.PerformClick()
        F.GC.TS_Show_Overview.PerformClick()
        Close_GC()
    End Sub

    <Fact>
    Public Sub J37_A_layer_text_that_names_no_layer_gives_the_cell_back_its_layer()
        Open_New_Group()
        Add_Control("Input Volume")
        Select_Row(F.GC.DGV_Group_List, 1)
        Add_Control("Input Volume")
        F.GC.TS_Use_Layers.PerformClick()
        Dim Col = F.GC.DGV_Group_List.Columns("C_Group_Layer")
        Dim End_Edit = GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance)
        F.GC.DGV_Group_List.Rows(1).Cells(Col.Index).Value = "2"
        End_Edit.Invoke(F.GC.DGV_Group_List, {New DataGridViewCellEventArgs(Col.Index, 1)})
        ' The cell is made current first, so the next end of edit runs as for a user who entered
        ' it.
        F.GC.DGV_Group_List.CurrentCell = F.GC.DGV_Group_List.Rows(1).Cells(Col.Index)   ' the user enters the cell
        F.GC.DGV_Group_List.Rows(1).Cells(Col.Index).Value = "Stage"
        End_Edit.Invoke(F.GC.DGV_Group_List, {New DataGridViewCellEventArgs(Col.Index, 1)})
        ' "Stage" names no layer, so the cell goes back to "Layer 2".
        Assert.Equal("Layer 2", F.GC.DGV_Group_List.Rows(1).Cells(Col.Index).Value)
        F.GC.TS_Use_Layers.PerformClick()
        Close_GC()
    End Sub

    <Fact>
    Public Sub J32_The_wheel_turned_down_on_a_fade_time_of_0_leaves_0()
        Open_New_Group()
        Dim S = CType(Add_Control("Fader Speed"), Group_Control_Volume_Speed)
        S.L_Volume_Speed.Text = "0"
        ' WM_MOUSEWHEEL with -120, one notch, times G_Scroll_Direction shifted into the high word
        ' of wParam, which is where the wheel delta goes.
        Dim M = Windows.Forms.Message.Create(S.Handle, &H20A, New IntPtr((-120 * G_Scroll_Direction) << 16), IntPtr.Zero)
        S.GetType.GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(S, {M})
        Assert.Equal("0", S.L_Volume_Speed.Text)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J35_Group_control_stays_off_without_member_devices()
        Open_New_Group()
        ' Switching on with no members shows an Info message; it is answered before the click.
        Answer(Of myDialog_Info)(Sub(d) d.OK.PerformClick(), Function(d) d.TB_Info.Text.Contains("No DSCs for Group Control"))
        Click(F.GC.CB_std_GC_OnOff)
        Assert.Equal(RC_OnOff_e._off, G_Group_Control_OnOff)
        Close_GC()
    End Sub

    <Fact>
    Public Sub J35_With_group_control_on_a_moved_volume_and_gain_reach_both_members()
        Open_New_Group()
        Add_Both_Members()
        Dim V = CType(Add_Control("Input Volume"), Group_Control_In_Volume)
        Click(F.GC.CB_Setup)
        Dim G = Add_Control("Channel Gain/Phase/OnOff").Controls.OfType(Of UserC_Gain_Mute_Phase).Single
        ' Only log lines written after this count are checked, so earlier tests' lines cannot
        ' count.
        Dim Log_Before = Stand_In_Log.Count
        Click(F.GC.CB_std_GC_OnOff)
        Assert.Equal(RC_OnOff_e._on, G_Group_Control_OnOff)
        ' For each IP in Stand_In_IP, a new log line must begin with that IP and a space and
        ' contain "group control on".
        Assert.All(Stand_In_IP, Sub(IP) Assert.Contains(Stand_In_Log.Skip(Log_Before), Function(l) l.StartsWith(IP & " ") And l.Contains("group control on")))
        V.TB_Volume.Change_Value(-10, True)
        G.TB_Gain.Change_Value(30, True)
        Pump(500)
        For Dev = 0 To 1
            Assert.Equal(-5.0F, Volume_In_1(Dev))
            ' Channel A gain is read as a Single at result offset 17; the 30 step move must give
            ' 3.0 there.
            Assert.Equal(3.0F, BitConverter.ToSingle(Ask(Dev, &H4D591709, 0), 17))    ' channel A gain
        Next
        ' Both moves are stepped back so the devices keep their earlier volume and gain.
        V.TB_Volume.Change_Value(10, True) : G.TB_Gain.Change_Value(-30, True) : Pump(500)   ' the stand-ins as before
        Click(F.GC.CB_Setup)
        Close_GC()
    End Sub
End Class
