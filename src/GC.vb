' A Windows form that colours the group-control window and works out how wide its control area and
' panes are. Color_Syntax gives menus, three grids, window buttons and custom check boxes their
' dark-mode colours, with Color_Table doing the part the grids share. Calculate_Area_Width turns
' the form width into a total area width and, when both Setup and Volumina are checked, splits it
' into two panes moved apart by Container_Split. Add_Location_X places elements left to right in
' one row by advancing the shared G_GroupBox_Buttons_W.
Partial Public Class GC
    Inherits Form

    Friend WithEvents C_RENBELIX_List_NrIn As DataGridViewTextBoxColumn
    Friend WithEvents C_RENBELIX_List_NrCh As DataGridViewTextBoxColumn
    Friend WithEvents C_Dummy As DataGridViewTextBoxColumn
    Friend WithEvents TS_Utility As ToolStripMenuItem
    Friend WithEvents TS_Use_Layers As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TS_Show_Overview As ToolStripMenuItem
    Friend WithEvents TS_Generator As ToolStripMenuItem
    Friend WithEvents TS_Network As ToolStripMenuItem
    Friend WithEvents CB_Show_selected_Groups As MyCheckBox_std
    Friend WithEvents PB_Symbol As PictureBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TS_Start_With_Group_Control As ToolStripMenuItem
    Friend WithEvents TS_InverseScrollDirection As ToolStripMenuItem
    Friend WithEvents TS_Go_to_RC1 As ToolStripMenuItem
    Friend WithEvents TS_Protect As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TS_RC1_Software_Info As ToolStripMenuItem
    Friend WithEvents PB_Logo As MyPictureBox_focus
    Friend WithEvents C_Group_Nr As DataGridViewTextBoxColumn
    Friend WithEvents C_Group_Name As DataGridViewTextBoxColumn
    Friend WithEvents C_Group_Members As DataGridViewTextBoxColumn
    Friend WithEvents C_Group_Memo As DataGridViewTextBoxColumn
    Friend WithEvents C_Group_Layer As DataGridViewTextBoxColumn
    Friend WithEvents C_Group_Dummy As DataGridViewTextBoxColumn

    Public Event KillMe As KillMeEventHandler

    ''' <summary>
    ''' Width of the control area (TTL) and of its Setup (S) and Volumina (C) panes. Container_Split
    ''' shifts the separator between the panes; the _Delta and _at_MouseDown copies keep the state
    ''' of the separator drag start.
    ''' </summary>
    Public Container_Width_TTL, Container_Width_S, Container_Width_C As Single
    Private Container_Width_S_at_MouseDown, Container_Width_C_at_MouseDown As Single
    ''' <summary>
    ''' Container_Split is added to the Setup half and subtracted from the Volumina half. The two
    ''' pane widths therefore keep the same sum whatever its sign.
    ''' </summary>
    Private Container_Split, Container_Split_Delta, Mouse_X As Integer

    ' Running x of the button box, and position and width of the Input / Channel labels over the
    ' member list.
    Private G_GroupBox_Buttons_W, Loc_X_In, Loc_X_Ch, L_Width_In, L_Width_Ch As Integer
    ''' <summary>
    ''' True shows the member inputs and channels as names, False as images.
    ''' </summary>
    Private G_Immage_or_Text As Boolean
    Private MeRect As Rectangle
    ''' <summary>
    ''' Set by Remove_all_Controls_from_Container while it empties a container.
    ''' </summary>
    Public P_Remove_all_Controls As Boolean

    ''' <summary>
    ''' Gives a grid flat headers, no cell borders and a 20-pixel row-header column. The header back
    ''' colour is Dark_80 in both modes, while the other colours switch on Is_Dark_Mode. IIf returns
    ''' Object, which is converted to Color when assigned.
    ''' </summary>
    Private Sub Color_Table(DGV As DataGridView)
        With DGV
            .EnableHeadersVisualStyles = False
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            ' In light mode the empty area below the rows stays grey 48,48,48, while the cells are
            ' white with black text.
            .BackgroundColor = IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.FromArgb(48, 48, 48))
            .DefaultCellStyle.BackColor = IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.White)
            .DefaultCellStyle.ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
            .ColumnHeadersDefaultCellStyle.BackColor = Dark_80
            .ColumnHeadersDefaultCellStyle.ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
            .RowHeadersDefaultCellStyle.BackColor = IIf(Is_Dark_Mode, Dark_59_Button_Back_Enabled_Mouse_Over, Color.White)
            .RowHeadersDefaultCellStyle.ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
            .RowHeadersWidth = 20
            .RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        End With
    End Sub

    ''' <summary>
    ''' Only dark mode changes the controls here. The form BackColor at the end is set in either
    ''' mode. Init_Color_Sceme runs first, so each later assignment overrides any colour that call
    ''' gave the same control.
    ''' </summary>
    Public Sub Color_Syntax()
        If Is_Dark_Mode Then
            Init_Color_Sceme(Controls)
            L_Group_Name.ForeColor = Dark_220
            TS_File.BackColor = Dark_30
            TS_File.ForeColor = Dark_220
            TS_New_Group_Control.BackColor = Dark_30
            TS_New_Group_Control.ForeColor = Dark_220
            Color_Table(DGV_Group_List)
            Color_Table(DGV_RENBELIX_List)
            Color_Table(DGV_Member_List)
            ' FullRowSelect makes the selection colour set below fill the whole row instead of one
            ' cell.
            DGV_Group_List.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DGV_RENBELIX_List.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DGV_Member_List.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DGV_Group_List.ColumnHeadersDefaultCellStyle.SelectionBackColor = Dark_80
            DGV_RENBELIX_List.ColumnHeadersDefaultCellStyle.SelectionBackColor = Dark_80
            DGV_Member_List.ColumnHeadersDefaultCellStyle.SelectionBackColor = Dark_80
            DGV_Group_List.RowHeadersDefaultCellStyle.SelectionBackColor = Dark_59_Button_Back_Enabled_Mouse_Over
            ' The group and RENBELIX lists derive their selection colour from Color_Link with factor
            ' 0.7. The member list uses Color_Phase with 0.3, so its selection looks different.
            DGV_Group_List.RowsDefaultCellStyle.SelectionBackColor = Get_Color_with_Factor_to_Gray_Bottom(0.7, Color_Link, 37)
            DGV_RENBELIX_List.RowHeadersDefaultCellStyle.SelectionBackColor = Dark_59_Button_Back_Enabled_Mouse_Over
            DGV_RENBELIX_List.RowsDefaultCellStyle.SelectionBackColor = Get_Color_with_Factor_to_Gray_Bottom(0.7, Color_Link, 37)
            DGV_Member_List.RowHeadersDefaultCellStyle.SelectionBackColor = Dark_59_Button_Back_Enabled_Mouse_Over
            DGV_Member_List.RowsDefaultCellStyle.SelectionBackColor = Get_Color_with_Factor_to_Gray_Bottom(0.3, Color_Phase, 37)
            Dark_Window_Button(B_Close_Group, Dark_48_Button_Back_Enabled)
            Dark_Window_Button(B_Minimize_Group, Dark_48_Button_Back_Enabled)
            Dark_Window_Button(B_Maximize_Reduce_Group, Dark_48_Button_Back_Enabled)
            L_Input.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
            L_Channel.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
            L_Input.ForeColor = Dark_220_Button_Fore_Enabled
            L_Channel.ForeColor = Dark_220_Button_Fore_Enabled
            CB_Link_Group_to_Member_List.ForeColor = Dark_220_Button_Fore_Enabled


            ' TS_File and TS_New_Group_Control receive the same back colour a second time. Their
            ' ForeColor further down becomes Dark_White, replacing the Dark_220 given just after
            ' Init_Color_Sceme.
            TS_File.BackColor = Dark_30
            TS_New_Group_Control.BackColor = Dark_30
            TS_Open_Group_Control.BackColor = Dark_30
            TS_Save_Group_Control.BackColor = Dark_30
            TS_Save_Group_Control_as.BackColor = Dark_30
            TS_Utility.BackColor = Dark_30
            TS_Use_Layers.BackColor = Dark_30
            TS_Show_Overview.BackColor = Dark_30
            TS_Generator.BackColor = Dark_30
            TS_Network.BackColor = Dark_30
            TS_InverseScrollDirection.BackColor = Dark_30
            TS_Start_With_Group_Control.BackColor = Dark_30
            TS_Go_to_RC1.BackColor = Dark_30
            ' Only these two items get Color_Mute as back colour, so they stand apart from the
            ' Dark_30 items above.
            TS_Protect.BackColor = Color_Mute
            TS_RC1_Software_Info.BackColor = Color_Mute
            TS_File.ForeColor = Dark_White
            TS_New_Group_Control.ForeColor = Dark_White
            TS_Open_Group_Control.ForeColor = Dark_White
            TS_Save_Group_Control.ForeColor = Dark_White
            TS_Save_Group_Control_as.ForeColor = Dark_White
            TS_Utility.ForeColor = Dark_White
            TS_Use_Layers.ForeColor = Dark_White
            TS_Show_Overview.ForeColor = Dark_White
            TS_Generator.ForeColor = Dark_White
            TS_Network.ForeColor = Dark_White
            TS_InverseScrollDirection.ForeColor = Dark_White
            TS_Start_With_Group_Control.ForeColor = Dark_White
            TS_Go_to_RC1.ForeColor = Dark_White
            TS_Protect.ForeColor = Dark_White
            TS_RC1_Software_Info.ForeColor = Dark_White

            ' This box is the only one given colours for all states, including both disabled ones.
            ' Its disabled border is Color_Remote at alpha 128, so half transparent. Set_Color
            ' runs last, after every My_ colour has been assigned.
            With CB_std_GC_OnOff
                .My_UnChecked_ForeColor = Dark_220
                .My_UnChecked_BackColor = Dark_Main_Background
                .My_UnChecked_BorderColor = Color_Remote
                .My_Checked_ForeColor = Color.White
                .My_Checked_BackColor = Color_Remote
                .My_Checked_BorderColor = Color_Remote
                .My_Disabled_Checked_ForeColor = Dark_150_Button_Fore_Disabled
                .My_Disabled_Checked_BackColor = Dark_Main_Background
                .My_Disabled_Checked_BorderColor = Color.FromArgb(128, Color_Remote)
                .My_Disabled_Unchecked_ForeColor = Dark_150_Button_Fore_Disabled
                .My_Disabled_Unchecked_BackColor = Dark_Main_Background
                .My_Disabled_Unchecked_BorderColor = Color.FromArgb(128, Color_Remote)
                .FlatAppearance.BorderSize = 1
                .Set_Color()
            End With

            ' This box and the next three get unchecked back and border and checked fore, back and
            ' border only. Their unchecked fore colour and disabled colours keep whatever they had
            ' before.
            With CB_Configuration
                .My_UnChecked_BackColor = Dark_Main_Background
                .My_UnChecked_BorderColor = Dark_150_Button_Fore_Disabled
                .My_Checked_ForeColor = Color.White
                .My_Checked_BackColor = Dark_150_Button_Fore_Disabled
                .My_Checked_BorderColor = Dark_150_Button_Fore_Disabled
                .Set_Color()
            End With

            With CB_Show_selected_Groups
                .My_UnChecked_BackColor = Dark_Main_Background
                .My_UnChecked_BorderColor = Dark_150_Button_Fore_Disabled
                .My_Checked_ForeColor = Color.White
                .My_Checked_BackColor = Dark_80
                .My_Checked_BorderColor = Dark_150_Button_Fore_Disabled
                .Set_Color()
            End With

            ' Setup and Volumina are told apart by their checked colour: dark blue for Setup,
            ' olive green for Volumina.
            With CB_Setup
                .My_UnChecked_BackColor = Dark_Main_Background
                .My_UnChecked_BorderColor = Dark_Header_Color_DarkBlue
                .My_Checked_ForeColor = Color.White
                .My_Checked_BackColor = Dark_Header_Color_DarkBlue
                .My_Checked_BorderColor = Dark_Header_Color_DarkBlue
                .Set_Color()
            End With

            With CB_Volumina
                .My_UnChecked_BackColor = Dark_Main_Background
                .My_UnChecked_BorderColor = Color.DarkOliveGreen
                .My_Checked_ForeColor = Color.White
                .My_Checked_BackColor = Color.DarkOliveGreen
                .My_Checked_BorderColor = Color.DarkOliveGreen
                .Set_Color()
            End With

        End If
        BackColor = Dark_48_Button_Back_Enabled
    End Sub

    Private Sub B_Color()

    End Sub

    ''' <summary>
    ''' Element is untyped, so Top, Left and Width are resolved at run time for whatever is passed.
    ''' Each call puts the element at the running x and then advances it by its width plus
    ''' G_Abstand_Button. Example: with x 0, width 40 and a gap of 5, the element lands at 0 and the
    ''' next one at 45. The running value only grows here, so a new row starts from whatever value
    ''' it holds.
    ''' </summary>
    Private Sub Add_Location_X(Element)
        Element.top = 0
        Element.left = G_GroupBox_Buttons_W
        G_GroupBox_Buttons_W += Element.Width + G_Abstand_Button
    End Sub


    ''' <summary>
    ''' Recompute whenever the form width, the member-area flag, either pane check box or
    ''' Container_Split changes. Print_Width receives the result at the end.
    ''' </summary>
    Sub Calculate_Area_Width()
        If G_Member_Area_visible Then
            ' Example: Width 1000, G_Distance_L 10, Width_Configuration 200 gives 1000 - 30 - 200
            ' = 770. Without the member area it would be 1000 - 20 = 980.
            Container_Width_TTL = Me.Width - 3 * G_Distance_L - Width_Configuration
        Else
            Container_Width_TTL = Me.Width - 2 * G_Distance_L
        End If

        ' With one pane or none checked, both widths take the full total and Container_Split has
        ' no effect.
        If CB_Setup.Checked And CB_Volumina.Checked Then
            ' One G_Distance_L is taken out for the gap between the panes. With a total of 770 and
            ' split 0, each pane is (770 - 10) / 2 = 380; with split 25, Setup is 405 and Volumina
            ' 355. The division is floating point, so a total of 771 gives 380.5 each.
            Container_Width_S = ((Container_Width_TTL - G_Distance_L) / 2) + Container_Split
            Container_Width_C = ((Container_Width_TTL - G_Distance_L) / 2) - Container_Split
        Else
            Container_Width_S = Container_Width_TTL
            Container_Width_C = Container_Width_TTL
        End If
        Print_Width()
    End Sub


End Class
