' Runs the group-control window: its file commands, its borderless window behaviour and the
' connection check for each member row. New and Open both clear members, containers and presets
' and then rebuild the RENBELIX and member lists. Open reloads from the chosen file and, if
' loading fails, falls back to the same empty state as New. Save and Save As share one
' prompt-then-write path through Save_or_SaveAs_Group and File_Save_Group. Because the form has no
' border, WndProc supplies dragging, double-click maximize and edge resizing, and CreateParams
' sets aeroEnabled, which the WM_NCPAINT handling reads later.
Partial Public Class GC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by CheckAeroEnabled each time CreateParams is read, so it is current before WndProc
    ''' handles WM_NCPAINT.
    ''' </summary>
    Private aeroEnabled As Boolean


    ''' <summary>
    ''' Size and location saved just before maximizing, so Toggle_WindowState can restore the window
    ''' to where it was.
    ''' </summary>
    Private Min_Size As Size
    Private Me_Loc As Point


#Region "Handles New Open Save Save_as"

    ''' <summary>
    ''' Continues only when Check_Group_modified returns True, and then resets the window to an
    ''' empty, unsaved group.
    ''' </summary>
    Private Sub TS_New_Group_Click(sender As Object, e As EventArgs) Handles TS_New_Group_Control.Click
        Dim result As Boolean

        result = W_Group_Control_File.Check_Group_modified()
        If result = True Then


            Call A_Group_Protection.Handle_Protected_after_New()


            Dim tmp As Object
            tmp = DGV_Group_List.CurrentCell.Value

            DGV_Group_List.CancelEdit()

            W_Group_Control_File.Set_FileName_Group("")
            Call DGV_Group_Names_Fill_Rows()

            Call A_Layer.Init_Layer__after_Menu_New_Group_Clicked()

            Call W_Group_Control_Funktionen.Remove_all_Members()
            Call Print_Text_B_Add_Member()

            Call W_Group_Control_Presets.Init_Presets()
            Call Set_W_Group_Control_TS_Status_Text("New Group Control")

            ' With no file name set there is nothing to save to, so only Save As stays available.
            TS_Save_Group_Control.Enabled = False ' Neu
            TS_Save_Group_Control_as.Enabled = True

            ' -1 means no row of the RENBELIX list is selected.
            W_Group_Control_Funktionen.G_RowNr_Selected_RENBELIX_List = -1

            ' Both containers are emptied and their modified flags cleared, so the new group does
            ' not start out marked as changed.
            Call Remove_all_Controls_from_Container(Container_e.Setup)
            Call Remove_all_Controls_from_Container(Container_e.Volumina)
            Call Set_G_Modified_Group_Volumina(False, Nothing)
            Call Set_G_Modified_Group_Setup(False, Nothing)

            Call Set_Group_Setup_State(e_Group_Setup_State.Preset_List_in_GroupControl_changed__async_with_RENBELIX)


            ' An empty argument is passed to invalidate the stored preset CRCs, so later
            ' verification does not compare against the previous group's presets.
            Call Group_Presets__Invalidate_CRCs("")

            Call DGV_Lists__Size_and_Location()

            Call DGV_Group_List__Select_full_Row(0) ' This must be called after init Presets because it will call set preset

            DGV_RENBELIX_List.CurrentCell = Nothing
            DGV_Member_List.CurrentCell = Nothing
            Call Rebuild_RENBELIX_List_from_Scratch()
            Call W_Group_Overview.Refresh_SW_Group_Overview(True, False)

            ' The group password goes back to its default and the last project file is forgotten,
            ' so a later save or open starts fresh.
            G_Password_Group = "0000"

            G_Last_Project_File = ""

        End If
    End Sub

    ''' <summary>
    ''' Members, containers, preset CRCs and the stored maximum container sizes are cleared before
    ''' File_Open_Group reads FN, so nothing from the previous group survives the load.
    ''' </summary>
    Private Sub File_Open(FN As String)
        G_Last_Project_File = FN

        DGV_Group_List.CancelEdit()
        W_Group_Control_File.Set_FileName_Group(FN)
        Call W_Group_Control_Funktionen.Remove_all_Members()
        Call DGV_Group_Names_Fill_Rows()
        Call Remove_all_Controls_from_Container(Container_e.Setup)
        Call Remove_all_Controls_from_Container(Container_e.Volumina)

        Call Group_Presets__Invalidate_CRCs("")
        G_Volumina_max_w = 0
        G_Volumina_max_h = 0
        G_Setup_max_w = 0
        G_Setup_max_h = 0

        Dim retval As Boolean
        ' Only the size and modified-flag resets below, or on a failure the unlock as after New and
        ' forgetting the file, depend on retval; every other step runs even when loading fails.
        retval = File_Open_Group()
        ' Member routing and connection states are checked again against the loaded data before
        ' the lists are rebuilt and resized.
        Call Routing__Validate_all_Member_IoC_selections()
        Call Check_Members_List(-1)
        Call Rebuild_RENBELIX_List_from_Scratch()
        Call DGV_Lists__Size_and_Location()

        Call Group_Setup__Analyze_G_Group_MaxMS_In()


        Call Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Make_me_visible)
        Call Handler_Execute_Setup_Command(G_Controls_Command_e.e_Make_me_visible)
        If retval = True Then
            Call Set_W_Group_Control_Size_after_File_Open()
            Call Set_Group_Modified(False)
            Call Set_G_Modified_Group_Volumina(False, Nothing)
            Call Set_G_Modified_Group_Setup(False, Nothing)

            Call Set_Group_Setup_State(e_Group_Setup_State.Preset_List_in_GroupControl_changed__async_with_RENBELIX)
        Else
            ' On failure both option flags are cleared and the window is unlocked as after New,
            ' with default presets and no file name, so a half-loaded file is never kept as the
            ' current one.
            CB_disable_File_Open_Checked = False
            CB_disable_Element_reposition_Checked = False
            Call Handle_Protected_after_New()
            Call W_Group_Control_Presets.Init_Presets()
            G_Last_Project_File = ""
            W_Group_Control_File.Set_FileName_Group("")
        End If

        ' From here on, both success and failure share the steps: collect presets, load the
        ' current volumina and setup preset, and send them to RENBELIX.
        Call Call_Members_Changed()

        Call Collect_Group_Presets(0, 0, True)
        Call Load_Group_Volumina(G_Group_Volumina_Nr)
        Call Load_Group_Preset(G_Group_Setup_Preset_Nr)

        Call Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)

        Call DGV_Group_List__Select_full_Row(0)
        DGV_RENBELIX_List.CurrentCell = Nothing
        DGV_Member_List.CurrentCell = Nothing
        Call Handle_Layers()
        Call Handle_Protected_after_Open()

        Call Handle_Container(Nothing, False, G_Container)
        Call Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Set_Quick_Access_Preset_Names)

        Call W_Group_Overview.Refresh_SW_Group_Overview(False, False)

        ' Verify_all_Presets decides whether the presets are marked as possibly out of date after
        ' the load.
        Dim res As Boolean = Verify_all_Presets()
        Call Set_G_GC_Presets_Potential_not_up_to_Date(res)

    End Sub

    ''' <summary>
    ''' The dialog opens only when Check_Group_modified returns True; the status line is refreshed
    ''' either way.
    ''' </summary>
    Private Sub TS_Open_Group_Click(sender As Object, e As EventArgs) Handles TS_Open_Group_Control.Click
        Dim result As Boolean
        result = Check_Group_modified()
        If result = True Then


            ' Falls back to the root of drive C when no last used path is stored in the ini
            ' settings.
            RC1.OpenFileDialog1.InitialDirectory = IIf(Ini_LastUsedPath <> "", Ini_LastUsedPath, "C:\")
            RC1.OpenFileDialog1.FileName = G_Filename_Group
            RC1.OpenFileDialog1.Filter = " Group (*.gpl)|*.gpl"

            Dim result2 As DialogResult
            result2 = RC1.OpenFileDialog1.ShowDialog()
            If result2 = DialogResult.OK Then
                Call File_Open(RC1.OpenFileDialog1.FileName)
            Else
                G_Group_Status_Text = "Open Group cancelled"

            End If

        End If
        ' Shows G_Group_Status_Text, which is set to the cancel message when the dialog is
        ' dismissed.
        Call Set_W_Group_Control_TS_Status_Text(G_Group_Status_Text)

    End Sub

    ''' <summary>
    ''' Asks first only when Setup or Volumina changed; res2 starts as No, so an unmodified group
    ''' goes straight to saving.
    ''' </summary>
    Private Sub TS_Save_Group_Click(sender As Object, e As EventArgs) Handles TS_Save_Group_Control.Click
        Dim result As Boolean
        Dim res2 As DialogResult = DialogResult.No

        If G_Modified_Group_Volumina Or G_Modified_Group_Setup Then
            res2 = myDialog_Info.MyMsgBox("Store latest changes of Setup/Volumina?", MsgBoxStyle.YesNoCancel, "Group Setup/Volumina modified", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        End If

        ' Only No, or no prompt at all, goes on to save; Yes and Cancel leave the handler without
        ' writing anything.
        If res2 = DialogResult.No Then
            Dim result2 As DialogResult = Save_or_SaveAs_Group(W_RC1_Funktionen.SaveStyle.Save)

            If result2 = DialogResult.OK Then
                result = File_Save_Group()
            End If

            ' result stays False unless Save_or_SaveAs_Group returned OK and File_Save_Group
            ' succeeded, so the modified flags are cleared only after a real write.
            If result = True Then
                Call Set_Group_Modified(False)
                Call Set_G_Modified_Group_Volumina(False, Nothing)
                Call Set_G_Modified_Group_Setup(False, Nothing)
                Call Set_W_Group_Control_L_Group_Volumina_Name_Text(W_Group_Control_Funktionen.G_Container)
            End If


            ' An Abort from Save_or_SaveAs_Group shows the stored error message instead of the
            ' normal status text.
            Call Set_W_Group_Control_TS_Status_Text(IIf(result2 = DialogResult.Abort, G_Group_Error_Message, G_Group_Status_Text))
            Call W_Group_Setup_Funktionen.Debug_Print_Name_and_CRC_P()

        End If


    End Sub
    ''' <summary>
    ''' Same path as Save but with the SaveAs style, and it returns whether the file was actually
    ''' written; False when the prompt was answered Yes or Cancel or the save failed.
    ''' </summary>
    Public Function Group__TS_Save_Group_as() As Boolean
        Dim result As Boolean
        Dim res2 As DialogResult = DialogResult.No

        If G_Modified_Group_Volumina Or G_Modified_Group_Setup Then
            res2 = myDialog_Info.MyMsgBox("Store latest changes of Setup/Volumina?", MsgBoxStyle.YesNoCancel, "Group Setup/Volumina modified", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        End If

        If res2 = DialogResult.No Then
            Dim result2 As DialogResult = Save_or_SaveAs_Group(W_RC1_Funktionen.SaveStyle.SaveAs)

            If result2 = DialogResult.OK Then
                result = File_Save_Group()
            End If

            If result = True Then
                Call Set_Group_Modified(False)
                Call Set_G_Modified_Group_Volumina(False, Nothing)
                Call Set_G_Modified_Group_Setup(False, Nothing)
                Call Set_W_Group_Control_L_Group_Volumina_Name_Text(W_Group_Control_Funktionen.G_Container)
            End If


            Call Set_W_Group_Control_TS_Status_Text(IIf(result2 = DialogResult.Abort, G_Group_Error_Message, G_Group_Status_Text))

        End If

        Return result
    End Function

    Private Sub TS_Save_Group_as_Click(sender As Object, e As EventArgs) Handles TS_Save_Group_Control_as.Click

        Dim result As Boolean = Group__TS_Save_Group_as()


    End Sub
#End Region

#Region "Bottom Line"

    Private Sub CloseB_Click(sender As Object, e As EventArgs) Handles B_Close_Group.Click

        Call DoClose()

    End Sub


    ''' <summary>
    ''' Minimizing also minimizes every RC1 form from index 2 up to Nr_Of_Handles that is docked to
    ''' this window, matched by window handle; the other button toggles maximized and normal.
    ''' </summary>
    Private Sub Minimize_Click(sender As Object, e As EventArgs) Handles B_Minimize_Group.Click, B_Maximize_Reduce_Group.Click
        If sender Is B_Minimize_Group Then

            Me.WindowState = FormWindowState.Minimized

            For i = 2 To RC1.Nr_Of_Handles

                If IsNothing(RC1.My_Form(i)) = False Then


                    Dim myf As MyForm = RC1.My_Form(i)

                    If IsNothing(myf.My_Dock_Form) = False Then

                        If myf.My_Dock_Form.Handle = Me.Handle Then
                            RC1.My_Form(i).WindowState = FormWindowState.Minimized
                        End If
                    End If

                End If
            Next
        ElseIf sender Is B_Maximize_Reduce_Group Then
            Toggle_WindowState()
        End If
    End Sub
#End Region

#Region "Form = No Border → additional code"


    ''' <summary>
    ''' Reading CreateParams also refreshes aeroEnabled. Without desktop composition the class style
    ''' bit CS_DROPSHADOW is added, so the borderless form still casts a shadow.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            CheckAeroEnabled()

            Dim cp As CreateParams = MyBase.CreateParams
            cp.Style = cp.Style Or &H20000 'Adds the WS_MINIMIZEBOX To The Form = allow move and resize
            If Not aeroEnabled Then
                cp.ClassStyle = cp.ClassStyle Or &H20000

                Return cp
            Else
                Return cp
            End If
        End Get
    End Property
    ''' <summary>
    ''' Saves size and location before maximizing and restores them when returning to normal; a
    ''' minimized window is left as it is.
    ''' </summary>
    Private Sub Toggle_WindowState()

        Select Case Me.WindowState
            Case FormWindowState.Maximized
                Me.WindowState = FormWindowState.Normal
                If IsNothing(Min_Size) = False Then
                    Me.Size = Min_Size
                    Me.Location = Me_Loc
                End If

                B_Maximize_Reduce_Group.Image = My.Resources.New_Maximize_17_17

            Case FormWindowState.Normal
                Min_Size = Me.Size
                Me_Loc = Me.Location
                Me.WindowState = FormWindowState.Maximized
                B_Maximize_Reduce_Group.Image = My.Resources.New_Reduce_17_17
        End Select

    End Sub
    ''' <summary>
    ''' Cursor offset from the form's top-left corner at the last left click in Normal state; zero
    ''' means no drag.
    ''' </summary>
    Dim OffSet As Point
    ''' <summary>
    ''' Gives the borderless form its frame behaviour. Handled hit-test cases return early with
    ''' their result and skip MyBase.WndProc; all other messages still reach the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        Select Case m.Msg
            ' On WM_NCPAINT with composition on, non-client rendering is enabled and the DWM frame
            ' is extended one pixel into the top, which lets DWM draw the shadow around the
            ' borderless window.
            Case &H85
                Dim drv As Integer = 2
                If aeroEnabled Then
                    NativeMethods.DwmSetWindowAttribute(Handle, 2, drv, 4)
                    Dim mar As New NativeStructs.MARGINS With {.bottomHeight = 0, .leftWidth = 0, .rightWidth = 0, .topHeight = 1}
                    NativeMethods.DwmExtendFrameIntoClientArea(Handle, mar)
                End If
            Case &H20A 'WM_MOUSEWHEEL
                Dim h As Integer = 1
            Case &H203 'WM_LBUTTONDBLCLK
                Call Toggle_WindowState()

            Case &H201 'WM_LBUTTONDOWN

                If Me.WindowState = FormWindowState.Normal Then

                    ' Example: form at (100,50) and cursor at (130,60) give an offset of (30,10);
                    ' a later move to (200,90) places the form at (170,80).
                    OffSet = New Point(MousePosition.X - Me.Location.X, MousePosition.Y - Me.Location.Y)
                Else

                    ' Nothing gives (0,0), which the mouse-move case treats as no drag, so a
                    ' maximized window cannot be dragged.
                    OffSet = Nothing
                End If
            Case &H84 'WM_NCHITTEST

                ' Each 16-bit word of LParam is shifted left and then arithmetically right by 16
                ' to sign-extend it, so screen coordinates left of or above the primary monitor
                ' come out negative; for example a low word of &HFFF6 becomes -10.
                Dim pos As New Point((CInt(m.LParam.ToInt64() And &HFFFFL) << 16) >> 16, (CInt((m.LParam.ToInt64() >> 16) And &HFFFFL) << 16) >> 16)
                pos = PointToClient(pos)

                Dim t, l, b, r, corner As Boolean

                ' Hit zones are 6 pixels wide along each edge, plus a 25 by 25 pixel grip in the
                ' bottom-right corner.
                t = (pos.Y < ClientRectangle.Y + 6)
                l = (pos.X < ClientRectangle.X + 6)
                r = (pos.X > Width - 6)
                b = (pos.Y > Height - 6)
                corner = (pos.Y > Height - 25 And pos.X > Width - 25)

                ' Corners are tested before edges, and the returned values are the Win32 hit-test
                ' codes (10 HTLEFT through 17 HTBOTTOMRIGHT). Example: at 800 by 600, point
                ' (790,590) hits the corner and returns 17, (3,300) returns 10, and a point inside
                ' no zone falls through to the base handler.
                If corner Then m.Result = CType(17, IntPtr) : Exit Sub
                If t And l Then m.Result = CType(13, IntPtr) : Exit Sub
                If t And r Then m.Result = CType(14, IntPtr) : Exit Sub
                If b And l Then m.Result = CType(16, IntPtr) : Exit Sub
                If b And r Then m.Result = CType(17, IntPtr) : Exit Sub
                If l Then m.Result = CType(10, IntPtr) : Exit Sub
                If t Then m.Result = CType(12, IntPtr) : Exit Sub
                If r Then m.Result = CType(11, IntPtr) : Exit Sub
                If b Then m.Result = CType(15, IntPtr) : Exit Sub
            Case &H200 And m.WParam.ToInt32() = 1 'WM_MOUSEMOVE

                If Me.WindowState = FormWindowState.Normal And OffSet <> New Point(0, 0) Then
                    Me.Location = New Point(MousePosition.X - OffSet.X, MousePosition.Y - OffSet.Y)
                End If
        End Select
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Composition is queried only where DWM can exist; a value of 1 from DwmIsCompositionEnabled
    ''' means it is on.
    ''' </summary>
    Private Sub CheckAeroEnabled()
        ' DWM exists only on Windows from version 6 on; DwmIsCompositionEnabled is not available on
        ' earlier or other systems.
        If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6 Then
            Dim enabled As Integer = 0
            NativeMethods.DwmIsCompositionEnabled(enabled)
            aeroEnabled = (enabled = 1)
        Else
            aeroEnabled = False
        End If

    End Sub

    ''' <summary>
    ''' Draws a one-pixel frame just outside the active container, in the checked colour of its
    ''' toggle button. Example: a container at Left 10, Top 40, 300 by 200 gets the rectangle
    ''' (9,39,302,202).
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If GC_Container_Setup.Visible = True And W_Group_Control_Funktionen.G_Container = Container_e.Setup Then
            Dim myRect As Rectangle
            myRect.X = GC_Container_Setup.Left - 1
            myRect.Y = GC_Container_Setup.Top - 1
            myRect.Width = GC_Container_Setup.Width + 2
            myRect.Height = GC_Container_Setup.Height + 2

            ControlPaint.DrawBorder(e.Graphics, myRect, CB_Setup.FlatAppearance.CheckedBackColor, ButtonBorderStyle.Solid)

        End If

        If GC_Container_Volumina.Visible = True And G_Container = Container_e.Volumina Then
            Dim myRect As Rectangle
            myRect.X = GC_Container_Volumina.Left - 1
            myRect.Y = GC_Container_Volumina.Top - 1
            myRect.Width = GC_Container_Volumina.Width + 2
            myRect.Height = GC_Container_Volumina.Height + 2

            ControlPaint.DrawBorder(e.Graphics, myRect, CB_Volumina.FlatAppearance.CheckedBackColor, ButtonBorderStyle.Solid)

        End If

    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Width and height are reduced by one because DrawRectangle covers width+1 by height+1
        ' pixels; without that, the right and bottom lines would fall outside the form.
        Dim drect = New Rectangle(0, 0, Me.Size.Width - 1, Me.Size.Height - 1)
        Dim mrect = New Rectangle(0, 0, Screen.GetWorkingArea(Me).Width - 1, Screen.GetWorkingArea(Me).Height - 1)


        Using p = New Pen(Dark_Header_Color_DarkBlue)
            e.Graphics.DrawRectangle(p, drect)
        End Using
    End Sub

#End Region

#Region "Data Grid View Member"

    ''' <summary>
    ''' Counts the eight C_Member_In bitmaps and the eight C_Member_Ch bitmaps of the row by bitmap
    ''' width: width 13 counts as selected, and width 13 or 11 counts as selected or linked. Every
    ''' cell must hold a Bitmap. The two linked counts go to the Nr_of_In and Nr_of_Ch cells.
    ''' Example: In bitmaps with widths 13, 13, 13, 11 and no Ch selections give 4 in
    ''' C_Member_Nr_of_In, 0 in C_Member_Nr_of_Ch and "Only Inputs selected".
    ''' </summary>
    Private Function Check_selected_Input_and_Channels(RowNr As Integer)
        Dim Nr_of_Ch_L As Integer
        Dim Nr_of_Ch As Integer
        Dim Nr_of_In As Integer
        Dim Nr_of_In_L As Integer

        For i = 1 To 8
            Dim bmp As Bitmap = DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" & i.ToString("D2")).Value
            If bmp.Width = 13 Then ' Sign 's' or Sign 'i'
                Nr_of_Ch += 1
            End If

            If bmp.Width = 13 Or bmp.Width = 11 Then ' Sign 'l' or Sign 'r' = linked Input
                Nr_of_Ch_L += 1
            End If
        Next

        For i = 1 To 8
            Dim bmp As Bitmap = DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" & i.ToString("D2")).Value
            If bmp.Width = 13 Then ' Sign 's' or Sign 'i'
                Nr_of_In += 1
            End If

            If bmp.Width = 13 Or bmp.Width = 11 Then ' Sign 'l' or Sign 'r' = linked Input
                Nr_of_In_L += 1
            End If
        Next

        DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_In").Value = Nr_of_Ch_L
        DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_Ch").Value = Nr_of_In_L

        Dim txt As String
        If Nr_of_Ch = 0 And Nr_of_In = 0 Then
            txt = "No Inputs and Channels selected"
        ElseIf Nr_of_Ch > 0 And Nr_of_In = 0 Then
            txt = "Only Inputs selected"
        ElseIf Nr_of_Ch = 0 And Nr_of_In > 0 Then
            txt = "Only Channels selected"
        Else
            txt = "Input and Channels selected"
        End If
        Return txt

    End Function

    ''' <summary>
    ''' With -1 it checks every member row and clears the per-group not-found counters; with a row
    ''' number it checks only that row and keeps them. The valid-member count is reset in both
    ''' cases, so after a single-row call it covers only that row.
    ''' </summary>
    Public Sub Check_Members_List(Optional l_RowNr As Integer = -1)
        Call Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: W_Group_Control.Check_Members_List()")

        Dim found As Boolean
        Dim retval As Integer
        Dim MainStatus As String
        Dim MAC_Short_Member_Nr, MAC_Short_RENBELIX_Nr As String
        Dim ID_with_Name_Member_Nr, ID_with_Name_RENBELIX_Nr As String
        Dim Start_Member_Nr, End_Member_Nr, IoC_Status As Integer
        Start_Member_Nr = 0 : End_Member_Nr = DGV_Member_List.Rows.Count - 1
        IoC_Status = 0

        If l_RowNr <> -1 Then
            Start_Member_Nr = l_RowNr
            End_Member_Nr = l_RowNr
        End If

        G_Nr_of_Members_with_valid_RENBELIX_found = 0
        If l_RowNr = -1 Then ' Reset counters
            Array.Clear(GroupNr_RENBELIX_not_found_cnt, 0, GroupNr_RENBELIX_not_found_cnt.Length)
        End If
        For RowNr_Members = Start_Member_Nr To End_Member_Nr
            Dim MemberGroupNr As Integer = DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_GroupNr").Value
            MAC_Short_Member_Nr = DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_MAC_Short").Value
            Dim USB_Path_Member_Nr As String = DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_USB_Path").Value
            Dim ID_Nr As String = DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_ID").Value
            Dim RENBELIX_Name As String = DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_Name").Value
            ID_with_Name_Member_Nr = ID_Nr & ":" & RENBELIX_Name

            Dim ChInStatus As String = Check_selected_Input_and_Channels(RowNr_Members)
            found = False

            ' C_Member_Nr keeps -1 unless a matching device with the group-control bit is found;
            ' otherwise it holds that device's index in RENBELIX_Status.
            retval = -1
            ' The text from Check_selected_Input_and_Channels is mapped to an IoC status code: -1
            ' for both kinds selected, -2 for inputs only, -3 for channels only, -4 for none.
            Select Case ChInStatus
                Case "Only Inputs selected"
                    IoC_Status = -2
                Case "Only Channels selected"
                    IoC_Status = -3
                Case "No Inputs and Channels selected"
                    IoC_Status = -4
                Case "Input and Channels selected"
                    ' No problem = MainStatus "not connected" possible
                    IoC_Status = -1
            End Select
            DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_IoC_Status_Nr").Value = IoC_Status


            MainStatus = "not connected"
            ' At the first time ID_with_Name_Member_Nr = ":" and it looks like all DSCs are found
            ' This is a hack! Do not connect the device with ID 0 if the member has not been chosen in DGV_Member_List
            If MAC_Short_Member_Nr = "" And ID_with_Name_Member_Nr = ":" Then
                MainStatus = "Select RENBELIX"
            Else


                ' Devices that replied from their bootloader are skipped. When the member's short
                ' MAC is not "F:FF:FF", devices are matched by short MAC and the row's ID and name
                ' are copied from the device when they differ. Otherwise they are matched by the
                ' "ID:Name" string; for example "3:Stage" must equal the device's RENBELIX_ID and
                ' RENBELIX_Name joined the same way.
                If G_NrOfConnectedDSCs > 0 Then
                    For RowNr_RENBELIX_List = 0 To G_NrOfConnectedDSCs - 1
                        MAC_Short_RENBELIX_Nr = RENBELIX_Status(RowNr_RENBELIX_List).MAC_Short
                        ID_with_Name_RENBELIX_Nr = RENBELIX_Status(RowNr_RENBELIX_List).RENBELIX_ID & ":" & RENBELIX_Status(RowNr_RENBELIX_List).RENBELIX_Name
                        Dim Reply_from_Bootloader As Boolean = RENBELIX_Status(RowNr_RENBELIX_List).Reply_from_Bootloader
                        Dim NrOfIn As Integer = RENBELIX_Status(RowNr_RENBELIX_List).NrOfIn

                        If Reply_from_Bootloader Then
                        Else

                            If MAC_Short_Member_Nr <> "F:FF:FF" Then
                                ' First Check with MAC_Short
                                If MAC_Short_RENBELIX_Nr = MAC_Short_Member_Nr Then
                                    found = True
                                    If ID_with_Name_RENBELIX_Nr <> ID_with_Name_Member_Nr Then
                                        DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_ID").Value = RENBELIX_Status(RowNr_RENBELIX_List).RENBELIX_ID
                                        DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_Name").Value = IIf(RENBELIX_Status(RowNr_RENBELIX_List).RENBELIX_Name = "", "-no name-", RENBELIX_Status(RowNr_RENBELIX_List).RENBELIX_Name)

                                    End If
                                End If

                            Else
                                ' Overwrite previous condition
                                If found = False And ID_with_Name_Member_Nr <> "" Then
                                    ' No MacShort in Group member list entry is given = Only G_ID
                                    If ID_with_Name_RENBELIX_Nr = ID_with_Name_Member_Nr Then
                                        found = True
                                    End If
                                End If
                            End If

                            ' The first matching device ends the search. Only a device with the
                            ' group-control bit set counts as valid and passes its status and
                            ' index; a match without that bit gives -1 and a status message
                            ' instead.
                            If found Then
                                ' Check RENBELIX for Group Control
                                If RENBELIX_Status(RowNr_RENBELIX_List).d_bit_Group_Control Then
                                    G_Nr_of_Members_with_valid_RENBELIX_found = G_Nr_of_Members_with_valid_RENBELIX_found + 1
                                    MainStatus = RENBELIX_Status(RowNr_RENBELIX_List).Status

                                    retval = RowNr_RENBELIX_List

                                Else
                                    retval = -1
                                    MainStatus = "no Grouop Control"
                                End If
                                Exit For
                            End If
                        End If
                    Next ' Next in RENBELIX List
                End If

                If MainStatus = "" And retval = -1 Then
                    MainStatus = "not connected"
                End If

                ' Rows still in the "Select RENBELIX" state are not counted as not found. MemberGroupNr
                ' must be a valid index into GroupNr_RENBELIX_not_found_cnt.
                If found = False Then
                    GroupNr_RENBELIX_not_found_cnt(MemberGroupNr) += 1
                End If
            End If
            ' The device index (or -1) and the status go back into the row; only "connected" is
            ' drawn in light grey, and every other status in red.
            DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_Nr").Value = retval
            DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_Status").Value = MainStatus
            If MainStatus = "connected" Then
                DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_Status").Style.ForeColor = Color.Gainsboro
            Else
                DGV_Member_List.Rows(RowNr_Members).Cells("C_Member_Status").Style.ForeColor = Color.Red
            End If
        Next

    End Sub

#End Region


End Class
