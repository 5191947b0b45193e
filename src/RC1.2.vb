' Sets up and runs the main window: startup initialisation, the preset menus, reactions to power
' and session events, closing, window sizing, the view and sum checkboxes, and the New and Open
' project commands. Init__RC1 drives startup: it keeps or resets the saved settings depending on
' the RememberSettings menu check and its status argument, fills the recent-projects menu,
' registers USB with the window handle and subscribes to system events. Remove_MyHandler undoes
' those subscriptions and the menu handlers from Init__Menu, and DoClose calls it only on the path
' that shuts down. State is shared through globals such as Preset(0), Global_1_InputOrChannel,
' G_RemoteControlOn_F and G_Projectloaded_F. Global_1_InputOrChannel decides whether the
' checkboxes and sum label work on inputs or on channels.
Imports System
Imports System.IO
Imports Microsoft.Win32

Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlTypes
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Microsoft.Win32.SafeHandles

Partial Public Class RC1
    Inherits Form

    ''' <summary>
    ''' Startup setup for the form. When status is False, or RememberSettings is unchecked, saved
    ''' values are replaced by defaults. Otherwise the values already in the controls and globals
    ''' are kept.
    ''' </summary>
    Sub Init__RC1(ByVal status As Boolean)

        ' With RememberSettings unchecked the dB slider goes to position 2, and the graph set up
        ' below reads its y scale from ScaleValues_Array at that position.
        TB_dBScale.Value = IIf(Menu_Utilities_RememberSettings.Checked = True, TB_dBScale.Value, 2)
        Global_1_InputOrChannel = IIf(Menu_Utilities_RememberSettings.Checked = True, Global_1_InputOrChannel, IoC_te.e_In)

        Handle_ExpertMenu()

        ' The graph arrays are built from Preset(0) with the current scale before UC_Graph1 is
        ' initialised with them, so this call must stay ahead of UC_Graph_InitMe.
        Main_Graph_AoA.Set_All_Arrays_New(Preset(0), UC_Graph1, ScaleValues_Array(TB_dBScale.Value), IoC_te.e_no_In_or_Ch, 8, 8)
        UC_Graph1.UC_Graph_InitMe(Main_Graph_AoA)

        UC_Overview1.InitMe()

        ' The model falls back to RENBELIX_808 if settings are not remembered or status is False.
        Settings_RENBELIX_Model = IIf(Menu_Utilities_RememberSettings.Checked = False Or status = False, RENBELIX_Model_Nr_e.RENBELIX_808, Settings_RENBELIX_Model)
        ChangeModel_Set_Input_Channel_Ms_Threshold("") ' the ini's input and channel counts follow the model

        ' Counts the non-empty slots 0 to 7 of RecentProjects. The Byte starts at 0, so the count
        ' is at most 8.
        Dim Nr_of_availableRecentProjects As Byte
        For i = 0 To 7
            If RecentProjects(i) <> "" Then

                ' Each item is named after its slot, not after its place in the menu. Entries in
                ' slots 0 and 2 give "0Project" and "2Project", with no "1Project".
                Dim menuItem = New Windows.Forms.ToolStripMenuItem(RecentProjects(i))
                menuItem.Text = RecentProjects(i)
                menuItem.ForeColor = IIf(Is_Dark_Mode, Dark_220, Color.Black)
                menuItem.Name = String.Format("{0}Project", i.ToString())
                Menu_File_RecentProjects.DropDownItems.Add(menuItem)

                AddHandler menuItem.Click, New EventHandler(AddressOf Menu_RecentProjects_Click)

                Nr_of_availableRecentProjects += 1
            End If

        Next i

        ' With no recent projects the submenu is disabled instead of opening empty.
        If Nr_of_availableRecentProjects = 0 Then Menu_File_RecentProjects.Enabled = False

        ' Channels are numbered from 1 here, and Set_CB_Sum_Channels_text indexes Preset(0).Ch
        ' with G_Main_ChNr, so a 0 is moved to channel 1.
        If G_Main_ChNr = 0 Then G_Main_ChNr = 1

        ' A False status clears every view, sum and label flag, whatever RememberSettings says.
        If status = False Then
            Ini_View_All_Channels_with_same_Input = False
            Ini_View_All_Inputs = False
            Ini_View_Channels = False
            Ini_View_Inputs = False

            Ini_Sum_Inputs = False
            Ini_Sum_Channels = False

            Ini_Label_Nr = False
            Ini_Label_Name = False
        End If


        ' Stays True through the setup steps below and is cleared again once the default preset
        ' has been set up.
        DoNotDrawFilterCourves_F = True

        ' A flag survives only if it was set, RememberSettings is checked and status is True. For
        ' example, Ini_View_Channels = True with RememberSettings unchecked becomes False here.
        Ini_View_All_Inputs = Ini_View_All_Inputs And Menu_Utilities_RememberSettings.Checked And status
        Ini_View_Channels = Ini_View_Channels And Menu_Utilities_RememberSettings.Checked And status
        Ini_Sum_Channels = Ini_Sum_Channels And Menu_Utilities_RememberSettings.Checked And status
        Ini_Sum_Inputs = Ini_Sum_Inputs And Menu_Utilities_RememberSettings.Checked And status

        Ini_Label_Name = Ini_Label_Name And Menu_Utilities_RememberSettings.Checked And status

        CB_std_View_IoC.Checked = Ini_View_Channels
        CB_std_Sum_Channels.Checked = Ini_Sum_Channels
        CB_std_Lable_Name.Checked = Ini_Label_Name

        ' With RememberSettings off, the view flags end True. HandleLinkAndViewButtons below then
        ' copies the flag for the current mode onto CB_std_View_IoC, which replaces the masked
        ' value assigned just above.
        If Menu_Utilities_RememberSettings.Checked = False Then
            Ini_View_Inputs = True
            Ini_View_All_Channels_with_same_Input = True
            Ini_View_Channels = True
        End If
        ' The direction box keeps its checked state only when settings are remembered.
        CB_std_RC_Direction.Checked = CB_std_RC_Direction.Checked And Menu_Utilities_RememberSettings.Checked

        ' Runs after all view flags have their final values, because it copies them onto the
        ' checkboxes.
        HandleLinkAndViewButtons()
        Set_Do_Not_Sync_(False)

        USB_TimeOut_StartUp()
        MenuItems_forProject(False)

        ' Reading Me.Handle creates the window handle if it does not exist yet, so RegisterUSB
        ' always gets a valid handle.
        RegisterUSB(Me.Handle)


        Request_Default_Preset_0_All = True
        Init__Default_G_Project_Variables() ' the settings can be exported before any project is opened

        ' The current preset is replaced by the default only when settings are not remembered or
        ' status is False. Otherwise Preset is left as it is.
        If Menu_Utilities_RememberSettings.Checked = False Or status = False Then
            Init__Default_Preset()
        End If

        DoNotDrawFilterCourves_F = False

        TSS_PresetName.Text = ""

        SetToolTip()

        Reset_Undo()

        ' SystemEvents is static and holds these delegates, and through them this form.
        ' Remove_MyHandler must detach all three on shutdown.
        AddHandler Microsoft.Win32.SystemEvents.SessionEnding, New Microsoft.Win32.SessionEndingEventHandler(AddressOf Me.Handler_SessionEnding)
        AddHandler Microsoft.Win32.SystemEvents.SessionSwitch, AddressOf SystemEvents_SessionSwitch
        AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged

        TSS_Global_Status.Text = ""

        L_Header.Text = Header_Text

        Set_Project_Name_Text(e_Project_Name_Status.e_no_Project_open, "")

        ' Preset 0 is put onto the main graph before the window is sized.
        Preset_to_Array__fix_to_Main_Graph(0)


        'Set the Size of the Main Screen
        '   the height of the the overview-form must be set to zero. ist done here after the Preset-fkt and before the size-piece.

        UC_Overview1.Height = 0

        ' Only the height changes: the form ends 50 pixels below the Y position that Get_Y returns
        ' for UC_Graph1. The width is kept.
        Size = New Size(Width, Get_Y(UC_Graph1) + 50)

    End Sub

    ''' <summary>
    ''' Builds three submenus of 20 entries each, all labelled "-empty-" at first. Project preset
    ''' entries get mouse up, down and move handlers. RENBELIX entries get their own up and down
    ''' handlers but share the move handler with the project entries. Factory entries start hidden
    ''' and react only to clicks.
    ''' </summary>
    Sub Init__Menu()
        For i As Integer = 1 To 20
            Dim menuItem_p As MyToolStripMenuItem
            menuItem_p = New MyToolStripMenuItem()
            menuItem_p.Text = i.ToString() & ":  -empty-"
            menuItem_p.ForeColor = IIf(Is_Dark_Mode, Dark_220, Color.Black)
            ' Item names are "n:Preset", "n:RENBELIX" and "n:FP" with n from 1 to 20, so the number
            ' sits before the colon.
            menuItem_p.Name = String.Format("{0}:Preset", i.ToString())
            Menu_H_Project.DropDownItems.Add(menuItem_p)

            Dim AS_RENBELIX_Contextmenu As ToolStrip = menuItem_p.GetCurrentParent()

            AddHandler menuItem_p.MouseUp, AddressOf Menu_Project_MouseUp
            AddHandler menuItem_p.MouseDown, AddressOf Menu_Project_MouseDown
            AddHandler menuItem_p.MouseMove, AddressOf Menu_Project_RENBELIX_MouseMove

        Next

        For i As Integer = 1 To 20

            Dim menuItem As New Windows.Forms.ToolStripMenuItem(i.ToString() & "RENBELIX_Preset")
            menuItem.Text = i.ToString() & ": -empty-"

            menuItem.ForeColor = IIf(Is_Dark_Mode, Dark_220, Color.Black)
            menuItem.Name = String.Format("{0}:RENBELIX", i.ToString())

            Menu_H_RENBELIX.DropDownItems.Add(menuItem)

            AddHandler menuItem.MouseUp, AddressOf Menu_RENBELIX_MouseUp
            AddHandler menuItem.MouseDown, AddressOf Menu_RENBELIX_MouseDown
            AddHandler menuItem.MouseMove, AddressOf Menu_Project_RENBELIX_MouseMove
        Next

        For i As Integer = 1 To 20
            Dim menuItem As New Windows.Forms.ToolStripMenuItem(i.ToString() & "Factory_Preset")
            menuItem.Text = i.ToString() & ": -empty-"

            menuItem.ForeColor = IIf(Is_Dark_Mode, Dark_220, Color.Black)
            menuItem.Name = String.Format("{0}:FP", i.ToString())
            ' Factory entries are added hidden, and nothing in this method makes them visible.
            menuItem.Visible = False
            Menu_H_Factory.DropDownItems.Add(menuItem)

            AddHandler menuItem.Click, AddressOf Menu_FP_Click
        Next

    End Sub

    ''' <summary>
    ''' Detaches the handlers added in Init__RC1 and Init__Menu. A new delegate for the same method
    ''' on the same instance counts as equal, so RemoveHandler finds the one that was added.
    ''' </summary>
    Private Sub Remove_MyHandler()
        RemoveHandler Microsoft.Win32.SystemEvents.SessionEnding, New Microsoft.Win32.SessionEndingEventHandler(AddressOf Me.Handler_SessionEnding)
        RemoveHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged
        RemoveHandler Microsoft.Win32.SystemEvents.SessionSwitch, AddressOf SystemEvents_SessionSwitch


        'Projekt- und RENBELIX-Name
        For index As Integer = 1 To 20
            ' Entries are found by position: index 1 to 20 reaches positions 12 to 31 of
            ' GetItem(2). Inserting or removing entries ahead of them in that collection changes
            ' which items lose their handlers.
            RemoveHandler GetItem(2)(index + 11).MouseUp, AddressOf Menu_Project_MouseUp
            RemoveHandler GetItem(2)(index + 11).MouseDown, AddressOf Menu_Project_MouseDown
            RemoveHandler GetItem(2)(index + 11).MouseMove, AddressOf Menu_Project_RENBELIX_MouseMove
        Next index

        ' Same positional rule with an offset of 21, giving positions 22 to 41 of GetItem(3).
        For index As Integer = 1 To 20
            RemoveHandler GetItem(3)(index + 21).MouseUp, AddressOf Menu_RENBELIX_MouseUp
            RemoveHandler GetItem(3)(index + 21).MouseDown, AddressOf Menu_RENBELIX_MouseDown
            RemoveHandler GetItem(3)(index + 21).MouseMove, AddressOf Menu_Project_RENBELIX_MouseMove
        Next index

        ' Offset of 5, giving positions 6 to 25 of GetItem(4).
        For index As Integer = 1 To 20
            RemoveHandler GetItem(4)(index + 5).Click, AddressOf Menu_FP_Click
        Next index


    End Sub

    ''' <summary>
    ''' Remote control is switched off on both suspend and resume, if it is on. StatusChange and any
    ''' other mode are ignored.
    ''' </summary>
    Private Sub SystemEvents_PowerModeChanged(sender As Object, e As PowerModeChangedEventArgs)
        Select Case e.Mode
            Case (PowerModes.Resume)
                If G_RemoteControlOn_F = True Then
                    RemoteControlOff_and_Status()
                End If
            Case (PowerModes.StatusChange)

            Case (PowerModes.Suspend)
                If G_RemoteControlOn_F = True Then
                    RemoteControlOff_and_Status()
                End If

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Any session switch reason, such as lock or user change, switches remote control off if it is
    ''' on.
    ''' </summary>
    Private Sub SystemEvents_SessionSwitch(sender As Object, e As SessionSwitchEventArgs)

        If G_RemoteControlOn_F = True Then
            RemoteControlOff_and_Status()
        End If

    End Sub
    ''' <summary>
    ''' Runs when the session is about to end, so remote control is switched off before the
    ''' application is stopped.
    ''' </summary>
    Sub Handler_SessionEnding(ByVal sender As Object, ByVal e As Microsoft.Win32.SessionEndingEventArgs)

        If G_RemoteControlOn_F = True Then
            RemoteControlOff_and_Status()
        End If

    End Sub

    ''' <summary>
    ''' Offers to save a modified project first, and a Cancel stops the whole close. If GC is
    ''' visible, the main window is only hidden: GC comes to the front and any visible W_Network or
    ''' W_Generator window is docked to it. Otherwise the full shutdown runs: handlers are detached,
    ''' the bargraph flag is cleared, remote control is switched off, Timer1 is waited for and
    ''' stopped, and W_SplashScreen is closed.
    ''' </summary>
    Sub DoClose()
        Dim res As DialogResult = ProjectModified_then_SaveProject()

        If res <> DialogResult.Cancel Then
            If GC.Visible = True Then
                If res <> DialogResult.Cancel Then
                    Me.Hide()

                    GC.BringToFront()

                    If W_Network.Visible = True Then
                        W_Network.Change_Dock_Form(GC)
                    End If

                    If W_Generator.Visible = True Then
                        W_Generator.Change_Dock_Form(GC)
                    End If
                End If
            Else
                Remove_MyHandler()
                UC_Volume1.ReleaseBargraph = False
                If G_RemoteControlOn_F = True Then
                    RemoteControlOff_and_Status()
                End If

                ' Timer1 is stopped before W_SplashScreen is closed.
                Wait_Timer1_finished_and_Stop()
                W_SplashScreen.Close()
            End If
        End If

    End Sub

    Private Sub CloseB_Click(sender As Object, e As EventArgs) Handles B_Close_Main.Click

        DoClose()

    End Sub

    Private Sub Main_FormClosingx(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing


    End Sub

    ''' <summary>
    ''' Switches between normal and maximized. Before maximizing, the current size and location are
    ''' stored in Min_Size and Me_Loc so the Maximized branch can put them back.
    ''' </summary>
    Private Sub Toggle_WindowState()
        Select Case Me.WindowState

            Case FormWindowState.Normal
                Min_Size = Size
                Me_Loc = Location
                Me.WindowState = FormWindowState.Maximized

                B_Maximize_Reduce_Main.Image = My.Resources.New_Reduce_17_17

                ' Docking is switched off and its click handling is run before the box is
                ' disabled, so a maximized window never stays docked.
                If CB_std_Dock.Checked = True Then CB_std_Dock.Checked = False : CB_std_Dock_Click()
                CB_std_Dock.Enabled = False


            Case FormWindowState.Maximized
                Me.WindowState = FormWindowState.Normal
                If IsNothing(Min_Size) = False Then
                    Size = Min_Size
                    Location = Me_Loc
                End If
                B_Maximize_Reduce_Main.Image = My.Resources.New_Maximize_17_17

                ' Docking can be chosen again only once the window is back to normal size.
                CB_std_Dock.Enabled = True

        End Select


    End Sub


    ''' <summary>
    ''' One handler serves both title buttons, and sender decides the action.
    ''' </summary>
    Private Sub MinimizeB_Click(sender As Object, e As EventArgs) Handles B_Minimize_Main.Click, B_Maximize_Reduce_Main.Click

        If sender Is B_Maximize_Reduce_Main Then
            Toggle_WindowState()
        ElseIf sender Is B_Minimize_Main Then
            Me.WindowState = FormWindowState.Minimized
            ' Forms from index 2 up to Nr_Of_Handles are minimized only if their My_Dock_Form has
            ' this window's handle. Undocked forms stay as they are.
            For i As Integer = 2 To Nr_Of_Handles
                If IsNothing(My_Form(i)) = False Then
                    If IsNothing(CType(My_Form(i), MyForm).My_Dock_Form) = False Then

                        If CType(My_Form(i), MyForm).My_Dock_Form.Handle = Me.Handle Then My_Form(i).WindowState = FormWindowState.Minimized

                    End If

                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel border in Dark_Header_Color_DarkBlue around the form.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' DrawRectangle with a one-pixel pen covers width + 1 pixels. For an 800 x 600 form the
        ' rectangle is 799 x 599, so the border falls on pixels 0 to 799 and stays inside the
        ' form.
        Dim rect As Rectangle = New Rectangle(0, 0, Me.Size.Width - 1, Me.Size.Height - 1)
        Dim rect_screen As Rectangle = New Rectangle(0, 0, Windows.Forms.Screen.GetWorkingArea(Me).Width - 1, Windows.Forms.Screen.GetWorkingArea(Me).Height - 1)

        Using myPen As Pen = New Pen(Dark_Header_Color_DarkBlue)
            e.Graphics.DrawRectangle(myPen, rect)
        End Using

    End Sub

    Private Sub TB_dBScale_MouseEnter(sender As Object, e As EventArgs) Handles TB_dBScale.MouseEnter

    End Sub

    Private Sub TB_dBScale_MouseLeave(sender As Object, e As EventArgs) Handles TB_dBScale.MouseLeave

    End Sub

    ''' <summary>
    ''' The slider position is an index into ScaleValues_Array, the same lookup Init__RC1 uses. The
    ''' value found there is passed to the graph as its new y scale.
    ''' </summary>
    Private Sub TB_Gain_MeValueChanged_new(sender As Object) Handles TB_dBScale.MeValueChanged_new

        UC_Graph1.yScaleValuesChanged(ScaleValues_Array(TB_dBScale.Value))
    End Sub

    ''' <summary>
    ''' Builds the letters shown under "Ch. Sum". Channel n becomes Chr(Asc("A") + n - 1), so
    ''' channel 3 gives "C".
    ''' </summary>
    Sub Set_CB_Sum_Channels_text()
        Dim sum1_label As String = ""
        Dim sum2_label As String = ""

        Select Case Global_1_InputOrChannel
            Case IoC_te.e_In
                ' Input mode lists every channel that Is_Channel_Input_included_in_GlobalInNr
                ' reports for the main input G_Main_InNr.
                For ch_Nr As Integer = 1 To G_NrOfAvailableChannels
                    If (Is_Channel_Input_included_in_GlobalInNr(Preset(0), ch_Nr, G_Main_InNr)) Then
                        sum1_label = sum1_label & Chr(Asc("A") + ch_Nr - 1)

                    End If

                Next ch_Nr
            Case IoC_te.e_Ch
                ' Channel mode lists the channels whose Routing equals the main channel's. For
                ' example, if the main channel 2 has Routing 3 and channels 1 and 2 both have
                ' Routing 3, the result is "AB". A Routing of 0 or less gives no letters. Any
                ' other mode also leaves the label empty.
                If Preset(0).Ch(G_Main_ChNr).Routing > 0 Then
                    For ch_Nr As Integer = 1 To G_NrOfAvailableChannels
                        If Preset(0).Ch(ch_Nr).Routing = Preset(0).Ch(G_Main_ChNr).Routing Then
                            sum1_label = sum1_label & Chr(Asc("A") + ch_Nr - 1)

                        End If
                    Next ch_Nr

                End If

        End Select

        If G_RENBELIX23 Then

            ' On G_RENBELIX23 the label shows no channel letters.
            CB_std_Sum_Channels.Text = "Ch. Sum"
        Else
            ' vbCrLf puts the letters on a second line of the checkbox.
            CB_std_Sum_Channels.Text = "Ch. Sum" & vbCrLf & sum1_label
        End If

    End Sub

    ''' <summary>
    ''' Sets the text, colours and checked state of the label, view and "All" boxes for the current
    ''' mode. In input mode the view box offers channels in OliveDrab and the "All" box offers
    ''' inputs in Goldenrod; channel mode swaps them. The label box takes the colour of the current
    ''' mode. If Global_1_InputOrChannel is neither e_In nor e_Ch, nothing changes and
    ''' Do_Fire_in_View_CheckChanged keeps its previous value.
    ''' </summary>
    Sub HandleLinkAndViewButtons()
        'Aktiviert And Deaktiviert links und checkt sie richtig
        Dim sum2_label As String = ""
        Dim nr_of_IoC As Byte

        Select Case Global_1_InputOrChannel
            Case IoC_te.e_In
                CB_std_Lable_Name.My_UnChecked_BackColor = Color_Goldenrod_96
                CB_std_Lable_Name.My_Checked_BackColor = Color_Goldenrod
                CB_std_Lable_Name.Set_Color()

                'Rückwirkungsfrei checken
                Do_Fire_in_View_CheckChanged = False
                Set_CB_Sum_Channels_text()

                CB_std_View_IoC.Text = "Channels"
                CB_std_View_IoC.My_UnChecked_BackColor = Color_OliveDrab_96
                CB_std_View_IoC.My_Checked_BackColor = Color_OliveDrab
                CB_std_View_IoC.Checked = Ini_View_Channels
                CB_std_View_IoC.Set_Color()

                CB_std_View_IoC_All.Text = "All" & vbCrLf & "Inputs"
                CB_std_View_IoC_All.My_UnChecked_BackColor = Color_Goldenrod_96
                CB_std_View_IoC_All.My_Checked_BackColor = Color_Goldenrod
                CB_std_View_IoC_All.Checked = Ini_View_All_Inputs
                CB_std_View_IoC_All.Set_Color()

                'Rückwirkung schalten
                Do_Fire_in_View_CheckChanged = True

                nr_of_IoC = G_NrOfAvailableInputs
            Case IoC_te.e_Ch
                CB_std_Lable_Name.My_UnChecked_BackColor = Color_OliveDrab_96
                CB_std_Lable_Name.My_Checked_BackColor = Color_OliveDrab
                CB_std_Lable_Name.Set_Color()

                'Rückwirkungsfrei checken
                Do_Fire_in_View_CheckChanged = False

                Set_CB_Sum_Channels_text()

                CB_std_View_IoC.Text = "Input"
                CB_std_View_IoC.My_UnChecked_BackColor = Color_Goldenrod_96
                CB_std_View_IoC.My_Checked_BackColor = Color_Goldenrod
                CB_std_View_IoC.Checked = Ini_View_Inputs
                CB_std_View_IoC.Set_Color()


                CB_std_View_IoC_All.Text = "All" & vbCrLf & "Channels"
                CB_std_View_IoC_All.My_UnChecked_BackColor = Color_OliveDrab_96
                CB_std_View_IoC_All.My_Checked_BackColor = Color_OliveDrab
                CB_std_View_IoC_All.Checked = Ini_View_All_Channels_with_same_Input
                CB_std_View_IoC_All.Set_Color()

                'Rückwirkung schalten
                Do_Fire_in_View_CheckChanged = True
                nr_of_IoC = G_NrOfAvailableChannels
        End Select
    End Sub
    ''' <summary>
    ''' Updates the project menu tooltip and the RENBELIX menu title.
    ''' </summary>
    Sub Output_Menu_Items_Project_and_RENBELIX()
        Dim DSCnr As Integer = G_MasterRENBELIX

        ' The mismatch warning needs all three: a project is loaded, the project and device do not
        ' match, and a master device is known (index above -1).
        If G_Projectloaded_F = True And G_Project_and_RENBELIX_matches_F = False And G_MasterRENBELIX > -1 Then 'aktuell erkanntes RENBELIX-Model and Project-Model stimmen nicht überein
            Menu_H_Project.ToolTipText = "RENBELIX Model do not match Project" & vbCrLf & "Action: Change RENBELIX Model"
        Else
            Menu_H_Project.ToolTipText = ""
        End If

        Menu_H_RENBELIX.Text = DSCname

        ' RENBELIX_Status is read only for a real index. When no device is found, DSCnr is
        ' negative and only DSCname is shown. Otherwise the device status is added in parentheses
        ' when the device answered from its bootloader or its firmware is older than this program
        ' expects.
        If DSCnr >= 0 Then
            If RENBELIX_Status(DSCnr).Reply_from_Bootloader = True Or RENBELIX_Status(DSCnr).RENBELIX_FW_is_older_than_RC1_Version Then
                Menu_H_RENBELIX.Text += " (" & RENBELIX_Status(DSCnr).Status & ")"
            End If
        End If

    End Sub

    ''' <summary>
    ''' status enables or disables the items that need an open project. The settings import and
    ''' export items and the project menu are enabled every time, whatever status is.
    ''' </summary>
    Sub MenuItems_forProject(ByVal status As Boolean)

        Menu_File_CloseProject.Enabled = status
        Menu_File_SaveProject.Enabled = status
        Menu_File_SaveProjectAs.Enabled = status

        Menu_File_ImportPreset.Enabled = status
        Menu_File_ExportPreset.Enabled = status
        Menu_File_ExportSettings.Enabled = True 'Immer zugreifbar machen
        Menu_File_ImportSettings.Enabled = True 'Immer zugreifbar machen

        Menu_H_Project.Enabled = True

    End Sub
    ''' <summary>
    ''' Starts a new project after offering to save the current one. Only OK or No from that prompt
    ''' goes on.
    ''' </summary>
    Private Sub Menu_File_NewProject_Click(sender As Object, e As EventArgs) Handles Menu_File_NewProject.Click

        Dim erfolgt As Boolean = G_Projectloaded_F ' a cancelled New leaves an open project open
        Dim result As DialogResult

        Dim dscnr As Integer = G_MasterRENBELIX 'G_MasterRENBELIX enthält die gefundene RENBELIX. Wenn Project Model and RENBELIX-Model übereinstimmen=True dann wird kein Abfragefenster gebraucht

        Dim New_Renbelix_Model As RENBELIX_Model_Nr_e = RENBELIX_Model_Nr_e.RENBELIX_808

        G_StatusText = ""

        result = ProjectModified_then_SaveProject()

        If (result = DialogResult.OK Or result = DialogResult.No) Then
            ' If a master device is found, its model is used with no dialog and result is forced
            ' to OK. Otherwise the user picks a model from a list, with the first entry
            ' preselected.
            If dscnr >= 0 Then

                result = DialogResult.OK
                New_Renbelix_Model = RENBELIX_Status(dscnr).RENBELIX_Model_Nr
            Else
                'suchfenster aufrufen
                myDialog_SelectRENBELIX.Form_Header_Text = "New Project"

                myDialog_SelectRENBELIX.PresetNr.Items.Clear()
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX2.2STD: 2 Input / 2 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX2.2PRO: 2 Input / 2 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX2.4PRO: 2 Input / 4 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX4.4PRO: 4 Input / 4 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX.202e: 2 Input / 2 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX.404: 4 Input / 4 Channel")

                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX1.1STD: 1 Input / 1 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX1.1PRO: 1 Input / 1 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX1.2STD: 1 Input / 2 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX1.3STD: 1 Input / 3 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX1.2PRO: 1 Input / 2 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX1.4PRO: 1 Input / 4 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX2.3STD: 2 Input / 3 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX2.3PRO: 2 Input / 3 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX303: 3 Input / 3 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX306: 3 Input / 6 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX606: 6 Input / 6 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX404: 4 Input / 4 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX408: 4 Input / 8 Channel")
                myDialog_SelectRENBELIX.PresetNr.Items.Add("RENBELIX808: 8 Input / 8 Channel")

                myDialog_SelectRENBELIX.PresetNr.SelectedIndex = 0

                result = myDialog_SelectRENBELIX.ShowDialog(Me)

                ' The selected text is passed to Set_RENBELIX_Model_from_String along with
                ' New_Renbelix_Model. New_Renbelix_Model stays RENBELIX_808 unless that call
                ' changes it.
                Set_RENBELIX_Model_from_String(New_Renbelix_Model, CStr(myDialog_SelectRENBELIX.PresetNr.SelectedItem))
            End If

            If (result = DialogResult.OK) Then

                Project_RENBELIX_Model = New_Renbelix_Model
                ' Dots in the model name become underscores, so "RENBELIX2.2PRO" would give "RENBELIX2_2PRO"
                ' plus "." and the model's file extension.
                Ini_LastUsedName = Replace(Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Project_RENBELIX_Model, -1, False), ".", "_") & "." & FileExtensions(Project_RENBELIX_Model)
                ' The loaded flag is set before Init__Default_G_Project_Variables and the rest of
                ' the setup run.
                G_Projectloaded_F = True

                Init__Default_G_Project_Variables()
                Select Case result
                    Case DialogResult.OK
                        Request_Default_Preset_0_All = True

                        ' The device index is passed on even when it is negative, meaning no
                        ' device was found and the model came from the dialog.
                        SetRENBELIXModelAfterNewOrOpenProject(dscnr)

                        Set_Project_Name_Text(e_Project_Name_Status.e_Project_open, Ini_LastUsedName) 'erst wenn Master bekannt
                        UC_Overview1.My_Refresh_Overview(True) 'redraw Klicktauglich machen
                        UC_Overview1.Link_Reset_All()

                        Reset_Undo()

                        Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
                        erfolgt = True
                        G_StatusText = "New Project done"

                    Case DialogResult.Cancel

                        G_StatusText = "New Project cancelled"

                    Case DialogResult.Abort
                        G_StatusText = "New Project: Error save Project"

                End Select
            Else
                G_StatusText = "New Project cancelled"

            End If
        Else
            G_StatusText = "New Project cancelled"

        End If

        ' For example, with no project open, a cancelled dialog leaves erfolgt False, so the flag
        ' goes back to False.
        If erfolgt = False Then G_Projectloaded_F = False
        TSS_Global_Status.Text = G_StatusText


    End Sub
    ''' <summary>
    ''' Opens a project file after offering to save the current one. If no file is chosen, the
    ''' status stays "Open Project cancelled".
    ''' </summary>
    Private Sub Menu_File_OpenProject_Click(sender As Object, e As EventArgs) Handles Menu_File_OpenProject.Click
        Dim new_model As RENBELIX_Model_Nr_e
        Dim Result As DialogResult

        G_StatusText = "Open Project cancelled"

        Result = ProjectModified_then_SaveProject()

        If Result = DialogResult.OK Or Result = DialogResult.No Then
            If FileOpen() Then
                ' The project model is taken from the chosen file name.
                Set_RENBELIX_Model_from_String(new_model, OpenFileDialog1.FileName)

                Dim mRENBELIX_Model As RENBELIX_Model_Nr_e = Get_Valid_RENBELIX_Model()

                ' The last-used path and name change only if no valid model is known yet, or the
                ' known model matches the file's model. Both values are taken from
                ' G_Filename_Project.
                If mRENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined Or mRENBELIX_Model = new_model Then
                    Ini_LastUsedPath = Path.GetDirectoryName(G_Filename_Project)
                    Ini_LastUsedName = Path.GetFileName(G_Filename_Project)
                End If

                ' The project is set up before the curves are redrawn and the undo history is
                ' cleared.
                Open_Project_and_Setup()
                Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
                Reset_Undo()
            End If

        End If
        ' Whatever G_StatusText holds at this point is shown in the status bar.
        TSS_Global_Status.Text = G_StatusText

    End Sub


End Class
