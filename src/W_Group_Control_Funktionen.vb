Module W_Group_Control_Funktionen

    ''' <summary>
    ''' Set_G_GC_Presets_Potential_not_up_to_Date stores its argument here and pairs True with the
    ''' "fully synchronized" text and False with the "maybe not synchronized" text. Read the value
    ''' by that pairing rather than by the name.
    ''' </summary>
    Public G_GC_Presets_Potential_not_up_to_Date As Boolean

    Public G_Selected_Fully As Boolean
    Public G_Selected_Rectangle As Rectangle

    Public G_Selected_Container As Container_e

    Public G_Mouse_Down_Position_Y As Integer
    Public G_Mouse_Down_Position_X As Integer

    Public G_Selected_Control_Pressed As Boolean

    ''' <summary>
    ''' Shows the same message as the tooltip of CB_std_GC_OnOff and as the status-strip text,
    ''' stores the flag and then invalidates the button. The flag is stored before Invalidate, so
    ''' the repaint that follows sees the new value.
    ''' </summary>
    Public Sub Set_G_GC_Presets_Potential_not_up_to_Date(state As Boolean)
        Dim Text As String

        If state = False Then
            ' When state is False, the hint depends on the global on/off state: any value other
            ' than _off asks the user to switch off and re-enter, and _off asks the user to switch
            ' on. IIf evaluates both strings, which is harmless here because they are constants.
            Text = IIf(G_Group_Control_OnOff <> RC_OnOff_e._off, "RENBELIX maybe not synchronized with Group Control: switch off the Group Control and re-enter", "RENBELIX maybe not synchronized with Group Control: switch on the Group Control")
        Else
            Text = "DSCs are fully synchronized with Group Control"
        End If
        GC.ToolTip1.SetToolTip(GC.CB_std_GC_OnOff, Text)
        Set_W_Group_Control_TS_Status_Text(Text)
        G_GC_Presets_Potential_not_up_to_Date = state
        GC.CB_std_GC_OnOff.Invalidate()
    End Sub

    ''' <summary>
    ''' Names the active container. It decides the labels and border colours in Handle_Container,
    ''' the test in Handle_Buttons__B_Remove_all_Controls and which stored point the
    ''' Get_/Set_Last_Group_Control_Position routines use.
    ''' </summary>
    Public G_Container As W_Group_Control_Funktionen.Container_e

    ''' <summary>
    ''' The values start at 1, so 0 can mean "not given" when passed to Handle_Container, which then
    ''' derives the container from visibility.
    ''' </summary>
    Public Enum Container_e
        Volumina = 1
        Setup = 2
    End Enum
    ''' <summary>
    ''' Syncs the visibility of both containers with their check boxes and then chooses the active
    ''' container. An explicit nonzero _Container wins; with 0 the choice follows which container is
    ''' visible. Labels, preset name and border colours are rebuilt only when the active container
    ''' changed or sender is Nothing.
    ''' </summary>
    Public Sub Handle_Container(sender As Object, from_Element As Boolean, _Container As Container_e)
        ' Kept so that a real change of the active container can be detected after the choice
        ' below.
        Dim saved_Container As Container_e = G_Container
        With GC
            ' Protected mode overrides both the check boxes and the argument, so only the Volumina
            ' container can be shown or become active.
            If G_Protected Then
                .CB_Setup.Checked = False
                .CB_Volumina.Checked = True
                _Container = Container_e.Volumina
            End If
            .GC_Container_Volumina.Visible = .CB_Volumina.Checked
            .GC_Container_Setup.Visible = .CB_Setup.Checked
            ' A nonzero argument is taken as it is, even if that container has just been hidden by
            ' its check box.
            If _Container <> 0 Then
                G_Container = _Container
            Else
                ' With exactly one container visible, that one becomes active. With both or
                ' neither visible, the sender decides: CB_Volumina gives Volumina and anything
                ' else, including Nothing, gives Setup. Example: both visible and sender CB_Setup
                ' gives Setup.
                Select Case True
                    Case .GC_Container_Volumina.Visible = True And .GC_Container_Setup.Visible = False
                        G_Container = Container_e.Volumina
                    Case .GC_Container_Volumina.Visible = False And .GC_Container_Setup.Visible = True
                        G_Container = Container_e.Setup
                    Case Else
                        G_Container = IIf(sender Is .CB_Volumina, Container_e.Volumina, Container_e.Setup)
                End Select
            End If
            ' Called only after both Visible flags are final, so the layout is computed for the
            ' containers actually shown.
            .Locate_Container()
            ' The separator is shown only when both containers are visible at the same time.
            .GC_Container_Separator.Visible = CBool(.GC_Container_Volumina.Visible And .GC_Container_Setup.Visible)
            ' A Nothing sender forces the refresh even when the container did not change, so a
            ' caller can rebuild texts and colours without a click.
            If saved_Container <> G_Container Or IsNothing(sender) Then
                Print_Text_B_Add_Control_Text()
                ' The Store and Load button captions follow the active container, as does the
                ' group preset name label set just below.
                .B_Store_Preset.Text = IIf(G_Container = Container_e.Volumina, "Store Volumina", "Store Setup")
                .B_Load_Preset.Text = IIf(G_Container = Container_e.Volumina, "Load Volumina", "Load Setup")
                W_Group_Control_Presets.Set_W_Group_Control_L_Group_Volumina_Name_Text(G_Container)

                ' Each border colour is the checked back colour of the active container's check
                ' box. Handle_BorderColor__B_Add_RemoveAll_Store_Load applies the same mapping and
                ' is called right after.
                .B_Add_Control.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                                .CB_Volumina.My_Checked_BackColor, _
                                                                .CB_Setup.My_Checked_BackColor)
                .B_Remove_all_Controls.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                                .CB_Volumina.My_Checked_BackColor, _
                                                                .CB_Setup.My_Checked_BackColor)
                .B_Store_Preset.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                                .CB_Volumina.My_Checked_BackColor, _
                                                                .CB_Setup.My_Checked_BackColor)
                .B_Load_Preset.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                                .CB_Volumina.My_Checked_BackColor, _
                                                                .CB_Setup.My_Checked_BackColor)
                Handle_BorderColor__B_Add_RemoveAll_Store_Load()
            End If
            .Invalidate()
        End With
    End Sub

    ''' <summary>
    ''' One integer per input or channel (eight slots after xxxxx), each holding the sum of the
    ''' group bits that use it.
    ''' </summary>
    Public Structure Element_Index_e
        Public Element() As Integer
    End Structure

    ''' <summary>
    ''' Indexed by Setup_ID; xxxxx sizes Element_Nr to 0..Setup_ID_e.Max for each RENBELIX list row.
    ''' </summary>
    Public Structure RENBELIX_Element_Index_S
        Public Element_Nr() As Element_Index_e
    End Structure

    ''' <summary>
    ''' Indexed by RENBELIX list row, then Setup_ID, then input or channel. Filled by yyyyy with group
    ''' bitmasks.
    ''' </summary>
    Public G_Group_RENBELIX() As RENBELIX_Element_Index_S
    ''' <summary>
    ''' Indexed (group number - 1, Setup_ID); cleared and refilled by xxxxx, then read by the Setup
    ''' elements when e_Group_Setup_Konflikt is broadcast.
    ''' </summary>
    Public G_Group_Setup__Konflikt(,) As Boolean

    ''' <summary>
    ''' Counts of Setup elements per kind for the selected group, filled by Count_Setups. Combined
    ''' filter elements count toward each filter they contain, and G_Total counts default setup
    ''' kinds that are still missing rather than elements.
    ''' </summary>
    Public Structure G_NrOf_Setups_S
        Public In_Del As Integer
        Public In_PEQ As Integer
        Public Ch_Rou As Integer
        Public Ch_GMP As Integer
        Public Ch_HPF As Integer
        Public Ch_LPF As Integer
        Public Ch_PEQ As Integer
        Public Ch_Lim As Integer
        Public Ch_Del As Integer

        ''' <summary>
        ''' Counts only user labels whose Type_of_Label is Group_Label; other label types are not
        ''' counted.
        ''' </summary>
        Public Group_Label As Integer
        Public G_Total As Integer
    End Structure

    Public G_NrOf_Setups As G_NrOf_Setups_S

    ''' <summary>
    ''' Broadcasts e_Group_Setup_Visible only when the selected group row differs from the last one
    ''' handled. Both values start at -1, so nothing is sent until a real row is selected.
    ''' </summary>
    Public Sub Group_Setup__after_Row_change()
        If Group_Setup__last_Row = G_RowNr_Selected_Group_List Then Exit Sub
        Group_Setup__last_Row = G_RowNr_Selected_Group_List
        Handler_Execute_Setup_Command(G_Controls_Command_e.e_Group_Setup_Visible)
    End Sub

    Private Group_Setup__last_Row As Integer = -1

    ''' <summary>
    ''' Counts of Volumina elements, filled by Count_Volumina. Quick_Access and Volume_Speed include
    ''' elements of every group, while Volume, Input_Level, Channel_Level, Group_Label and G_Total
    ''' cover only the selected group.
    ''' </summary>
    Public Structure G_NrOf_Controls_S
        Public Volume_Speed As Integer
        Public Volume As Integer
        Public Input_Level As Integer
        Public Channel_Level As Integer
        Public Group_Label As Integer
        Public Quick_Access As Integer
        Public G_Total As Integer
    End Structure

    Public G_NrOf_Controls As G_NrOf_Controls_S

    ''' <summary>
    ''' Holds a command only while Handler_Execute_Volumina_Command or Handler_Execute_Setup_Command
    ''' loops over the elements. Otherwise it is e_Nothing_to_do, and those handlers treat any other
    ''' value at entry as a nested call and log it.
    ''' </summary>
    Public G_Controls_Command As G_Controls_Command_e
    ''' <summary>
    ''' e_Nothing_to_do = 0 is the idle value; the elements receive the other values through
    ''' G_Controls_Command, not as an argument.
    ''' </summary>
    Public Enum G_Controls_Command_e
        e_Nothing_to_do = 0
        e_Make_me_visible
        e_Store_Preset
        e_Load_Preset
        e_Something_Changed
        e_Handle_Mute_after_Click
        e_Handle_Volume_after_Scroll
        e_Get_Volume_Speed_Object
        e_Set_Quick_Access_Preset_Names
        e_Group_Setup_Visible
        e_Group_Setup_Konflikt
        e_fill_Preset_0
        e_Element_added
        e_show_Layer
        e_count_Layer
        e_show_selected_Group
        e_Handle_Protect
        e_clear_Preset
        e_copy_Preset
        e_select_for_Move
        e_select_for_Move__mouse_down
        e_select_for_Move__mouse_up
        e_select_for_Move__mouse_move
    End Enum

    Public G_Setup_max_w As Integer
    Public G_Setup_max_h As Integer
    Public G_Volumina_max_w As Integer
    Public G_Volumina_max_h As Integer

    Public G_Object As Object

    ''' <summary>
    ''' When True, Handle_Group_Control_Buttons, Handle_Protected_Menu, Print_Text_B_Remove_Member,
    ''' Print_Text_B_Add_Member and Configuration_Area_Visible hide editing controls, and
    ''' Handle_Container forces the Volumina container.
    ''' </summary>
    Public G_Protected As Boolean

    ''' <summary>
    ''' Set_Group_Control_OnOff refuses to switch on unless this flag is True.
    ''' </summary>
    Public G_GC_ON_RENBELIX_found__minimum_1_fully_accessable As Boolean
    ''' <summary>
    ''' Makes Handle_Group_Control_Buttons choose the limited-access state, and makes the "On" text
    ''' read "On (limited access)".
    ''' </summary>
    Public G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible As Boolean
    ''' <summary>
    ''' Checked before the not-all flag in Handle_Group_Control_Buttons, so it wins when both are
    ''' set.
    ''' </summary>
    Public G_GC_ON_RENBELIX_found__no_accessible_DSCs_found As Boolean

    Public G_Group_Error_Message As String
    Public G_Group_Status_Text As String
    Public G_Nr_of_DSCs_with_Group As Integer
    Public G_Nr_of_Members_with_valid_RENBELIX_found As Integer
    ''' <summary>
    ''' Counts every Group_Control_Base in the Setup container, regardless of group. Set by
    ''' Count_Setups and Count_all_Setup_and_Controls, and read by the Remove-all and on/off button
    ''' logic.
    ''' </summary>
    Public G_Nr_of_Setups As Integer
    ''' <summary>
    ''' The same count for the Volumina container, set by Count_Volumina and
    ''' Count_all_Setup_and_Controls.
    ''' </summary>
    Public G_Nr_of_Controls As Integer

    ''' <summary>
    ''' Recounts the Setup elements: G_Nr_of_Setups counts all elements before the group filter,
    ''' while the per-kind fields count only the selected group's elements.
    ''' G_RowNr_Selected_Group_List must point to an existing row, because it is used as an index
    ''' without a check.
    ''' </summary>
    Public Sub Count_Setups()
        Dim Group_Nr As Integer
        Dim Default_Setup() As Boolean
        G_NrOf_Setups.In_Del = 0
        G_NrOf_Setups.In_PEQ = 0
        G_NrOf_Setups.Ch_Rou = 0
        G_NrOf_Setups.Ch_GMP = 0
        G_NrOf_Setups.Ch_HPF = 0
        G_NrOf_Setups.Ch_LPF = 0
        G_NrOf_Setups.Ch_PEQ = 0
        G_NrOf_Setups.Ch_Lim = 0
        G_NrOf_Setups.Group_Label = 0
        G_NrOf_Setups.Ch_Del = 0
        G_Nr_of_Setups = 0
        ' The group number comes from the C_Group_Nr cell of the selected row, not from the row
        ' index.
        Group_Nr = Convert.ToInt32(GC.DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Nr").Value)
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                ' Counted before the group test below, so elements of every group add to this
                ' total.
                G_Nr_of_Setups += 1
                With CType(CE, Group_Control_Base)
                    If .Group_Nr <> Group_Nr Then Continue For

                    Select Case .Setup_ID
                        Case Setup_ID_e.In_Del
                            G_NrOf_Setups.In_Del += 1

                        Case Setup_ID_e.In_PEQ
                            G_NrOf_Setups.In_PEQ += 1

                        Case Setup_ID_e.Ch_Rou
                            G_NrOf_Setups.Ch_Rou += 1

                        Case Setup_ID_e.Ch_GMP
                            G_NrOf_Setups.Ch_GMP += 1

                        Case Setup_ID_e.Ch_HPF
                            G_NrOf_Setups.Ch_HPF += 1

                        Case Setup_ID_e.Ch_LPF
                            G_NrOf_Setups.Ch_LPF += 1

                        Case Setup_ID_e.Ch_PEQ
                            G_NrOf_Setups.Ch_PEQ += 1

                        Case Setup_ID_e.Ch_Lim
                            G_NrOf_Setups.Ch_Lim += 1

                        Case Setup_ID_e.Ch_Del
                            G_NrOf_Setups.Ch_Del += 1

                        ' Combined filter elements count toward each filter they contain, so the
                        ' default-setup check below treats that filter as present.
                        Case Setup_ID_e.Ch_HPF_LPF
                            G_NrOf_Setups.Ch_HPF += 1
                            G_NrOf_Setups.Ch_LPF += 1

                        Case Setup_ID_e.CH_HPF_LPF_PEQ
                            G_NrOf_Setups.Ch_HPF += 1
                            G_NrOf_Setups.Ch_LPF += 1
                            G_NrOf_Setups.Ch_PEQ += 1

                        Case Setup_ID_e.User_Group_Label
                            ' An element with Setup_ID User_Group_Label is cast to
                            ' Group_Control_User_Label, so only that type may carry this ID.
                            With CType(CE, Group_Control_User_Label)
                                If .Type_of_Label = Group_Control_User_Label.e_Type_of_Label.Group_Label Then G_NrOf_Setups.Group_Label += 1
                            End With
                    End Select
                End With
            End If
        Next

        ' Counts the default setup kinds still missing: one each for In_Del, In_PEQ and Ch_Del
        ' when their count is zero, plus one for every slot below that stays False. Example: a
        ' group holding only one Ch_HPF element gives 3 + 2 = 5.
        G_NrOf_Setups.G_Total = 0
        If G_NrOf_Setups.In_Del = 0 Then G_NrOf_Setups.G_Total += 1
        If G_NrOf_Setups.In_PEQ = 0 Then G_NrOf_Setups.G_Total += 1
        If G_NrOf_Setups.Ch_Del = 0 Then G_NrOf_Setups.G_Total += 1

        ' Five default slots: 0 HPF, 1 LPF, 2 PEQ, 3 HPF & LPF, 4 HPF & LPF & PEQ. Slot 3 is
        ' filled by HPF or LPF alone and slot 4 by any of the three, so one Ch_HPF element fills
        ' slots 0, 3 and 4.
        ReDim Default_Setup(4)
        If G_NrOf_Setups.Ch_HPF > 0 Then
            Default_Setup(0) = True
            Default_Setup(3) = True
            Default_Setup(4) = True
        End If
        If G_NrOf_Setups.Ch_LPF > 0 Then
            Default_Setup(1) = True
            Default_Setup(3) = True
            Default_Setup(4) = True
        End If
        If G_NrOf_Setups.Ch_PEQ <> 0 Then
            Default_Setup(2) = True
            Default_Setup(4) = True
        End If
        If Default_Setup(0) = False Then G_NrOf_Setups.G_Total += 1
        If Default_Setup(1) = False Then G_NrOf_Setups.G_Total += 1
        If Default_Setup(2) = False Then G_NrOf_Setups.G_Total += 1
        If Default_Setup(3) = False Then G_NrOf_Setups.G_Total += 1
        If Default_Setup(4) = False Then G_NrOf_Setups.G_Total += 1

        ' With no Setup element of any group left, the Setup-modified state is cleared.
        If G_Nr_of_Setups = 0 Then W_Group_Control_Presets.Set_G_Modified_Group_Setup(False, Nothing)
        ' Uses the fresh G_Nr_of_Setups, so the count has to be complete before this call.
        Handle_Buttons__B_Remove_all_Controls()
    End Sub

    ''' <summary>
    ''' Recounts the Volumina elements. G_Nr_of_Controls counts every element; the per-kind fields
    ''' follow the split described on G_NrOf_Controls_S. Like Count_Setups, it needs a valid
    ''' selected group row.
    ''' </summary>
    Public Sub Count_Volumina()
        Dim Group_Nr As Integer
        G_NrOf_Controls.G_Total = 0
        G_NrOf_Controls.Quick_Access = 0
        G_NrOf_Controls.Volume_Speed = 0
        G_NrOf_Controls.Volume = 0
        G_NrOf_Controls.Input_Level = 0
        G_NrOf_Controls.Channel_Level = 0
        G_NrOf_Controls.Group_Label = 0
        G_Nr_of_Controls = 0
        Group_Nr = Convert.ToInt32(GC.DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Nr").Value)
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                G_Nr_of_Controls += 1
                With CType(CE, Group_Control_Base)
                    If .Group_Nr = Group_Nr Then
                        G_NrOf_Controls.G_Total += 1
                        Select Case .Volumina_ID
                            Case Volumina_ID_e.Quick_Access
                                G_NrOf_Controls.Quick_Access += 1
                            Case Volumina_ID_e.Fading_Speed
                                G_NrOf_Controls.Volume_Speed += 1
                            Case Volumina_ID_e.Input_Volume
                                G_NrOf_Controls.Volume += 1
                            Case Volumina_ID_e.IoC_Levels
                                ' IoC levels are split by the element's IoC; any other IoC value
                                ' is counted in G_Total only.
                                Select Case .IoC
                                    Case A_Communication.IoC_te.e_In
                                        G_NrOf_Controls.Input_Level += 1
                                    Case A_Communication.IoC_te.e_Ch
                                        G_NrOf_Controls.Channel_Level += 1
                                End Select
                            Case Volumina_ID_e.User_Group_Label
                                With CType(CE, Group_Control_User_Label)
                                    If .Type_of_Label = Group_Control_User_Label.e_Type_of_Label.Group_Label Then G_NrOf_Controls.Group_Label += 1
                                End With
                        End Select
                    Else
                        ' For other groups only Quick_Access and Fading_Speed are counted, so
                        ' these two totals span all groups.
                        Select Case .Volumina_ID
                            Case Volumina_ID_e.Quick_Access
                                G_NrOf_Controls.Quick_Access += 1
                            Case Volumina_ID_e.Fading_Speed
                                G_NrOf_Controls.Volume_Speed += 1
                        End Select
                    End If
                End With
            End If
        Next
        ' The Add button is enabled after every recount, whatever the counts are.
        GC.B_Add_Control.My_Enabled = True
        ' With no Volumina element of any group left, the Volumina-modified state is cleared.
        If G_Nr_of_Controls = 0 Then W_Group_Control_Presets.Set_G_Modified_Group_Volumina(False, Nothing)
        Handle_Buttons__B_Remove_all_Controls()
    End Sub

    ''' <summary>
    ''' Returns the first fading-speed element in the container's control order, or Nothing when
    ''' there is none, so callers must test the result.
    ''' </summary>
    Public Function Return_Group_Control_Volume_Speed() As Group_Control_Volume_Speed
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Volume_Speed Then Return CType(CE, Group_Control_Volume_Speed)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Gives the four buttons the border colour of the active container's check box: Volumina uses
    ''' CB_Volumina's checked back colour and every other value uses CB_Setup's.
    ''' </summary>
    Public Sub Handle_BorderColor__B_Add_RemoveAll_Store_Load()
        With GC
            .B_Add_Control.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                            .CB_Volumina.My_Checked_BackColor, _
                                                            .CB_Setup.My_Checked_BackColor)
            .B_Remove_all_Controls.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                            .CB_Volumina.My_Checked_BackColor, _
                                                            .CB_Setup.My_Checked_BackColor)
            .B_Store_Preset.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                            .CB_Volumina.My_Checked_BackColor, _
                                                            .CB_Setup.My_Checked_BackColor)
            .B_Load_Preset.My_BorderColor = IIf(G_Container = Container_e.Volumina, _
                                                            .CB_Volumina.My_Checked_BackColor, _
                                                            .CB_Setup.My_Checked_BackColor)
        End With
    End Sub


    ''' <summary>
    ''' Enables Remove-all only when the active container holds at least one element of any group.
    ''' With G_Container at 0 neither case matches and the button stays enabled. The counts must be
    ''' current, so callers recount first.
    ''' </summary>
    Public Sub Handle_Buttons__B_Remove_all_Controls()
        Dim state As Boolean = True
        Select Case G_Container
            Case Container_e.Setup
                state = state And G_Nr_of_Setups > 0
            Case Container_e.Volumina
                state = state And G_Nr_of_Controls > 0
        End Select

        GC.B_Remove_all_Controls.My_Enabled = state
    End Sub

    Public Sub Handle_Menu()
        With GC
        End With
    End Sub

    ''' <summary>
    ''' New is available only while Group Control is not on and the window is not protected. Open is
    ''' blocked while Group Control is on, and otherwise allowed unless both protection and the
    ''' file-open block apply. Save-as is blocked only by protection together with the store block.
    ''' </summary>
    Public Sub Handle_Protected_Menu()
        With GC
            ' The file-open block also hides the whole File menu, whatever the protection state.
            .TS_File.Visible = Not CB_disable_File_Open_Checked
            .TS_New_Group_Control.Enabled = Not CBool(G_Group_Control_OnOff = RC_OnOff_e._on) And Not G_Protected
            .TS_Open_Group_Control.Enabled = Not CBool(G_Group_Control_OnOff = RC_OnOff_e._on) And (Not G_Protected Or Not CB_disable_File_Open_Checked)
            .TS_Save_Group_Control_as.Enabled = Not G_Protected Or Not CB_disable_Store_Volumina_Checked
            .TS_Generator.Visible = Not G_Protected
            .TS_Go_to_RC1.Visible = Not G_Protected
            .TS_Use_Layers.Visible = Not G_Protected
            .TS_Start_With_Group_Control.Visible = Not G_Protected
            .ToolStripSeparator1.Visible = Not G_Protected
            Handle_TS_Save_Group_Control()
        End With
    End Sub

    ''' <summary>
    ''' Works in two stages: first it picks GC_Button_state from the connected DSC count, member
    ''' rows, element counts, the remote state and the found flags; then it maps that state to the
    ''' on/off button's text, colour and enable state. The element counts must be current.
    ''' </summary>
    Public Sub Handle_Group_Control_Buttons()
        Dim GC_button_Enabled As Boolean = False
        With GC

            Handle_Protected_Menu()

            Print_Text_B_Remove_Member()
            Print_Text_B_Add_Member()
            Print_Text_CB_Configuration()

            .CB_Setup.Visible = Not G_Protected
            .CB_Volumina.Visible = Not G_Protected
            .B_Store_Preset.Visible = Not G_Protected Or Not CB_disable_Store_Volumina_Checked
            .B_Load_Preset.Visible = Not G_Protected Or Not CB_disable_Store_Volumina_Checked
            .L_Group_V_P_Name.Visible = Not G_Protected Or Not CB_disable_Store_Volumina_Checked

            .B_Add_Control.Visible = Not G_Protected
            .B_Remove_all_Controls.Visible = Not G_Protected
            .TS_Protect.BackColor = IIf(G_Protected = True, A_Colors.Color_Mute, A_Colors.Dark_48_Button_Back_Enabled)
            .TS_Protect.Text = IIf(G_Protected = True, "Protected", "Protect")
            Handle_Buttons__B_Remove_all_Controls()

            .DGV_Group_List.Columns("C_Group_Name").ReadOnly = G_Protected
            .DGV_Group_List.Columns("C_Group_Memo").ReadOnly = G_Protected

            ' The text is cleared first, so the "Off" default applied later is used only when no
            ' state branch wrote a text.
            .CB_std_GC_OnOff.Text = ""
            ' "No DSCs connected" is chosen only while Group Control is not on. The four branches
            ' after it cover every combination of empty or filled member rows and elements, so one
            ' of them always matches.
            If A_HID.G_NrOfConnectedDSCs = 0 And G_Group_Control_OnOff <> RC_OnOff_e._on Then
                GC_Button_state = GC_Button_state_e.No_DSCs_connected
            ElseIf .DGV_Member_List.Rows.Count > 0 And G_Nr_of_Controls = 0 And G_Nr_of_Setups = 0 Then
                GC_Button_state = GC_Button_state_e.Controls_empty
            ElseIf .DGV_Member_List.Rows.Count = 0 And (G_Nr_of_Controls > 0 Or G_Nr_of_Setups > 0) Then
                GC_Button_state = GC_Button_state_e.Members_empty
            ElseIf .DGV_Member_List.Rows.Count = 0 And G_Nr_of_Controls = 0 And G_Nr_of_Setups = 0 Then
                GC_Button_state = GC_Button_state_e.Members_and_Controls_emtpy
            ElseIf .DGV_Member_List.Rows.Count > 0 And (G_Nr_of_Controls > 0 Or G_Nr_of_Setups > 0) Then
                ' Remote Control being on takes precedence over every RENBELIX availability flag.
                If RC1.CB_std_RC_OnOff.Checked = True Then
                    GC_Button_state = GC_Button_state_e.Members_and_Controls_not_empty_but_RC_On
                Else
                    If G_GC_ON_RENBELIX_found__no_accessible_DSCs_found Then
                        GC_Button_state = GC_Button_state_e.No_GC_ON_RENBELIX_found
                    ElseIf G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible Then
                        GC_Button_state = GC_Button_state_e.Less_GC_ON_RENBELIX_found
                    Else
                        GC_Button_state = GC_Button_state_e.Members_and_Controls_not_empty
                    End If
                End If
            End If

            ' The default colour is the disabled grey; only the states handled below override it.
            Dim GC_Color As Color = A_Colors.Dark_150_Button_Fore_Disabled
            Select Case GC_Button_state
                Case W_Group_Control_Funktionen.GC_Button_state_e.No_DSCs_connected
                    .CB_std_GC_OnOff.Text = "Activate Group Control" + vbCrLf + "(no DSCs connected)"
                    GC_Color = A_Colors.Color_Mute
                ' The empty states only set a hint text; they leave the button disabled in grey.
                Case W_Group_Control_Funktionen.GC_Button_state_e.Controls_empty
                    .CB_std_GC_OnOff.Text = "Activate Group Control" + vbCrLf + "(add Elements)"
                Case W_Group_Control_Funktionen.GC_Button_state_e.Members_empty
                    .CB_std_GC_OnOff.Text = "Activate Group Control" + vbCrLf + "(add Members)"
                Case W_Group_Control_Funktionen.GC_Button_state_e.Members_and_Controls_emtpy
                    .CB_std_GC_OnOff.Text = "Activate Group Control" + vbCrLf + "(add Members and Elements)"
                ' With Remote Control on, the button is also left disabled.
                Case W_Group_Control_Funktionen.GC_Button_state_e.Members_and_Controls_not_empty_but_RC_On
                    .CB_std_GC_OnOff.Text = "Group Control" + vbCrLf + "(Remote on)"
                Case W_Group_Control_Funktionen.GC_Button_state_e.Members_and_Controls_not_empty
                    ' With Group Control already on, the button stays enabled even when no member
                    ' RENBELIX is found, so it can be switched off.
                    If G_Nr_of_Members_with_valid_RENBELIX_found = 0 Then
                        If G_Group_Control_OnOff = RC_OnOff_e._on Then
                            GC_button_Enabled = True
                        Else
                            .CB_std_GC_OnOff.Text = "Activate Group Control" + vbCrLf + "(no connected DSCs detected)"
                            GC_Color = A_Colors.Color_Mute
                        End If
                    Else
                        GC_button_Enabled = True
                    End If
                ' Limited access is the only warning state that still enables the button, shown in
                ' orange.
                Case W_Group_Control_Funktionen.GC_Button_state_e.Less_GC_ON_RENBELIX_found
                    .CB_std_GC_OnOff.Text = "Group Control" + vbCrLf + "(limited access, not all DSCs available)"
                    GC_Color = Color.Orange
                    GC_button_Enabled = True
                ' No RENBELIX available keeps the button disabled and red.
                Case W_Group_Control_Funktionen.GC_Button_state_e.No_GC_ON_RENBELIX_found
                    .CB_std_GC_OnOff.Text = "Group Control" + vbCrLf + "(no RENBELIX available)"
                    GC_Color = Color.Red
            End Select
            ' When enabled and Group Control is on, the state text is replaced by "On" or "On
            ' (limited access)" in white. Example: limited access while on ends as "Group Control
            ' On (limited access)", checked, white.
            .CB_std_GC_OnOff.Enabled = GC_button_Enabled
            If GC_button_Enabled = True Then
                If G_Group_Control_OnOff = RC_OnOff_e._on Then
                    .CB_std_GC_OnOff.Text = IIf(G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible = True, "Group Control" & vbCrLf & "On (limited access)", "Group Control" & vbCrLf & "On")
                    .CB_std_GC_OnOff.Checked = True
                    GC_Color = Color.White
                Else
                    ' While off, a text already written by a state branch (such as limited access)
                    ' is kept; only an empty text becomes "Group Control Off".
                    If .CB_std_GC_OnOff.Text = "" Then
                        .CB_std_GC_OnOff.Text = "Group Control" + vbCrLf + "Off"
                    End If
                    .CB_std_GC_OnOff.Checked = False
                End If
            End If

            .CB_std_GC_OnOff.ForeColor = GC_Color

        End With
    End Sub


    ''' <summary>
    ''' Keeps the last state computed by Handle_Group_Control_Buttons; Group_Control_On is never
    ''' chosen there.
    ''' </summary>
    Public GC_Button_state As GC_Button_state_e = GC_Button_state_e.Members_and_Controls_emtpy
    Public Enum GC_Button_state_e
        Controls_empty = 0
        Members_empty
        Members_and_Controls_emtpy
        Members_and_Controls_not_empty
        Members_and_Controls_not_empty_but_RC_On
        Group_Control_On
        No_DSCs_connected
        No_GC_ON_RENBELIX_found
        Less_GC_ON_RENBELIX_found
    End Enum

    ''' <summary>
    ''' Chooses which grid RENBELIX_Matches reads the row from: the member list or the RENBELIX
    ''' list.
    ''' </summary>
    Public Enum List_Compare
        RENBELIX_Status_with_Member_List = 0
        RENBELIX_Status_with_RENBELIX_List = 1
    End Enum

    ''' <summary>
    ''' Global on/off state. The send routines do nothing while it is _off, and
    ''' Toggle_Group_Control_on_off reads it for the heartbeat picture.
    ''' </summary>
    Public G_Group_Control_OnOff As RC_OnOff_e
    ''' <summary>
    ''' Set when switching off, so Call_From_Timer__Group_Control runs the element timers once more;
    ''' that pass clears it.
    ''' </summary>
    Public F_GC_Off As Boolean
    ''' <summary>
    ''' Width of the member area; Configuration_Area_Visible adds it to or subtracts it from the
    ''' window width.
    ''' </summary>
    Public Width_Configuration As Integer

    Public G_Modified_Group_Control As Boolean

    ''' <summary>
    ''' Number of fully selected member rows, set by Print_Text_B_Remove_Member.
    ''' </summary>
    Public Seleted_Member_cnt As Integer

    ''' <summary>
    ''' Timer ticks left until the next heartbeat toggle; Toggle_Group_Control_on_off resets it to 0
    ''' so the next tick toggles at once.
    ''' </summary>
    Private HeartBeat_Cnt_Group As Integer
    Public PB_Heart_Beat_Group_Visible As Boolean

    Public Structure Group_Member_S
        Public Group_Nr As Integer
        Public Group_Name As String
        Public Input() As Boolean
        Public RENBELIX_ID As Integer
        Public RENBELIX_Name As String
        Public RENBELIX_RENBELIX_MAC_String As String
        Public Channel() As Boolean
        Public Status As String
    End Structure

    ''' <summary>
    ''' Member-list input and channel cells hold bitmaps whose width encodes the state: 13 px means
    ''' selected, 11 px means not selected, 1 px (EmptyPicture) means the RENBELIX has no such input
    ''' or channel. Every selection test compares the width, so replacement images must keep these
    ''' sizes.
    ''' </summary>
    Public Enum IoC_State_e
        not_visible = 1
        not_selected = 11
        selected = 13
    End Enum

    ''' <summary>
    ''' One shared cursor for Reset_RowNr and Get_RENBELIXNr_and_Link_from_Group_List, so two walks
    ''' over the member rows must not be interleaved.
    ''' </summary>
    Private L_RowNr As Integer

    Public Stop_Get_Mute_from_RENBELIX As Boolean

    ''' <summary>
    ''' Indexed (RENBELIXNr, 0..8). Slot 0 is -2000 when the RENBELIX has a selected input. Volume slots hold
    ''' dB, with 111 meaning untouched. Mute slots hold 222 untouched, 0 unmuted or 1 muted.
    ''' </summary>
    Public RENBELIX_In_Volume_dB(,) As Single
    ''' <summary>
    ''' Rebuilt by RENBELIX_In_Mute_dB__Collect_all_Group_Mute in the same (RENBELIXNr, 0..8) shape
    ''' as the volume array. The send routines include a RENBELIX only when slot 0 is -2000.
    ''' </summary>
    Public RENBELIX_In_Mute_dB(,) As Single

    ''' <summary>
    ''' When nonzero, the next send routine restricts itself to the DSCs and inputs that
    ''' Master_Group_Control_In_Volume reports. Every send routine sets it back to 0 at its end, so
    ''' it applies to one send only.
    ''' </summary>
    Public Master_G_Nr As Integer
    Public Master_Group_Control_In_Volume As Group_Control_In_Volume

    ''' <summary>
    ''' True while the volume queue is being filled; the timer routine does not send during that
    ''' time.
    ''' </summary>
    Private RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX_ongoing As Boolean
    ''' <summary>
    ''' Set after a fill and cleared by the timer before it sends, so a fill made during sending is
    ''' picked up on a later tick.
    ''' </summary>
    Private Volume_Something_to_send As Boolean
    ''' <summary>
    ''' True only while the timer copies a queued report; the fill routine waits while it is set.
    ''' </summary>
    Private Call_From_Timer__Send_Command_e_CMD_Encoder_Volume_ongoing As Boolean

    Public A_Volumina_Name() As String = {"nothing Control", "Input Volume", "Input / Channel_Levels", "Fading Speed", "Quick Access", "User or Group Label"}
    ''' <summary>
    ''' Indexed by Setup_ID. yyyyy chooses inputs or channels by the "In" prefix of these names, so
    ''' every input setup name must begin with "In" and no channel name may.
    ''' </summary>
    Public A_Setup_Name() As String = {"nothing Setup", "In Delay", "In PEQ", "Ch Routing", "Ch Gain Mute Phase", "Ch HPF", "Ch LPF", "Ch PEQ", "Ch Limiter", "Ch Delay", "Ch HPF & LPF", "Ch HPF & LPF & PEQ", "Group Label"}

    ' placeholder: the real key values are supplied separately
    Public ReadOnly Key() As UInt32 = New UInt32(255) {}

    ''' <summary>
    ''' Arrays declared with this bound have 26 slots (0..25), so one-based group numbers index them
    ''' directly, while G_Group_Setup__Konflikt uses 0..24. The arrays are sized when the module
    ''' starts, so changing the value later does not resize them.
    ''' </summary>
    Public C_Max_Nr_Of_Groups As Integer = 25

    ''' <summary>
    ''' Indexed by group number 1..25 and filled by Group_Setup__Analyze_G_Group_MaxMS_In.
    ''' </summary>
    Public G_Group_Max_Routing() As Integer = New Integer(C_Max_Nr_Of_Groups) {}
    Public G_Group_MaxMS_In() As Decimal = New Decimal(C_Max_Nr_Of_Groups) {}
    Public G_Group_MaxMS_Ch() As Decimal = New Decimal(C_Max_Nr_Of_Groups) {}

    Public C_Max_Nr_of_Presets As Integer = 20

    Public Max_Nr_Of_Group_Members As Integer = 32
    ''' <summary>
    ''' -1 means no row is selected. Most readers check for &gt; -1, but Count_Setups and
    ''' Count_Volumina index this value directly.
    ''' </summary>
    Public G_RowNr_Selected_Group_List As Integer = -1
    Public G_RowNr_Selected_RENBELIX_List As Integer = -1
    Public G_RowNr_Selected_Member_List As Integer = -1
    Public Last_Font_Size As Integer = 2
    ''' <summary>
    ''' -1 means unset. The combined send writes 20 ms when the value is 0 or less, and
    ''' Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX sets it back to -1 afterwards.
    ''' </summary>
    Public G_Volume_Speed_ms As Single = -1

    Public G_Password_Group As String = "0000"
    Public G_Abstand_Button As Integer = 5

    Public G_Control_Area_X As Integer = 10
    Public G_Control_Area_Location_Y As Integer = 110

    Public C_Standard_Table_Height As Integer = 120
    Public C_Standard_Table_Height_Group_List As Integer = 240
    ''' <summary>
    ''' Drives Configuration_Area_Visible, which shows or hides the RENBELIX, group and member lists
    ''' together.
    ''' </summary>
    Public G_Member_Area_visible As Boolean = True

    ''' <summary>
    ''' Shows or hides the member area and resizes the window. Shown: the width becomes
    ''' Container_Width_TTL + Width_Configuration + 3 * G_Distance_L, e.g. 800 + 300 + 30 = 1130.
    ''' Hidden: the width shrinks by Width_Configuration + G_Distance_L. Replace, Add and Remove
    ''' Member also need protection to be off.
    ''' </summary>
    Public Sub Configuration_Area_Visible()
        With GC
            .CB_Configuration.Checked = G_Member_Area_visible

            .CB_Show_selected_Groups.Visible = G_Member_Area_visible


            .L_RENBELIX.Visible = G_Member_Area_visible
            .L_Group.Visible = G_Member_Area_visible
            .L_Member.Visible = G_Member_Area_visible
            .L_Input.Visible = G_Member_Area_visible
            .L_Channel.Visible = G_Member_Area_visible
            .DGV_RENBELIX_List.Visible = G_Member_Area_visible
            .DGV_Group_List.Visible = G_Member_Area_visible
            .DGV_Member_List.Visible = G_Member_Area_visible
            .B_Replace_RENBELIX.Visible = G_Member_Area_visible And Not G_Protected
            .B_Add_Member.Visible = G_Member_Area_visible And Not G_Protected
            .B_Remove_Member.Visible = G_Member_Area_visible And Not G_Protected
            ' Positions are recomputed after the visibility changes and before the width is
            ' adjusted.
            .Locate_Container()
            .Locate_controls_after_Hide_Show_Resize()

            If G_Member_Area_visible = True Then
                .Width = CInt(CSng(.Container_Width_TTL + Width_Configuration + 3 * G_Distance_L))

                ' When showing, the minimum is raised after the width grows. When hiding, it is
                ' lowered before the width shrinks, because WinForms does not let Width go below
                ' MinimumSize.
                GC.MinimumSize = New Size(3 * G_Distance_L + .GB_Buttons.Width + Width_Configuration, .MinimumSize.Height)
            Else
                GC.MinimumSize = New Size(2 * G_Distance_L + .GB_Buttons.Width, .MinimumSize.Height)
                .Width -= (Width_Configuration + G_Distance_L)
            End If


            .Invalidate()
        End With
    End Sub
    Public Sub Set_W_Group_Control_TS_Status_Text(Text As String)
        GC.TS_Status.Text = Text
    End Sub


    Public Sub Set_W_Group_Control_Size_after_File_Open()
    End Sub

    Public Sub Set_G_Group_Name_RowNr_Selected()
    End Sub


    Public GroupNr_RENBELIX_not_found_cnt(C_Max_Nr_Of_Groups) As Integer
    ''' <summary>
    ''' One queue buffer per RENBELIX number 0..100, filled by RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX.
    ''' Byte 0 is the pending flag and bytes 1..64 are the report. Each inner array must exist
    ''' before those routines index it.
    ''' </summary>
    Public MyVolumeOutputReportBuffer(100)() As Byte

    ''' <summary>
    ''' Both start at (10, 10); the Get_Last_Group_Control_Position functions treat an X of 0 as
    ''' unset and restore this point.
    ''' </summary>
    Public Last_Group_Setup_Position As Point = New Point(10, 10)
    Public Last_Group_Control_Position As Point = New Point(10, 10)

    ''' <summary>
    ''' Returns the last RENBELIX list row whose MAC matches, or -1.
    ''' </summary>
    Private Function Get_RENBELIX_Index(MAC_Short As String) As Integer
        Dim ret As Integer = -1
        With GC
            For Each DGV_Row As DataGridViewRow In .DGV_RENBELIX_List.Rows
                Dim CntrMAC_Short As String
                CntrMAC_Short = CType(.DGV_RENBELIX_List.Rows(DGV_Row.Index).Cells("C_RENBELIX_List_MAC_Short").Value, String)
                If MAC_Short = CntrMAC_Short Then
                    ret = DGV_Row.Index
                End If
            Next
        End With
        Return ret
    End Function


    ''' <summary>
    ''' Marks group membership in G_Group_RENBELIX for one setup element. For each member row of GroupNr
    ''' whose RENBELIX is in the RENBELIX list, bit (GroupNr-1) is added per selected input or channel.
    ''' Example: group 3 adds 4. The bits are summed rather than OR-ed, so each element, input or
    ''' channel and group may be marked only once per fill. A repeat carries into the next group's
    ''' bit.
    ''' </summary>
    Public Sub yyyyy(Element As Setup_ID_e, GroupNr As Integer)
        Dim GroupNr_txt As String
        Dim MAC_Short As String
        Dim IoC As A_Communication.IoC_te
        Dim Name As String
        Dim RowNr As Integer
        With GC

            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
                ' The name and the input-or-channel choice depend only on Element, so they are the
                ' same in every pass of the loop.
                Name = A_Setup_Name(CInt(Element))
                IoC = CType(IIf(Left(Name, 2) = "In", A_Communication.IoC_te.e_In, A_Communication.IoC_te.e_Ch), A_Communication.IoC_te)
                RowNr = DGV_Row.Index
                GroupNr_txt = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value, String)
                MAC_Short = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value, String)
                ' The member cell holds the group number as text and is compared with the integer
                ' GroupNr through VB's implicit conversion.
                If GroupNr_txt = GroupNr Then   ' an all RENBELIX_Group_Nr matching DSCs assign selected Group_Control_Preset to DSCs
                    ' Rows whose MAC is not in the RENBELIX list are logged and skipped, because
                    ' G_Group_RENBELIX is indexed by RENBELIX list row.
                    Dim RENBELIX_Index As Integer = Get_RENBELIX_Index(MAC_Short)
                    If RENBELIX_Index > -1 Then
                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                ' Always tests 1..8. Inputs a RENBELIX lacks hold 1 px pictures,
                                ' so Get_Selected_Input returns False for them.
                                For InNr As Integer = 1 To 8
                                    If Get_Selected_Input(RowNr, InNr) Then
                                        G_Group_RENBELIX(RENBELIX_Index).Element_Nr(CInt(Element)).Element(InNr - 1) += (1 << (GroupNr - 1))
                                    End If
                                Next
                            Case A_Communication.IoC_te.e_Ch
                                For ChNr As Integer = 1 To 8
                                    If Get_Selected_Channel(RowNr, ChNr) Then
                                        ' Single and combined filter kinds mark each other.
                                        ' Example: group 2 with Ch_HPF on channel 1 adds 2 to the
                                        ' Ch_HPF_LPF and CH_HPF_LPF_PEQ slots here and to its own
                                        ' Ch_HPF slot below, so an HPF element of one group and an
                                        ' HPF & LPF element of another show as overlapping.
                                        Select Case Element
                                            Case Setup_ID_e.Ch_HPF
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_HPF_LPF).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.CH_HPF_LPF_PEQ).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                            Case Setup_ID_e.Ch_LPF
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_HPF_LPF).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.CH_HPF_LPF_PEQ).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                            Case Setup_ID_e.Ch_PEQ
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.CH_HPF_LPF_PEQ).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                            Case Setup_ID_e.Ch_HPF_LPF
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_HPF).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_LPF).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                            Case Setup_ID_e.CH_HPF_LPF_PEQ
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_HPF).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_LPF).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                                G_Group_RENBELIX(RENBELIX_Index).Element_Nr(Setup_ID_e.Ch_PEQ).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                        End Select
                                        ' general for HPF, LPF, PEQ, CHROU, CHGMP
                                        G_Group_RENBELIX(RENBELIX_Index).Element_Nr(CInt(Element)).Element(ChNr - 1) += (1 << (GroupNr - 1))
                                    End If
                                Next
                        End Select
                    Else
                        A_Debug_Funktionen.Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: unexpected RENBELIX not avaialble!")
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Refills G_Group_RENBELIX from the Setup elements (each element kind of a group once, see yyyyy)
    ''' and sets G_Group_Setup__Konflikt(Group_Nr - 1, Setup_ID) where an element's inputs or channels
    ''' are also held by another group; the elements then show the overlap.
    ''' </summary>
    Public Sub xxxxx()
        Dim Done As New List(Of Integer)
        ' Sized to the current RENBELIX list, so the row indexes returned by Get_RENBELIX_Index
        ' fit. Every Setup_ID gets eight zeroed slots, one per input or channel.
        ReDim G_Group_RENBELIX(GC.DGV_RENBELIX_List.Rows.Count - 1)
        For i As Integer = 0 To UBound(G_Group_RENBELIX)
            ReDim G_Group_RENBELIX(i).Element_Nr(Setup_ID_e.Max)
            For ID As Integer = 0 To Setup_ID_e.Max
                ReDim G_Group_RENBELIX(i).Element_Nr(ID).Element(7)
            Next
        Next
        ' ReDim clears every conflict flag before the fill, so a flag from an earlier run cannot
        ' survive.
        ReDim G_Group_Setup__Konflikt(C_Max_Nr_Of_Groups - 1, Setup_ID_e.Max)
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                With CType(CE, Group_Control_Base)
                    ' 100 * group + element; labels hold no inputs or channels.
                    If .Group_Nr > 0 And .Setup_ID <> Setup_ID_e.User_Group_Label And Not Done.Contains(100 * .Group_Nr + .Setup_ID) Then
                        Done.Add(100 * .Group_Nr + .Setup_ID)
                        yyyyy(.Setup_ID, .Group_Nr)
                    End If
                End With
            End If
        Next
        ' The key splits back into group (K \ 100) and Setup_ID (K Mod 100); this holds only while
        ' Setup_ID values stay below 100.
        For Each K As Integer In Done
            Dim Bit As Integer = 1 << (K \ 100 - 1)
            For Each RENBELIX As RENBELIX_Element_Index_S In G_Group_RENBELIX
                For Each Bits As Integer In RENBELIX.Element_Nr(K Mod 100).Element
                    ' A slot conflicts when it carries this group's bit plus any other bit.
                    ' Example: groups 1 and 3 on the same channel give Bits 5; for group 1 Bit is
                    ' 1 and for group 3 Bit is 4, so both groups are flagged.
                    If (Bits And Bit) <> 0 And Bits <> Bit Then G_Group_Setup__Konflikt(K \ 100 - 1, K Mod 100) = True
                Next
            Next
        Next
        ' Broadcast after the flags are final, so each Setup element reads complete conflict data.
        Handler_Execute_Setup_Command(G_Controls_Command_e.e_Group_Setup_Konflikt)
    End Sub

    Private Sub Mark_In(RowNr As Integer, bits As Integer)
        With GC
            Dim MAC_Short As String
            MAC_Short = CType(.DGV_RENBELIX_List.Rows(RowNr).Cells("C_RENBELIX_List_MAC_Short").Value, String)
            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
            Next
        End With
    End Sub


    ''' <summary>
    ''' Rewrites the input cells of every member row from its group's routing element. A value of 0
    ''' or more is a bitmask in which bit i selects input i+1. -1, returned when the group has no
    ''' routing element, copies the channel selection onto the inputs. Any other negative value
    ''' leaves the row unchanged.
    ''' </summary>
    Public Sub Routing__Validate_all_Member_IoC_selections()
        Dim RowNr As Integer
        Dim i As Integer

        Dim GroupNr As String
        Dim MAC_Short As String
        Dim ID As String
        Dim Name As String
        Dim ID_Name As String
        Dim RENBELIXNr As Integer
        Dim USB_Path_Short As String


        Dim Group_Routing As Integer
        Dim Nr_of_In As String
        Dim Nr_of_Ch As String
        With GC
            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
                RowNr = DGV_Row.Index


                ID = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value, String)
                Name = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value, String)
                ID_Name = ID + ":" + Name

                MAC_Short = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value, String)
                USB_Path_Short = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_USB_Path").Value, String)
                RENBELIXNr = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value, Integer)
                Nr_of_In = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_In").Value, String)
                Nr_of_Ch = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_Ch").Value, String)
                GroupNr = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value, String)

                ' The group number is passed as text; Handler_Get_Routing compares it late-bound
                ' with each element's Group_Nr.
                Group_Routing = Handler_Get_Routing(GroupNr)
                If Group_Routing >= 0 Then
                    For i = 0 To CType(Nr_of_In, Double) - 1
                        ' Example: routing 5 on a member with 4 inputs selects inputs 1 and 3 and
                        ' deselects 2 and 4. Only the first Nr_of_In cells are written.
                        .DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + (i + 1).ToString("D2")).Value = IIf((Group_Routing And (1 << i)) > 0, My.Resources.Resources.Group_In_Select_11_11, My.Resources.Resources.Group_In_Deselect_11_11)
                    Next
                ElseIf Group_Routing = -1 Then    ' selected Ch
                    For i = 0 To CType(Nr_of_In, Double) - 1
                        ' Channel cell n decides input cell n for n up to the member's input
                        ' count; its bitmap width is read as IoC_State_e.
                        Dim Bitmap_Ch As Bitmap = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + (i + 1).ToString("D2")).Value, Bitmap)
                        Dim State As IoC_State_e = CType(Bitmap_Ch.Size.Width, IoC_State_e)
                        .DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + (i + 1).ToString("D2")).Value = IIf(State = IoC_State_e.selected, My.Resources.Resources.Group_In_Select_11_11, My.Resources.Resources.Group_In_Deselect_11_11)
                    Next
                End If
            Next
        End With
    End Sub

    Public G_Group_Max_MS_In_Group_Change_Routing As Boolean
    ''' <summary>
    ''' Computes per group the smallest input count of its members (starting from 8) and the
    ''' smallest delay over all selected inputs and over all selected channels of connected members.
    ''' Groups without any selection get -1 for that delay.
    ''' </summary>
    Public Sub Group_Setup__Analyze_G_Group_MaxMS_In()
        Dim RowNr As Integer
        Dim MAC_Short As String
        Dim ID As String
        Dim Name As String
        Dim ID_Name As String
        Dim RENBELIXNr As Integer
        Dim USB_Path_Short As String
        Dim Nr_of_In As String
        Dim Nr_of_Ch As String
        Dim GroupNr As String
        Dim InNr As Integer
        Dim ChNr As Integer
        Dim ms_total As Decimal

        For h_GroupNr = 1 To C_Max_Nr_Of_Groups
            For b_InCh_Nr = 0 To 8
                ' 10000000 is a start value above any delay, so the first selected input lowers
                ' it.
                G_Group_MaxMS_In(h_GroupNr) = 10000000
            Next
            For b_InCh_Nr = 0 To 8
                G_Group_MaxMS_Ch(h_GroupNr) = 10000000
                G_Group_Max_Routing(h_GroupNr) = 8
            Next
        Next

        With GC
            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
                RowNr = DGV_Row.Index


                ID = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value, String)
                Name = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value, String)
                ID_Name = ID + ":" + Name

                MAC_Short = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value, String)
                USB_Path_Short = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_USB_Path").Value, String)
                RENBELIXNr = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value, Integer)
                Nr_of_In = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_In").Value, String)
                Nr_of_Ch = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_Ch").Value, String)
                GroupNr = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value, String)
                ' Example: members with 4 and 8 inputs in group 2 leave G_Group_Max_Routing(2) at
                ' 4.
                If G_Group_Max_Routing(CInt(GroupNr)) > CType(Nr_of_In, Double) Then G_Group_Max_Routing(CInt(GroupNr)) = CInt(Nr_of_In)
                ' Members without a connected RENBELIX (-1) still limit the routing count but add no
                ' delay values.
                If RENBELIXNr > -1 Then
                    For InNr = 1 To 8
                        Dim Selected As Boolean = Get_Selected_Input(RowNr, InNr)
                        If Selected = True Then
                            ' Uses the per-input factory delay when the RENBELIX reports factory-flash
                            ' delays, otherwise the RENBELIX's single default delay.
                            If A_HID.RENBELIX_Status(RENBELIXNr).stored_in_Factory_Flash__Delays = True Then
                                ms_total = A_HID.RENBELIX_Status(RENBELIXNr).Factory_Delay_In_ms(InNr - 1)
                            Else
                                ms_total = A_HID.RENBELIX_Status(RENBELIXNr).Default_Delay_per_In_ms
                            End If
                            ' Keeps the smallest value seen. Example: delays of 10 ms and 5 ms in
                            ' one group leave 5.
                            If ms_total < G_Group_MaxMS_In(CInt(GroupNr)) Then
                                G_Group_MaxMS_In(CInt(GroupNr)) = ms_total

                            End If
                        End If
                    Next


                    For ChNr = 1 To 8
                        Dim Selected As Boolean = Get_Selected_Channel(RowNr, ChNr)
                        If Selected = True Then
                            If A_HID.RENBELIX_Status(RENBELIXNr).stored_in_Factory_Flash__Delays = True Then
                                ms_total = A_HID.RENBELIX_Status(RENBELIXNr).Factory_Delay_Ch_ms(ChNr - 1)
                            Else
                                ms_total = A_HID.RENBELIX_Status(RENBELIXNr).Default_Delay_per_Ch_ms
                            End If
                            If ms_total < G_Group_MaxMS_Ch(CInt(GroupNr)) Then
                                G_Group_MaxMS_Ch(CInt(GroupNr)) = ms_total

                            End If
                        End If
                    Next

                End If
            Next
        End With

        ' Groups still at the start value had no selected input or channel and are set to -1, so
        ' callers can tell that case apart.
        For h_GroupNr = 1 To C_Max_Nr_Of_Groups
            For b_InCh_Nr = 0 To 8
                If G_Group_MaxMS_In(h_GroupNr) = 10000000 Then
                    G_Group_MaxMS_In(h_GroupNr) = -1
                End If
            Next
            For b_InCh_Nr = 0 To 8
                If G_Group_MaxMS_Ch(h_GroupNr) = 10000000 Then
                    G_Group_MaxMS_Ch(h_GroupNr) = -1
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Group_Nr is one-based in and out, while the dialog works with zero-based indexes. Group_Nr
    ''' is written only when the dialog returns OK; otherwise the function returns the InitItems
    ''' result unchanged.
    ''' </summary>
    Public Function Get_Group_Nr(ByRef Group_Nr As Integer) As Boolean
        Dim ret As Boolean
        myDialog_Select_Group_Member.Get_Group_Nr = True
        myDialog_Select_Group_Member.L_Dialog_Group_Nr = Group_Nr - 1
        ret = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Group_Nr)
        If ret Then
            If myDialog_Select_Group_Member.ShowDialog() = DialogResult.OK Then
                Group_Nr = myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedIndex + 1
                ret = True
            End If
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Sends the on/off command to every connected RENBELIX that is in the Group Control list, reachable
    ''' by USB or LAN, unlocked and in the other state. The report is built once before the loop and
    ''' reused for each RENBELIX. Byte 10 is only set when switching off.
    ''' </summary>
    Public Sub Toggle_Group_Control_on_off(GC_OnOff As RC_OnOff_e)
        Dim Reply As Boolean
        Debug.WriteLine("")
        Debug.WriteLine("Toggle_Group_Control_on_off: " & IIf(GC_OnOff = RC_OnOff_e._on, "on", "off"))
        ' Both buffers are cleared first, so no earlier bytes go out. Byte 10 therefore stays 0
        ' when switching on.
        A_HID.HID_Clear_InputReport_Buffer()
        A_HID.HID_Clear_OutputReport_Buffer()
        A_HID.MyOutputReportBuffer(6) = CByte(GC_OnOff)
        A_HID.MyOutputReportBuffer(7) = 0
        A_HID.MyOutputReportBuffer(8) = &H88
        A_HID.MyOutputReportBuffer(9) = &HAB
        If GC_OnOff = RC_OnOff_e._off Then A_HID.MyOutputReportBuffer(10) = &H55
        For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
            If A_HID.RENBELIX_Status(RENBELIXNr).In_Group_Control_List And A_HID.Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
                ' Only DSCs whose stored state differs are sent to, so calling again with the same
                ' state sends nothing to DSCs already switched.
                If A_HID.RENBELIX_Status(RENBELIXNr).Group_Control_On <> GC_OnOff Then
                    If A_HID.RENBELIX_Status(RENBELIXNr).Password_is_unlocked Then
                        ' The password check is skipped in the send because Password_is_unlocked
                        ' was tested just before.
                        Reply = A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.eCMD_RCon, RENBELIXNr, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_SkipPWCheck, False)
                        If GC_OnOff = RC_OnOff_e._off Then
                            Dim RENBELIX_List_Nr As Integer = W_Group_Setup_Funktionen.Get_RENBELIX_List_Nr_from_MAC_Short(A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short)
                            ' When switching off, the CRC returned by the RENBELIX is stored as preset
                            ' 0's CRC for that RENBELIX list entry. This is why it is read straight
                            ' after the reply.
                            W_Group_Setup_Funktionen.Set_Group_Preset_CRC_from_InputBuffer_8(W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIX_List_Nr).CRC)
                            Debug.WriteLine("GC Off: RENBELIX: " + A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name + ", Preset 0 DC CRC: " + W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIX_List_Nr).CRC.ToString("X8"))
                        End If
                        ' A RENBELIX without a reply is recorded as off, whatever was requested.
                        A_HID.RENBELIX_Status(RENBELIXNr).Group_Control_On = IIf(Reply, GC_OnOff, RC_OnOff_e._off)
                        ' Called after the new Group_Control_On value is stored, so the status
                        ' update sees it.
                        A_HID.Set_RENBELIX_Status(RENBELIXNr)
                    End If
                End If
            End If
        Next
        ' The heartbeat picture follows the global G_Group_Control_OnOff, not the argument, so
        ' callers set the global first.
        GC.PB_Heart_Beat_Group.Visible = IIf(G_Group_Control_OnOff <> RC_OnOff_e._off, True, False)
        ' Zero makes the next heartbeat tick toggle at once.
        HeartBeat_Cnt_Group = 0
    End Sub

    ''' <summary>
    ''' -100 dB is shown as "Off"; other values get a sign and one decimal. Example: 2.5 gives
    ''' "+2.5", -6 gives "-6.0" and 0 gives "0.0".
    ''' </summary>
    Public Function Get_Volume_Text(value As Single) As String
        Return IIf(value = -100, "Off", value.ToString("+0.0;-0.0;0.0"))
    End Function

    ''' <summary>
    ''' Removes and disposes every Group_Control_Base of the chosen container and then recounts both
    ''' containers. Only Setup and Volumina are mapped to a container.
    ''' </summary>
    Public Sub Remove_all_Controls_from_Container(l_Container As Container_e)
        Dim Container As Group_Control_Container = Nothing
        Select Case l_Container
            Case Container_e.Setup
                Container = GC.GC_Container_Setup
            Case Container_e.Volumina
                Container = GC.GC_Container_Volumina
        End Select
        Dim Removed_cnt As Integer = 0
        ' P_Remove_all_Controls is True only for the duration of the removal loop.
        GC.P_Remove_all_Controls = True
        ' Runs from the last index down, so removing a control does not shift the indexes still to
        ' be visited.
        For i As Integer = Container.Controls.Count To 1 Step -1
            If TypeOf Container.Controls(i - 1) Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(Container.Controls(i - 1), Group_Control_Base)
                Container.Controls.Remove(Element)
                ' Each removed element is disposed here, so no reference to it may be used after
                ' this routine.
                Element.Dispose()
                Removed_cnt += 1
            End If
        Next
        GC.P_Remove_all_Controls = False
        Debug.WriteLine("Controls Removed: " + CStr(Removed_cnt))
        Count_all_Setup_and_Controls()
        Handle_Buttons__B_Remove_all_Controls()
    End Sub

    ''' <summary>
    ''' Recounts only the two totals; the per-kind structures filled by Count_Setups and
    ''' Count_Volumina are left as they are.
    ''' </summary>
    Public Sub Count_all_Setup_and_Controls()
        G_Nr_of_Setups = 0
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then G_Nr_of_Setups += 1
        Next
        G_Nr_of_Controls = 0
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then G_Nr_of_Controls += 1
        Next
    End Sub

    ''' <summary>
    ''' Only Volumina elements are repositioned; Setup elements are not touched here.
    ''' </summary>
    Public Sub Handler_Position_Controls()
        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: -GC- 'Handler_Position_Controls'")
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Position_Control(False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Notifies Volumina elements first and Setup elements second.
    ''' </summary>
    Public Sub Handler_DSCs_Changed()
        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: -GC- 'Handler_DSCs_Changed'")
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.DSCs_Changed()
            End If
        Next
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.DSCs_Changed()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called after both switching on and switching off; each element reads the global state
    ''' itself. The order is Volumina first, then Setup.
    ''' </summary>
    Public Sub Handler_GC_On_activated()
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.GC_On_activated()
            End If
        Next
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.GC_On_activated()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the Routing value of the group's routing element, or -1 when the group has none. If
    ''' several match, the last one in control order wins. Group_Nr is compared late-bound, so the
    ''' text "3" matches an element with Group_Nr 3.
    ''' </summary>
    Public Function Handler_Get_Routing(Group_Nr As Object) As Integer
        Dim ret As Integer = -1
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Setup_Routing Then
                Dim Routing_Element As Group_Setup_Routing = CType(CE, Group_Setup_Routing)
                If Routing_Element.Group_Nr = Group_Nr Then ret = Routing_Element.P_Class_Routing.Routing
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Elements get the command only through G_Controls_Command, which holds it just while this
    ''' loop runs and is reset to e_Nothing_to_do afterwards.
    ''' </summary>
    Public Sub Handler_Execute_Volumina_Command(Controls_Command As G_Controls_Command_e)
        If G_Controls_Command <> G_Controls_Command_e.e_Nothing_to_do Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Handler_Execute_Controls_Command': Double Call of function, Command not empty!")
        G_Controls_Command = Controls_Command
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Execute_Controls_Command()
            End If
        Next
        G_Controls_Command = G_Controls_Command_e.e_Nothing_to_do
    End Sub

    ''' <summary>
    ''' The Setup counterpart of the Volumina broadcast, with the same rule for G_Controls_Command.
    ''' </summary>
    Public Sub Handler_Execute_Setup_Command(Controls_Command As G_Controls_Command_e)
        If G_Controls_Command <> G_Controls_Command_e.e_Nothing_to_do Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Handler_Execute_Controls_Command': Double Call of function, Command not empty!")
        G_Controls_Command = Controls_Command
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Execute_Controls_Command()
            End If
        Next
        G_Controls_Command = G_Controls_Command_e.e_Nothing_to_do
    End Sub

    ''' <summary>
    ''' Clears only the member rows; counts, lists and elements are not updated here.
    ''' </summary>
    Public Sub Remove_all_Members()
        GC.DGV_Member_List.Rows.Clear()
    End Sub

    ''' <summary>
    ''' While Group Control is not off, the picture flips once every fourth call. From a count of 0
    ''' it flips and sets 4, then counts 3, 2, 1, 0, and flips again on the fifth call.
    ''' </summary>
    Public Sub Call_From_Timer__Heart_Beat_Group()
        Dim Toggle As Boolean = True
        If G_Group_Control_OnOff <> RC_OnOff_e._off Then
            If HeartBeat_Cnt_Group <= 0 Then
                HeartBeat_Cnt_Group = 4
                ' Toggle is always True, so the Xor simply inverts the stored visibility.
                PB_Heart_Beat_Group_Visible = PB_Heart_Beat_Group_Visible Xor Toggle
                GC.PB_Heart_Beat_Group.Visible = PB_Heart_Beat_Group_Visible
            End If
            HeartBeat_Cnt_Group -= 1
        End If
    End Sub

    ''' <summary>
    ''' Runs every Volumina element's timer routine while Group Control is not off, plus one last
    ''' pass after switching off, when F_GC_Off is set; that pass clears the flag.
    ''' </summary>
    Public Sub Call_From_Timer__Group_Control()
        If G_Group_Control_OnOff <> RC_OnOff_e._off Or F_GC_Off Then
            For Each CE As Control In GC.GC_Container_Volumina.Controls
                If TypeOf CE Is Group_Control_Base Then
                    Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                    Element.Call_from_Timer()
                End If
            Next
            F_GC_Off = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the caller's CRC to 0 through ByRef; only CRC is read.
    ''' </summary>
    Public Sub Invalidate_CRC(ByRef CRC As UInt32, Setup_ID As Setup_ID_e, RENBELIX_List_Nr As Integer)
        If CRC <> 0 Then CRC = 0
    End Sub

    ''' <summary>
    ''' Notifies Volumina elements first and Setup elements second.
    ''' </summary>
    Public Sub Call_Members_Changed()
        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: Call all Control 'Members_Changed()'")
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Members_Changed()
            End If
        Next
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Members_Changed()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks every element in both containers to refresh its group number, Volumina first.
    ''' </summary>
    Public Sub Call_Refresh_Group_Nr()
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Refresh_Group_Nr()
            End If
        Next
        For Each CE As Control In GC.GC_Container_Setup.Controls
            If TypeOf CE Is Group_Control_Base Then
                Dim Element As Group_Control_Base = CType(CE, Group_Control_Base)
                Element.Refresh_Group_Nr()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares the RENBELIX's status MAC with the row's MAC. When the row MAC is "F:FF:FF", it
    ''' compares the row's ID and Name, joined without separator, with old_ID + old_Name instead.
    ''' Example: ID "3" and Name "Stage" match only "3Stage".
    ''' </summary>
    Public Function RENBELIX_Matches(RENBELIXNr As Integer, RENBELIX_List_or_Member_Nr As Integer, compare As List_Compare, old_ID As String, old_Name As String) As Boolean
        Dim ret As Boolean = False
        Dim List_ID_Name As String
        Dim List_MAC_Short As String
        Dim Member_MAC_Short As String
        Dim Member_ID_Name As String
        Dim RENBELIX_MAC_Short As String = A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short
        Dim MAC_Short As String = ""
        Dim ID_Name As String = ""
        Select Case compare
            Case List_Compare.RENBELIX_Status_with_RENBELIX_List
                With GC.DGV_RENBELIX_List
                    ' & turns empty cells into empty text, so a row without ID or name yields "".
                    List_ID_Name = CType(.Rows(RENBELIX_List_or_Member_Nr).Cells("C_RENBELIX_List_ID").Value & .Rows(RENBELIX_List_or_Member_Nr).Cells("C_RENBELIX_List_Name").Value, String)
                    List_MAC_Short = CType(.Rows(RENBELIX_List_or_Member_Nr).Cells("C_RENBELIX_List_MAC_Short").Value, String)
                End With
                MAC_Short = List_MAC_Short
                ID_Name = List_ID_Name
            Case List_Compare.RENBELIX_Status_with_Member_List
                With GC
                    Member_ID_Name = CType(.DGV_Member_List.Rows(RENBELIX_List_or_Member_Nr).Cells("C_Member_ID").Value & .DGV_Member_List.Rows(RENBELIX_List_or_Member_Nr).Cells("C_Member_Name").Value, String)
                    Member_MAC_Short = CType(.DGV_Member_List.Rows(RENBELIX_List_or_Member_Nr).Cells("C_Member_MAC_Short").Value, String)
                End With
                MAC_Short = Member_MAC_Short
                ID_Name = Member_ID_Name
        End Select
        If MAC_Short <> "F:FF:FF" Then
            If RENBELIX_MAC_Short = MAC_Short Then ret = True
        ElseIf ID_Name <> "" And old_ID + old_Name = ID_Name Then
            ret = True
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Rows are found by the old ID and Name but filled from RENBELIX_Status, so RENBELIX_Status must already
    ''' hold the new values. An empty name is shown as "-no name-" in the RENBELIX list only.
    ''' </summary>
    Public Sub ID_or_Name_Changed(RENBELIXNr As Integer, old_ID As String, old_Name As String)
        Dim RowNr_Member As Integer
        Dim RowNr_RENBELIX As Integer
        With GC
            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
                RowNr_Member = DGV_Row.Index
                If RENBELIX_Matches(RENBELIXNr, RowNr_Member, List_Compare.RENBELIX_Status_with_Member_List, old_ID, old_Name) Then
                    .DGV_Member_List.Rows(RowNr_Member).Cells("C_Member_ID").Value = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_ID
                    .DGV_Member_List.Rows(RowNr_Member).Cells("C_Member_Name").Value = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name
                End If
            Next
        End With
        With GC
            For Each DGV_Row As DataGridViewRow In .DGV_RENBELIX_List.Rows
                RowNr_RENBELIX = DGV_Row.Index
                If RENBELIX_Matches(RENBELIXNr, RowNr_RENBELIX, List_Compare.RENBELIX_Status_with_RENBELIX_List, old_ID, old_Name) Then
                    .DGV_RENBELIX_List.Rows(RowNr_RENBELIX).Cells("C_RENBELIX_List_ID").Value = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_ID
                    .DGV_RENBELIX_List.Rows(RowNr_RENBELIX).Cells("C_RENBELIX_List_Name").Value = IIf(A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name = "", "-no name-", A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name)
                End If
            Next
        End With
        ' Elements are notified only after both grids hold the new ID and name.
        Call_Members_Changed()
    End Sub

    ''' <summary>
    ''' Counts fully selected rows through SelectedRows; cells selected on their own do not count,
    ''' hence the "select full Rows" hint. The button is enabled for one or more rows.
    ''' </summary>
    Public Sub Print_Text_B_Remove_Member()
        Dim state As Boolean
        With GC
            .B_Remove_Member.Visible = Not G_Protected
            Seleted_Member_cnt = 0
            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.SelectedRows
                Seleted_Member_cnt += 1
            Next
            Select Case Seleted_Member_cnt
                Case 0
                    state = False
                    .B_Remove_Member.Text = "Remove Member" + vbCrLf + "(select full Rows)"
                Case 1
                    state = True
                    .B_Remove_Member.Text = "Remove Member" + vbCrLf + "(" + CStr(Seleted_Member_cnt) + ")"
                Case Else
                    state = True
                    .B_Remove_Member.Text = "Remove Members" + vbCrLf + "(" + CStr(Seleted_Member_cnt) + ")"
            End Select
            .B_Remove_Member.My_Enabled = state
        End With
    End Sub

    ''' <summary>
    ''' A RENBELIX counts as available only with an HID handle (a LAN link has none), a USB or LAN
    ''' link, a reply from its application and the Group Control bit set.
    ''' </summary>
    Private Function RENBELIX_available(RENBELIXNr As Integer) As Boolean
        Dim ret As Boolean = False
        If Not IsNothing(A_HID.RENBELIX_Status(RENBELIXNr).HID_Handle) Or A_HID.RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
            If A_HID.Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
                If A_HID.RENBELIX_Status(RENBELIXNr).Reply_from_Application And A_HID.RENBELIX_Status(RENBELIXNr).d_bit_Group_Control Then ret = True
            End If
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Raises max_in and max_ch to the highest selected input or channel in any member row of the
    ''' selected RENBELIX. Values passed in are kept if higher. Example: inputs 2 and 5 selected give
    ''' max_in 5. Requires a selected RENBELIX row (index ≥ 0).
    ''' </summary>
    Public Sub Check_Nrof_In_and_Ch(ByRef max_in As Integer, ByRef max_ch As Integer)
        Dim RowNr As Integer
        With GC
            Dim MAC_Short As String = CType(.DGV_RENBELIX_List.Rows(G_RowNr_Selected_RENBELIX_List).Cells("C_RENBELIX_List_MAC_Short").Value, String)
            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
                RowNr = DGV_Row.Index
                If .DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value = MAC_Short Then
                    For InNr As Integer = 1 To 8
                        Dim Bitmap_In As Bitmap = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + InNr.ToString("D2")).Value, Bitmap)
                        Dim Bitmap_Width As Integer = Bitmap_In.Width
                        If Bitmap_Width = 13 And max_in < InNr Then max_in = InNr
                    Next
                    For ChNr As Integer = 1 To 8
                        Dim Bitmap_Ch As Bitmap = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + ChNr.ToString("D2")).Value, Bitmap)
                        Dim Bitmap_Width As Integer = Bitmap_Ch.Width
                        If Bitmap_Width = 13 And max_ch < ChNr Then max_ch = ChNr
                    Next
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' The button is enabled only with a selected RENBELIX row and replacement candidates reported by
    ''' the dialog. The dialog is told the highest input and channel in use.
    ''' </summary>
    Public Sub Print_Text__B_Replace_RENBELIX()
        Dim state As Boolean = False
        With GC
            Dim MAC_Short As String
            Dim ID As String
            Dim Name As String
            Dim NrOfIn As Integer = 0
            Dim NrOfCh As Integer = 0
            If G_RowNr_Selected_RENBELIX_List > -1 Then
                MAC_Short = CType(.DGV_RENBELIX_List.Rows(G_RowNr_Selected_RENBELIX_List).Cells("C_RENBELIX_List_MAC_Short").Value, String)
                ID = CType(.DGV_RENBELIX_List.Rows(G_RowNr_Selected_RENBELIX_List).Cells("C_RENBELIX_List_ID").Value, String)
                Name = CType(.DGV_RENBELIX_List.Rows(G_RowNr_Selected_RENBELIX_List).Cells("C_RENBELIX_List_Name").Value, String)
                Check_Nrof_In_and_Ch(NrOfIn, NrOfCh)
                myDialog_Select_Group_Member.NrOfIn = NrOfIn
                myDialog_Select_Group_Member.NrOfCh = NrOfCh
                myDialog_Select_Group_Member.MAC_Short = MAC_Short
                ' The dialog's availability check reads the NrOfIn, NrOfCh and MAC_Short values
                ' set just before, so they must be set first.
                state = CBool(myDialog_Select_Group_Member.Are_DSCs_for_Replacement_available())
            End If
            .B_Replace_RENBELIX.My_Enabled = CBool(G_RowNr_Selected_RENBELIX_List > -1) And state
        End With
    End Sub

    ''' <summary>
    ''' Sets "Add Element" plus "number: name" of the selected group. If the text plus 10 px does
    ''' not fit the button width, only its first 25 characters are shown followed by "...". With no
    ''' group selected, the text is left as it is.
    ''' </summary>
    Public Sub Print_Text_B_Add_Control_Text()
        With GC
            If G_RowNr_Selected_Group_List > -1 Then
                Dim Group_Text As String = CStr(G_RowNr_Selected_Group_List + 1) + ": " & .DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Name").Value
                If TextRenderer.MeasureText(Group_Text, .B_Add_Control.Font).Width + 10 > .B_Add_Control.Width Then
                    .B_Add_Control.Text = "Add Element" + vbCrLf + Left(Group_Text, 25) + "..."
                Else
                    .B_Add_Control.Text = "Add Element" + vbCrLf + Group_Text
                End If
            End If
        End With
    End Sub

    Public Sub Print_Text_CB_Configuration()
        With GC
        End With
    End Sub

    ''' <summary>
    ''' Counts connected DSCs that RENBELIX_available accepts and compares them with the DSCs
    ''' already in the selected group. Without a selected group, the button is disabled and its text
    ''' is left unchanged.
    ''' </summary>
    Public Sub Print_Text_B_Add_Member()
        Dim state As Boolean = False
        Dim Nr_of_DSCs_in_Group As Integer
        Dim Nr_of_DSCs_not_in_Group As Integer = 0
        Dim Group_Members As String
        Dim Nr_of_available_DSCs As Integer = 0
        With GC
            .B_Add_Member.Visible = Not G_Protected
            If G_RowNr_Selected_Group_List > -1 Then
                Print_Text_B_Add_Control_Text()
                Group_Members = CType(.DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Members").Value, String)
                For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
                    ' Adds 1 for each connected RENBELIX that passes the availability test.
                    Nr_of_available_DSCs += IIf(RENBELIX_available(RENBELIXNr), 1, 0)
                Next
                Nr_of_DSCs_in_Group = Check_if_all_Available_DSCs_are_included_in_one_Group(G_RowNr_Selected_Group_List)
                Nr_of_DSCs_not_in_Group = Nr_of_available_DSCs - Nr_of_DSCs_not_in_Group
                ' "All selected" is shown only when the group has members and every available RENBELIX
                ' is already in it.
                If Nr_of_available_DSCs = 0 Then
                    .B_Add_Member.Text = "Add Member" + vbCrLf + "(no RENBELIX connected)"
                    .B_Add_Member.My_ForeColor = A_Colors.Color_Mute
                ElseIf Group_Members <> "" And Nr_of_DSCs_in_Group = Nr_of_available_DSCs Then
                    .B_Add_Member.Text = "Add Member" + vbCrLf + "(all available DSCs selected for this Group)"
                    .B_Add_Member.My_ForeColor = A_Colors.Dark_220
                Else
                    .B_Add_Member.Text = "Add Member to" + vbCrLf + CStr(G_RowNr_Selected_Group_List + 1) + ": " & .DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Name").Value
                    state = CBool(Nr_of_available_DSCs > 0)
                    .B_Add_Member.My_ForeColor = A_Colors.Dark_220
                End If
            End If
            ' state becomes True only in the last branch with at least one available RENBELIX, so
            ' both the warning texts disable the button.
            .B_Add_Member.My_Enabled = state
        End With
    End Sub

    ''' <summary>
    ''' GroupNr is the zero-based group row; member rows store one-based group numbers, hence
    ''' GroupNr + 1. Returns how many connected DSCs are matched by at least one member row of that
    ''' group. RENBELIX_found has 101 slots, so at most 101 connected DSCs are counted.
    ''' </summary>
    Public Function Check_if_all_Available_DSCs_are_included_in_one_Group(GroupNr As Integer) As Integer
        Dim ret As Integer = 0
        Dim Member_GroupNr As String
        Dim Member_MAC_Short As String
        Dim Member_ID As String
        Dim Member_Name As String
        Dim Member_ID_Name As String
        Dim RowNr As Integer
        Dim RENBELIX_found(100) As Boolean
        With GC.DGV_Member_List
            ' The array is new on every call, so this reset only restates False for the connected
            ' slots.
            For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
                RENBELIX_found(RENBELIXNr) = False
            Next
            For Each DGV_Row As DataGridViewRow In .Rows
                RowNr = DGV_Row.Index
                Member_GroupNr = CType(.Rows(RowNr).Cells("C_Member_GroupNr").Value, String)
                Member_MAC_Short = CType(.Rows(RowNr).Cells("C_Member_MAC_Short").Value, String)
                Member_ID = CType(.Rows(RowNr).Cells("C_Member_ID").Value, String)
                Member_Name = CType(.Rows(RowNr).Cells("C_Member_Name").Value, String)
                Member_ID_Name = Member_ID + ":" + Member_Name
                ' Member rows store the one-based group number as text; VB converts it for the
                ' comparison.
                If GroupNr + 1 = Member_GroupNr Then
                    For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
                        Dim RENBELIX_MAC_Short As String = A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short
                        Dim RENBELIX_ID As String = CStr(A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_ID)
                        Dim RENBELIX_Name As String = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name
                        Dim RENBELIX_ID_Name As String = RENBELIX_ID + ":" + RENBELIX_Name
                        ' A member with a real MAC is matched by MAC only; a member with "F:FF:FF"
                        ' is matched by "ID:Name".
                        If Member_MAC_Short <> "F:FF:FF" Then
                            If Member_MAC_Short = RENBELIX_MAC_Short Then
                                RENBELIX_found(RENBELIXNr) = True
                                ' Exit For stops at the first match, so one member row marks at
                                ' most one connected RENBELIX.
                                Exit For
                            End If
                        ElseIf Member_ID_Name <> "" Then
                            If Member_ID_Name = RENBELIX_ID_Name Then
                                RENBELIX_found(RENBELIXNr) = True
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
            For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
                If RENBELIX_found(RENBELIXNr) Then ret += 1
            Next
        End With
        Return ret
    End Function

    ''' <summary>
    ''' Searches the member rows of group GroupNr for this RENBELIX, by MAC, or by ID and Name
    ''' joined without separator when the row MAC is "F:FF:FF". GroupNr 0 or less returns False.
    ''' </summary>
    Public Function Check_if_RENBELIX_is_already_in_RENBELIX_List(RENBELIXNr As Integer, GroupNr As Integer) As Boolean
        Dim ret As Boolean = False
        Dim RENBELIX_MAC_Short As String = A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short
        Dim RENBELIX_ID As String = CStr(A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_ID)
        Dim RENBELIX_Name As String = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name
        Dim RENBELIX_ID_Name As String = RENBELIX_ID + RENBELIX_Name
        Dim Member_MAC_Short As String
        Dim Member_ID_Name As String
        Dim Member_GroupNr As Integer
        If GroupNr > 0 Then
            With GC.DGV_Member_List
                For Each DGV_Row As DataGridViewRow In .Rows
                    Member_MAC_Short = CType(.Rows(DGV_Row.Index).Cells("C_Member_MAC_Short").Value, String)
                    Member_ID_Name = CType(.Rows(DGV_Row.Index).Cells("C_Member_ID").Value & .Rows(DGV_Row.Index).Cells("C_Member_Name").Value, String)
                    Member_GroupNr = CInt(.Rows(DGV_Row.Index).Cells("C_Member_GroupNr").Value)
                    If Member_GroupNr = GroupNr Then
                        If Member_MAC_Short <> "F:FF:FF" Then
                            If Member_MAC_Short = RENBELIX_MAC_Short Then
                                ret = True
                                Exit For
                            End If
                        ElseIf Member_ID_Name <> "" Then
                            If Member_ID_Name = RENBELIX_ID_Name Then
                                ret = True
                                Exit For
                            End If
                        End If
                    End If
                Next
            End With
        ElseIf GroupNr = -1 Then
            ret = False
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Bit InNr-1 is set for each selected input up to the RENBELIX's input count. IoCNr is the first
    ''' selected input, or 0 if none. Example: inputs 2 and 4 selected give Link_Bits 10 (binary
    ''' 1010) and IoCNr 2.
    ''' </summary>
    Public Sub Get_Link_In(RowNr As Integer, RENBELIXNr As Integer, ByRef Link_Bits As UInt32, ByRef IoCNr As Integer)
        Link_Bits = 0
        IoCNr = 0
        For InNr As Integer = 1 To A_HID.RENBELIX_Status(RENBELIXNr).NrOfIn
            Dim Bitmap_In As Bitmap = CType(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + InNr.ToString("D2")).Value, Bitmap)
            If Bitmap_In.Size.Width = 13 Then
                Link_Bits += (1 << (InNr - 1))
                If IoCNr = 0 Then IoCNr = InNr
            End If
        Next
    End Sub

    ''' <summary>
    ''' The channel counterpart of Get_Link_In: bit ChNr-1 for each selected channel up to the
    ''' RENBELIX's channel count, and IoCNr is the first selected channel. Example: channels 1 and 3
    ''' give Link_Bits 5 and IoCNr 1.
    ''' </summary>
    Public Sub Get_Link_Ch(RowNr As Integer, RENBELIXNr As Integer, ByRef Link_Bits As UInt32, ByRef IoCNr As Integer)
        Link_Bits = 0
        IoCNr = 0
        For ChNr As Integer = 1 To A_HID.RENBELIX_Status(RENBELIXNr).NrOfCh
            Dim Bitmap_Ch As Bitmap = CType(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + ChNr.ToString("D2")).Value, Bitmap)
            If Bitmap_Ch.Size.Width = 13 Then
                Link_Bits += (1 << (ChNr - 1))
                If IoCNr = 0 Then IoCNr = ChNr
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first connected RENBELIX matching the MAC, or by name and ID when the MAC is
    ''' "F:FF:FF". Returns -1 if none matches.
    ''' </summary>
    Public Function Check_Network_List(RENBELIX_Name As String, RENBELIX_ID As Integer, MAC_Short As String) As Integer
        Dim ret As Integer = -1
        For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
            If MAC_Short <> "F:FF:FF" Then
                If MAC_Short = A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short Then
                    ret = RENBELIXNr
                    Exit For
                End If
            Else
                If RENBELIX_Name = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name And RENBELIX_ID = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_ID Then
                    ret = RENBELIXNr
                    Exit For
                End If
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Restarts Get_RENBELIXNr_and_Link_from_Group_List at the first member row.
    ''' </summary>
    Public Sub Reset_RowNr()
        L_RowNr = 0
    End Sub

    ''' <summary>
    ''' Iterator over member rows of Group_Nr. Each call continues at L_RowNr, so Reset_RowNr must
    ''' run before the first call. It returns False when no further row of the group exists. A found
    ''' row returns True even if its RENBELIX is not on the network; RENBELIXNr and the link values are then
    ''' left as the caller passed them. A member with RENBELIXNr -1 returns RENBELIXNr = -1.
    ''' </summary>
    Public Function Get_RENBELIXNr_and_Link_from_Group_List(Group_Nr As Integer, ByRef RENBELIXNr As Integer, ByRef LinkBits_In As UInt32, ByRef LinkBits_Ch As UInt32, ByRef l_InNr As Integer, ByRef l_ChNr As Integer) As Boolean
        Dim ret As Boolean = False
        Try
            If GC.DGV_Member_List.Rows.Count > 0 Then
                Dim found As Boolean
                Dim at_End As Boolean
                Dim RowNr As Integer
                at_End = CBool(L_RowNr >= GC.DGV_Member_List.Rows.Count)
                If Not at_End Then
                    ' L_RowNr is advanced past every row examined, including the found one, so the
                    ' next call resumes after it.
                    Do
                        found = CBool(Group_Nr = GC.DGV_Member_List.Rows(L_RowNr).Cells("C_Member_GroupNr").Value)
                        RowNr = L_RowNr
                        L_RowNr += 1
                        at_End = CBool(L_RowNr >= GC.DGV_Member_List.Rows.Count)
                    Loop While Not found And Not at_End
                    If found Then
                        Dim Member_RENBELIXNr As Integer = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value)
                        If Member_RENBELIXNr > -1 Then
                            ' The connected RENBELIX is looked up by name, ID and MAC through
                            ' Check_Network_List, not by the stored C_Member_Nr.
                            Dim Network_RENBELIXNr As Integer = Check_Network_List(CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value), CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value), CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value))
                            If Network_RENBELIXNr > -1 Then
                                Get_Link_In(RowNr, Network_RENBELIXNr, LinkBits_In, l_InNr)
                                Get_Link_Ch(RowNr, Network_RENBELIXNr, LinkBits_Ch, l_ChNr)
                                RENBELIXNr = Network_RENBELIXNr
                            End If
                        Else
                            RENBELIXNr = -1
                        End If
                        ret = True
                    End If
                End If
            End If
        Catch ex As Exception
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Get_RENBELIXNr_and_Link_from_Group_List'")
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Resets every connected RENBELIX's list flag before marking, so DSCs removed from the member list
    ''' lose it. G_Nr_of_DSCs_with_Group counts matching rows, so a RENBELIX in two groups counts twice.
    ''' </summary>
    Public Sub Mark_all_Group_DSCs_if_they_belong_to_any_Group()
        Dim RENBELIXNr As Integer
        For RENBELIXNr = 0 To A_HID.G_NrOfConnectedDSCs - 1
            A_HID.RENBELIX_Status(RENBELIXNr).In_Group_Control_List = False
        Next
        G_Nr_of_DSCs_with_Group = 0
        For RowNr As Integer = 0 To GC.DGV_Member_List.Rows.Count - 1
            ' Each matching row sets the flag, and a row without a connected RENBELIX changes
            ' nothing.
            Dim Network_RENBELIXNr As Integer = Check_Network_List(CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value), CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value), CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value))
            If Network_RENBELIXNr > -1 Then
                G_Nr_of_DSCs_with_Group += 1
                A_HID.RENBELIX_Status(Network_RENBELIXNr).In_Group_Control_List = True
            End If
        Next
    End Sub

    Public Sub Send_Final_Clear_after_GC_Off()
    End Sub

    ''' <summary>
    ''' DSCs replying from their bootloader are never matched. For each RENBELIX the MAC is tried before
    ''' the ID and Name.
    ''' </summary>
    Public Function Get_RENBELIXNr_from_MemberNr(MemberNr As Integer) As Integer
        Dim ret As Integer = -1
        Dim MAC_Short As String
        Dim USB_Path_Short As String
        Dim ID As String
        Dim Name As String
        Dim ID_Name As String
        With GC
            ID = CType(.DGV_Member_List.Rows(MemberNr).Cells("C_Member_ID").Value, String)
            Name = CType(.DGV_Member_List.Rows(MemberNr).Cells("C_Member_Name").Value, String)
            ID_Name = ID + ":" + Name
            MAC_Short = CType(.DGV_Member_List.Rows(MemberNr).Cells("C_Member_MAC_Short").Value, String)
            USB_Path_Short = CType(.DGV_Member_List.Rows(MemberNr).Cells("C_Member_USB_Path").Value, String)
            For RENBELIXNr As Integer = 0 To A_HID.G_NrOfConnectedDSCs - 1
                If A_HID.RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then
                    Continue For
                End If
                If MAC_Short = A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short Then
                    ret = RENBELIXNr
                    Exit For
                End If
                ' Unlike Check_Network_List, the "ID:Name" test also runs for members with a real
                ' MAC, after the MAC test fails for that RENBELIX.
                If ID_Name = CStr(A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_ID) + ":" + A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name Then
                    ret = RENBELIXNr
                    Exit For
                End If
            Next
        End With
        Return ret
    End Function

    ''' <summary>
    ''' ORs each member's selected inputs and channels into the Input_is_used and Channel_is_used
    ''' flags of preset PNr. Flags already True stay True, so any reset has to happen before this
    ''' call. Rows whose RENBELIX list entry or preset In array is missing are skipped.
    ''' </summary>
    Public Sub Get_Selected_IoC_for_Overview(PNr As Integer)
        Dim RowNr As Integer
        Dim RENBELIXNr As Integer
        Dim GroupNr As Integer
        Dim RENBELIX_List_Nr As Integer
        Dim MAC_Short As String
        Dim is_used As Boolean
        For Each DGV_Row As DataGridViewRow In GC.DGV_Member_List.Rows
            RowNr = DGV_Row.Index
            RENBELIXNr = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value)
            GroupNr = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value)
            MAC_Short = CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value)
            ' The RENBELIX list entry is found from the MAC together with the member's RENBELIX
            ' number.
            RENBELIX_List_Nr = W_Group_Setup_Funktionen.Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Short, RENBELIXNr)
            If RENBELIX_List_Nr > -1 Then
                If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr).In) Then
                    For InNr As Integer = 1 To 8
                        is_used = W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr).In(InNr).Input_is_used Or Get_Selected_Input(RowNr, InNr)
                        W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr).In(InNr).Input_is_used = is_used
                    Next
                    For ChNr As Integer = 1 To 8
                        is_used = W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr).Ch(ChNr).Channel_is_used Or Get_Selected_Channel(RowNr, ChNr)
                        W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr).Ch(ChNr).Channel_is_used = is_used
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only a 13 px bitmap counts as selected; the 11 px and 1 px pictures both return False. The
    ''' cell must hold a Bitmap.
    ''' </summary>
    Public Function Get_Selected_Input(RowNr As Integer, InNr As Integer) As Boolean
        Dim Bitmap_In As Bitmap = CType(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + InNr.ToString("D2")).Value, Bitmap)
        Return IIf(Bitmap_In.Size.Width = 13, True, False)
    End Function

    ''' <summary>
    ''' The parameter is named InNr but indexes the channel cells C_Member_Ch_01..08.
    ''' </summary>
    Public Function Get_Selected_Channel(RowNr As Integer, InNr As Integer) As Boolean
        Dim Bitmap_Ch As Bitmap = CType(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + InNr.ToString("D2")).Value, Bitmap)
        Return IIf(Bitmap_Ch.Size.Width = 13, True, False)
    End Function

    Public Sub RENBELIX_In_Mute_dB__Redim_Preserve()
    End Sub

    Public Sub Init_RENBELIX_In_Mute_dB()
    End Sub

    ''' <summary>
    ''' Builds the mute array and then the volume array without sending anything.
    ''' </summary>
    Public Sub Collect_All_Group_Volume_and_Mute()
        RENBELIX_In_Mute_dB__Collect_all_Group_Mute()
        RENBELIX_In_Volume_dB__Collect_All_Group_Volume()
    End Sub

    ''' <summary>
    ''' Builds both arrays, sends one combined report per RENBELIX and then sets the fading speed
    ''' back to -1, so the next combined send uses 20 ms unless it is set again.
    ''' </summary>
    Public Sub Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(Show_Values As Boolean)
        RENBELIX_In_Mute_dB__Collect_all_Group_Mute()
        RENBELIX_In_Volume_dB__Collect_All_Group_Volume()
        RENBELIX_In_Volume_dB__Send_all_Volume_and_Mute_to_RENBELIX(Show_Values)
        G_Volume_Speed_ms = -1
    End Sub

    ''' <summary>
    ''' Sends volume and mute in one report per RENBELIX, mode 3 in byte 6. Layout: one Single per input
    ''' at offset 9 + (InNr-1)*4 (input 1 at 9..12, input 8 at 37..40), one mute byte per input at
    ''' 47..54, fading speed at 57 and master dB at 61.
    ''' </summary>
    Public Sub RENBELIX_In_Volume_dB__Send_all_Volume_and_Mute_to_RENBELIX(Show_Values As Boolean)
        Dim Max_RENBELIXNr As Integer
        Dim Max_InNr As Integer
        Dim Check_Value As Single
        Dim Master_dB As Single = 0
        If G_Group_Control_OnOff <> RC_OnOff_e._off Then
            Debug.WriteLine(vbCrLf + "FUNCTION: 'RENBELIX_In_Volume_dB__Send_all_Volume_and_Mute_to_RENBELIX'")
            ' The bounds come from the volume array; the mute array has to have been built for the
            ' same RENBELIX count, since both are indexed with the same numbers.
            Max_RENBELIXNr = UBound(RENBELIX_In_Volume_dB, 1)
            Max_InNr = UBound(RENBELIX_In_Volume_dB, 2)
            A_HID.HID_Clear_OutputReport_Buffer()
            A_HID.MyOutputReportBuffer(5) = 0
            ' Mode 3 marks the combined volume and mute report; byte 7 carries Show_Values as 0 or
            ' 1.
            A_HID.MyOutputReportBuffer(6) = 3
            A_HID.MyOutputReportBuffer(7) = Convert.ToByte(Show_Values)
            For RENBELIXNr As Integer = 0 To Max_RENBELIXNr
                Check_Value = RENBELIX_In_Volume_dB(RENBELIXNr, 0)
                ' With Master_G_Nr set, only DSCs and inputs known to the master volume element
                ' are sent. Other DSCs are skipped by zeroing the marker. Other inputs of a sent
                ' RENBELIX get 111 dB and mute 2.
                If Master_G_Nr <> 0 Then
                    If Not Master_Group_Control_In_Volume.Is_RENBELIXNr_found(RENBELIXNr) Then Check_Value = 0
                End If
                ' A RENBELIX without the -2000 marker, or one excluded by the master element, gets
                ' no report at all.
                If Check_Value = -2000 Then
                    For InNr As Integer = 1 To Max_InNr
                        Dim dB As Single = 111
                        Dim InNr_found As Boolean = True
                        If Master_G_Nr <> 0 Then InNr_found = Master_Group_Control_In_Volume.Is_RENBELIXNr_and_InNr_found(RENBELIXNr, InNr)
                        If InNr_found Then
                            dB = RENBELIX_In_Volume_dB(RENBELIXNr, InNr)
                            ' Values below -100 dB are clamped, which Get_Volume_Text shows as
                            ' "Off".
                            If dB < -100 Then dB = -100
                        End If
                        A_Communication.Convert_SingleToByteArray(dB, 9 + (InNr - 1) * 4, Nothing)
                        Dim Mute As Single = 2
                        If InNr_found Then Mute = RENBELIX_In_Mute_dB(RENBELIXNr, InNr)
                        ' The mute byte is 0 or 1 for a collected input, 222 for an input no group
                        ' selected, and 2 for an input the master element excludes.
                        A_HID.MyOutputReportBuffer(47 + (InNr - 1)) = CByte(Mute)
                    Next
                    If Master_G_Nr <> 0 Then Master_dB = Master_Group_Control_In_Volume.TB_Volume.My_dB
                    If G_Volume_Speed_ms <= 0 Then G_Volume_Speed_ms = 20
                    A_Communication.Convert_SingleToByteArray(G_Volume_Speed_ms, 57, Nothing)
                    A_Communication.Convert_SingleToByteArray(Master_dB, 61, Nothing)
                    ' Byte 5 picks the send mode: 0 sends and waits for a reply, any other value
                    ' sends without waiting.
                    If A_HID.MyOutputReportBuffer(5) = 0 Then
                        A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_Encoder_Volume, RENBELIXNr, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, True)
                    Else
                        A_HID.HID_Send_Command(A_Communication.Commands.e_CMD_Encoder_Volume, RENBELIXNr, A_HID.PWCheck_e.e_CheckPW)
                    End If
                End If
            Next
        End If
        ' Reset even while Group Control is off, so the master restriction never carries over to a
        ' later send.
        Master_G_Nr = 0
    End Sub

    ''' <summary>
    ''' Builds the mute array, sends it as mute-only reports and then refreshes the group overview.
    ''' </summary>
    Public Sub Collect_All_Group_Mute_and_Send_to_RENBELIX(Show_Values As Boolean)
        RENBELIX_In_Mute_dB__Collect_all_Group_Mute()
        RENBELIX_In_Mute_dB__Send_all_Mute_to_RENBELIX(Show_Values)
        W_Group_Overview.Refresh_SW_Group_Overview(False, False)
    End Sub

    Public Sub RENBELIX_In_Mute_dB__Collect_all_Group_Mute()
        Dim RowNr As Integer
        Dim RENBELIXNr As Integer
        Dim GroupNr As Integer
        ' Indexed by group number 0..25. A group without an In_Volume element stays unmuted.
        Dim Group_Mute(C_Max_Nr_Of_Groups) As Boolean
        ReDim RENBELIX_In_Mute_dB(A_HID.G_NrOfConnectedDSCs - 1, 8)
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                ' Matches on the control's Name text, so an In_Volume element with any other Name
                ' is ignored. Several elements of one group leave the last one's state.
                If CE.Name = "Group_Control_In_Volume" Then
                    Dim In_Volume As Group_Control_In_Volume = CType(CE, Group_Control_In_Volume)
                    Group_Mute(In_Volume.Group_Nr) = In_Volume.CB_Mute.Checked
                End If
            End If
        Next
        For RENBELIXNr = 0 To A_HID.G_NrOfConnectedDSCs - 1
            For InNr As Integer = 0 To 8
                RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = 222
            Next
        Next
        For Each DGV_Row As DataGridViewRow In GC.DGV_Member_List.Rows
            RowNr = DGV_Row.Index
            RENBELIXNr = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value)
            GroupNr = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value)
            If RENBELIXNr > -1 Then
                For InNr As Integer = 1 To 8
                    ' While Group Control is on, inputs whose encoder is e_EncVol_locked are left
                    ' out entirely and keep 222.
                    Dim Encoder_locked As Boolean = IIf(G_Group_Control_OnOff = RC_OnOff_e._on And A_HID.RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(InNr) = Combine_e.e_EncVol_locked, True, False)
                    Dim Selected As Boolean = Get_Selected_Input(RowNr, InNr)
                    If Selected And Not Encoder_locked Then
                        RENBELIX_In_Mute_dB(RENBELIXNr, 0) = -2000
                        ' The first selecting group turns 222 into 0, and a muted group sets 1. A
                        ' later unmuted group does not reset it, so an input is muted when any of
                        ' its groups is muted. Example: groups 1 (muted) and 2 (unmuted) on input
                        ' 3 give 1.
                        If RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = 222 Then RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = 0
                        If Group_Mute(GroupNr) Then RENBELIX_In_Mute_dB(RENBELIXNr, InNr) = 1
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mute-only variant: mode 2 in byte 6, mute bytes at 47..54 and a fixed 200 written at offset
    ''' 57. It relies on RENBELIX_In_Mute_dB having been built by RENBELIX_In_Mute_dB__Collect_all_Group_Mute
    ''' in the same pass.
    ''' </summary>
    Public Sub RENBELIX_In_Mute_dB__Send_all_Mute_to_RENBELIX(Show_Values As Boolean)
        If G_Group_Control_OnOff <> RC_OnOff_e._off Then
            Dim Max_RENBELIXNr As Integer = UBound(RENBELIX_In_Mute_dB, 1)
            Dim Max_InNr As Integer = UBound(RENBELIX_In_Mute_dB, 2)
            A_HID.HID_Clear_OutputReport_Buffer()
            A_HID.MyOutputReportBuffer(5) = 0
            A_HID.MyOutputReportBuffer(6) = 2
            A_HID.MyOutputReportBuffer(7) = Convert.ToByte(Show_Values)
            For RENBELIXNr As Integer = 0 To Max_RENBELIXNr
                Dim Check_Value As Single = RENBELIX_In_Mute_dB(RENBELIXNr, 0)
                If Master_G_Nr <> 0 Then
                    If Not Master_Group_Control_In_Volume.Is_RENBELIXNr_found(RENBELIXNr) Then Check_Value = 0
                End If
                If Check_Value = -2000 Then
                    For InNr As Integer = 1 To Max_InNr
                        Dim InNr_found As Boolean = True
                        If Master_G_Nr <> 0 Then InNr_found = Master_Group_Control_In_Volume.Is_RENBELIXNr_and_InNr_found(RENBELIXNr, InNr)
                        Dim Mute As Single = 2
                        If InNr_found Then Mute = RENBELIX_In_Mute_dB(RENBELIXNr, InNr)
                        A_HID.MyOutputReportBuffer(47 + (InNr - 1)) = CByte(Mute)
                    Next
                    ' The mute-only report carries a fixed 200 at offset 57, where the combined
                    ' report carries the fading speed.
                    A_Communication.Convert_SingleToByteArray(200, 57, Nothing)
                    If A_HID.MyOutputReportBuffer(5) = 0 Then
                        A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_Encoder_Volume, RENBELIXNr, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False)
                    Else
                        ' Unlike the combined send, the path without reply skips the password
                        ' check here.
                        A_HID.HID_Send_Command(A_Communication.Commands.e_CMD_Encoder_Volume, RENBELIXNr, A_HID.PWCheck_e.e_SkipPWCheck)
                    End If
                End If
            Next
        End If
        Master_G_Nr = 0
    End Sub

    ''' <summary>
    ''' Builds the volume array, queues it for the timer and refreshes the overview; the devices
    ''' receive the values only on a later timer tick.
    ''' </summary>
    Public Sub Collect_All_Group_Volume_and_Send_to_RENBELIX(Show_Values As Boolean)
        RENBELIX_In_Volume_dB__Collect_All_Group_Volume()
        RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX(Show_Values)
        W_Group_Overview.Refresh_SW_Group_Overview(False, False)
    End Sub

    ''' <summary>
    ''' Builds the summed group volume for every connected RENBELIX input. Each input starts at 111, so
    ''' the first group that selects it resets it to 0 before adding. Any further group adds its own
    ''' level. Example: an input in two groups at -6 dB and -3 dB ends at -9 dB; one at -80 dB and
    ''' -40 dB is clamped to -100.
    ''' </summary>
    Public Sub RENBELIX_In_Volume_dB__Collect_All_Group_Volume()
        Dim RowNr As Integer
        Dim RENBELIXNr As Integer
        Dim GroupNr As Integer
        Dim MAC_Short As String
        Dim Group_Volume(C_Max_Nr_Of_Groups) As Single
        ' ReDim discards the previous values. The array covers connected DSCs 0..n-1 and index
        ' 0..8: slot 0 is a per-RENBELIX marker and slots 1..8 are the inputs.
        ReDim RENBELIX_In_Volume_dB(A_HID.G_NrOfConnectedDSCs - 1, 8)
        For Each CE As Control In GC.GC_Container_Volumina.Controls
            If TypeOf CE Is Group_Control_Base Then
                If CE.Name = "Group_Control_In_Volume" Then
                    Dim In_Volume As Group_Control_In_Volume = CType(CE, Group_Control_In_Volume)
                    ' Holds the slider dB of each group's In_Volume element, the last one winning.
                    ' A group without such an element adds 0 dB, so its selected inputs end at 0
                    ' dB.
                    Group_Volume(In_Volume.Group_Nr) = In_Volume.TB_Volume.My_dB
                End If
            End If
        Next
        For RENBELIXNr = 0 To A_HID.G_NrOfConnectedDSCs - 1
            For InNr As Integer = 0 To 8
                RENBELIX_In_Volume_dB(RENBELIXNr, InNr) = 111
            Next
        Next
        For Each DGV_Row As DataGridViewRow In GC.DGV_Member_List.Rows
            RowNr = DGV_Row.Index
            RENBELIXNr = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value)
            GroupNr = CInt(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value)
            MAC_Short = CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value)
            If RENBELIXNr > -1 Then
                For InNr As Integer = 1 To 8
                    Dim Selected As Boolean = Get_Selected_Input(RowNr, InNr)
                    If Selected Then
                        ' -2000 in slot 0 marks a RENBELIX with at least one selected input. The send
                        ' routines skip every RENBELIX whose slot 0 still holds the 111 start value.
                        RENBELIX_In_Volume_dB(RENBELIXNr, 0) = -2000
                        If RENBELIX_In_Volume_dB(RENBELIXNr, InNr) > 0 Then RENBELIX_In_Volume_dB(RENBELIXNr, InNr) = 0
                        RENBELIX_In_Volume_dB(RENBELIXNr, InNr) += Group_Volume(GroupNr)
                        If RENBELIX_In_Volume_dB(RENBELIXNr, InNr) < -100 Then RENBELIX_In_Volume_dB(RENBELIXNr, InNr) = -100
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends nothing itself. It fills one queued report per RENBELIX in MyVolumeOutputReportBuffer and
    ''' sets Volume_Something_to_send. The timer routine below does the transfer.
    ''' </summary>
    Public Sub RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX(Show_Values As Boolean)
        Dim Debug_INFO As Boolean = False
        Dim Max_RENBELIXNr As Integer
        Dim Max_InNr As Integer
        Dim Check_Value As Single
        Dim Master_dB As Single = 0
        If G_Group_Control_OnOff <> RC_OnOff_e._off Then
            ' Waits, processing window messages, while the timer is copying a queued report, so no
            ' buffer is rewritten during the copy. DoEvents lets other event handlers run during
            ' the wait.
            Do While Call_From_Timer__Send_Command_e_CMD_Encoder_Volume_ongoing
                Application.DoEvents()
                Debug.WriteLine("unexpected Call_From_Timer__Send_Command_e_CMD_Encoder_Volume_ongoing!")
            Loop
            RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX_ongoing = True
            Max_RENBELIXNr = UBound(RENBELIX_In_Volume_dB, 1)
            Max_InNr = UBound(RENBELIX_In_Volume_dB, 2)
            For RENBELIXNr As Integer = 0 To Max_RENBELIXNr
                ' Header bytes are written for every RENBELIX, but only the pending flag decides
                ' whether a buffer is sent.
                MyVolumeOutputReportBuffer(RENBELIXNr)(5) = 0
                ' Mode 1 marks the volume-only report.
                MyVolumeOutputReportBuffer(RENBELIXNr)(6) = 1
                MyVolumeOutputReportBuffer(RENBELIXNr)(7) = Convert.ToByte(Show_Values)
                Check_Value = RENBELIX_In_Volume_dB(RENBELIXNr, 0)
                If Master_G_Nr <> 0 Then
                    If Not Master_Group_Control_In_Volume.Is_RENBELIXNr_found(RENBELIXNr) Then Check_Value = 0
                End If
                If Check_Value = -2000 Then
                    If Debug_INFO Then Debug.Write("Volu: RENBELIXNr: " + A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Name + ": ")
                    For InNr As Integer = 1 To Max_InNr
                        Dim dB As Single = 111
                        Dim InNr_found As Boolean = True
                        If Master_G_Nr <> 0 Then InNr_found = Master_Group_Control_In_Volume.Is_RENBELIXNr_and_InNr_found(RENBELIXNr, InNr)
                        If InNr_found Then
                            dB = RENBELIX_In_Volume_dB(RENBELIXNr, InNr)
                            If dB < -100 Then dB = -100
                        End If
                        ' Same offsets as the combined report, but here the bytes go into this
                        ' RENBELIX's own queue buffer.
                        A_Communication.Convert_SingleToByteArray(dB, 9 + (InNr - 1) * 4, MyVolumeOutputReportBuffer(RENBELIXNr))
                        If Debug_INFO Then Debug.Write(CStr(dB) + ", ")
                    Next
                    If Master_G_Nr <> 0 Then Master_dB = Master_Group_Control_In_Volume.TB_Volume.My_dB
                    ' The volume-only report carries a fixed 200 at offset 57, like the mute-only
                    ' report.
                    A_Communication.Convert_SingleToByteArray(200, 57, MyVolumeOutputReportBuffer(RENBELIXNr))
                    A_Communication.Convert_SingleToByteArray(Master_dB, 61, MyVolumeOutputReportBuffer(RENBELIXNr))
                    If Debug_INFO Then Debug.WriteLine("")
                    ' The pending flag is set last, after every byte of the report is in place.
                    MyVolumeOutputReportBuffer(RENBELIXNr)(0) = 1
                End If
            Next
            ' Set even when no RENBELIX was marked; the timer then finds no pending buffer and
            ' sends nothing.
            Volume_Something_to_send = True
            RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX_ongoing = False
        End If
        Master_G_Nr = 0
    End Sub

    ''' <summary>
    ''' Timer side of the volume queue. It copies bytes 1..64 of each pending buffer into the HID
    ''' output report, clears the pending flag and sends to that RENBELIX. RENBELIX numbers run 0..100,
    ''' matching the 101 slots of MyVolumeOutputReportBuffer.
    ''' </summary>
    Public Sub Call_From_Timer__Send_Command_e_CMD_Encoder_Volume()
        If G_Group_Control_OnOff <> RC_OnOff_e._off Then
            ' Skipped while a fill is running. The flag is cleared before sending, so a fill
            ' during the send sets it again for a later tick.
            If Volume_Something_to_send And Not RENBELIX_In_Volume_dB__Send_all_Volume_to_RENBELIX_ongoing Then
                Volume_Something_to_send = False
                Dim Reply As Boolean
                For RENBELIXNr As Integer = 0 To 100
                    If MyVolumeOutputReportBuffer(RENBELIXNr)(0) = 1 Then
                        ' The ongoing flag covers only the copy into the shared HID buffer; the
                        ' fill routine waits on it.
                        Call_From_Timer__Send_Command_e_CMD_Encoder_Volume_ongoing = True
                        For i As Integer = 1 To 64
                            A_HID.MyOutputReportBuffer(i) = MyVolumeOutputReportBuffer(RENBELIXNr)(i)
                        Next
                        Call_From_Timer__Send_Command_e_CMD_Encoder_Volume_ongoing = False
                        ' The pending flag is cleared before the send, so this routine does not
                        ' resend the report if the send fails.
                        MyVolumeOutputReportBuffer(RENBELIXNr)(0) = 0
                        ' Byte 5 of the copied report picks between sending with a reply and
                        ' sending without waiting.
                        If A_HID.MyOutputReportBuffer(5) = 0 Then
                            Reply = A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_Encoder_Volume, RENBELIXNr, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False)
                        Else
                            Reply = A_HID.HID_Send_Command(A_Communication.Commands.e_CMD_Encoder_Volume, RENBELIXNr, A_HID.PWCheck_e.e_CheckPW)
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Which stored point is read depends on G_Container: Volumina reads Last_Group_Setup_Position
    ''' and every other value reads Last_Group_Control_Position. An X of 0 resets that point to (10,
    ''' 10) first.
    ''' </summary>
    Public Function Get_Last_Group_Control_Position_X() As Integer
        If G_Container = Container_e.Volumina Then
            If IsNothing(Last_Group_Setup_Position) Or Last_Group_Setup_Position.X = 0 Then Last_Group_Setup_Position = New Point(10, 10)
            Return Last_Group_Setup_Position.X
        Else
            If IsNothing(Last_Group_Control_Position) Or Last_Group_Control_Position.X = 0 Then Last_Group_Control_Position = New Point(10, 10)
            Return Last_Group_Control_Position.X
        End If
    End Function

    ''' <summary>
    ''' Uses the same point choice and the same X = 0 reset as the X getter, and returns Y.
    ''' </summary>
    Public Function Get_Last_Group_Control_Position_Y() As Integer
        If G_Container = Container_e.Volumina Then
            If IsNothing(Last_Group_Setup_Position) Or Last_Group_Setup_Position.X = 0 Then Last_Group_Setup_Position = New Point(10, 10)
            Return Last_Group_Setup_Position.Y
        Else
            If IsNothing(Last_Group_Control_Position) Or Last_Group_Control_Position.X = 0 Then Last_Group_Control_Position = New Point(10, 10)
            Return Last_Group_Control_Position.Y
        End If
    End Function

    ''' <summary>
    ''' Stores both coordinates into the point chosen by G_Container, with the same mapping as the
    ''' getters.
    ''' </summary>
    Public Sub Set_Last_Group_Control_Position_X(X As Integer, Y As Integer)
        If G_Container = Container_e.Volumina Then
            Last_Group_Setup_Position.X = X
            Last_Group_Setup_Position.Y = Y
        Else
            Last_Group_Control_Position.X = X
            Last_Group_Control_Position.Y = Y
        End If
    End Sub

    ''' <summary>
    ''' Exact MAC match against every member row of any group; True at the first match.
    ''' </summary>
    Public Function Find_RENBELIX_in_Memberlist_by_MAC(MAC_Short As String) As Boolean
        Dim ret As Boolean = False
        Dim RowNr As Integer
        For Each DGV_Row As DataGridViewRow In GC.DGV_Member_List.Rows
            RowNr = DGV_Row.Index
            Dim Member_MAC_Short As String = CStr(GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value)
            If MAC_Short = Member_MAC_Short Then
                ret = True
                Exit For
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Replaces the selected RENBELIX in every member row with the same MAC, across all groups.
    ''' Afterwards the lists are rebuilt and mute, then volume, are resent.
    ''' </summary>
    Public Sub B_Change_RENBELIX_Click()
        Dim ret As Boolean
        Dim RowNr_RENBELIX_List As Integer
        Dim MAC_Short As String
        Dim ID As String
        Dim Name As String
        Dim NrOfIn As Integer = 0
        Dim NrOfCh As Integer = 0
        Dim Selected_Index As Integer
        Dim New_RENBELIXNr As Integer
        Dim RowNr As Integer
        Dim Replaced_cnt As Integer = 0
        With GC
            If Not IsNothing(.DGV_RENBELIX_List.CurrentRow) Then
                RowNr_RENBELIX_List = .DGV_RENBELIX_List.CurrentRow.Index
                MAC_Short = CType(.DGV_RENBELIX_List.Rows(RowNr_RENBELIX_List).Cells("C_RENBELIX_List_MAC_Short").Value, String)
                ID = CType(.DGV_RENBELIX_List.Rows(RowNr_RENBELIX_List).Cells("C_RENBELIX_List_ID").Value, String)
                Name = CType(.DGV_RENBELIX_List.Rows(RowNr_RENBELIX_List).Cells("C_RENBELIX_List_Name").Value, String)
                Check_Nrof_In_and_Ch(NrOfIn, NrOfCh)
                myDialog_Select_Group_Member.NrOfIn = NrOfIn
                myDialog_Select_Group_Member.NrOfCh = NrOfCh
                myDialog_Select_Group_Member.MAC_Short = MAC_Short
                myDialog_Select_Group_Member.Form_Header_Text = "Replace RENBELIX"
                myDialog_Select_Group_Member.AnyName = ID + ": " + Name
                ' When InitItems reports no candidates, the routine ends without showing the
                ' dialog.
                ret = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Replace_RENBELIX_from_Replace_RENBELIX_Button)
                If ret Then
                    If myDialog_Select_Group_Member.ShowDialog() = DialogResult.OK Then
                        Selected_Index = myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedIndex
                        If Selected_Index > -1 Then
                            ' The list box index is mapped to a RENBELIX number through the
                            ' dialog's RENBELIX_List.
                            New_RENBELIXNr = myDialog_Select_Group_Member.RENBELIX_List(Selected_Index)
                            For Each DGV_Row As DataGridViewRow In .DGV_Member_List.Rows
                                RowNr = DGV_Row.Index
                                Dim Member_MAC_Short As String = CStr(.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value)
                                ' Rows are matched by MAC only, so members stored with "F:FF:FF"
                                ' are replaced only if that is the selected MAC.
                                If Member_MAC_Short = MAC_Short Then
                                    Replace_RENBELIX_in_Member_List(New_RENBELIXNr, RowNr)
                                    Replaced_cnt += 1
                                End If
                            Next
                            ' After the rows change, member check, list rebuild, layout,
                            ' visibility, element notification and overview refresh run before
                            ' mute and volume are resent.
                            .Check_Members_List(-1)
                            .Rebuild_RENBELIX_List_from_Scratch()
                            .DGV_Lists__Size_and_Location()
                            .Handle_DGV_Member_List_Visible(False, False)
                            Handler_DSCs_Changed()
                            GC.Rebuild_RENBELIX_List_from_Scratch()
                            W_Group_Overview.Refresh_SW_Group_Overview(True, False)
                            Collect_All_Group_Mute_and_Send_to_RENBELIX(False)
                            Collect_All_Group_Volume_and_Send_to_RENBELIX(False)
                            ' The count is of member rows, so one RENBELIX in three groups reports
                            ' 3.
                            myDialog_Info.MyMsgBox(CStr(Replaced_cnt) + " DSCs in Member List replaced!", MsgBoxStyle.OkOnly, "Replace RENBELIX", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies name and ID from the network list and identity from RENBELIX_Status into the row. Inputs
    ''' and channels beyond the new RENBELIX's count become empty pictures, which drops their selection.
    ''' A width of 1 is handled like not selected, so a formerly empty cell becomes deselectable
    ''' when the new RENBELIX has that input.
    ''' </summary>
    Public Sub Replace_RENBELIX_in_Member_List(RENBELIXNr As Integer, RowNr As Integer)
        Dim i As Integer
        Dim RowNr_Network_List As Integer
        ' The row of the new RENBELIX in W_Network's list supplies the name and ID copied below.
        RowNr_Network_List = CInt(W_Network_Funktionen.Get_RowNr_from_RENBELIXNr(RENBELIXNr))

        With GC
            .DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value = W_Network.DGV_Network_List.Rows(RowNr_Network_List).Cells("C_Name").Value
            .DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value = W_Network.DGV_Network_List.Rows(RowNr_Network_List).Cells("C_ID").Value
            .DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value = A_HID.RENBELIX_Status(RENBELIXNr).MAC_Short
            .DGV_Member_List.Rows(RowNr).Cells("C_Member_USB_Path").Value = A_HID.RENBELIX_Status(RENBELIXNr).Device_PathName_Short
            .DGV_Member_List.Rows(RowNr).Cells("C_Member_RENBELIX_Model_Nr").Value = A_HID.RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr

            For i = 1 To 8
                Dim Bitmap_In As Bitmap = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + (i).ToString("D2")).Value, Bitmap)
                Dim Bitmap_Width As Integer = Bitmap_In.Width
                ' A width other than 1, 11 or 13 leaves the cell as it is for inputs the new
                ' RENBELIX has.
                If i <= A_HID.RENBELIX_Status(RENBELIXNr).NrOfIn Then
                    Select Case Bitmap_Width
                        Case 1, IoC_State_e.not_selected
                            .DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + (i).ToString("D2")).Value = My.Resources.Resources.Group_In_Deselect_11_11
                        Case IoC_State_e.selected
                            .DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + (i).ToString("D2")).Value = My.Resources.Resources.Group_In_Select_11_11
                    End Select
                Else
                    .DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" + (i).ToString("D2")).Value = My.Resources.Resources.EmptyPicture
                End If
            Next
            For i = 1 To 8
                Dim Bitmap_Ch As Bitmap = CType(.DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + (i).ToString("D2")).Value, Bitmap)
                Dim Bitmap_Width As Integer = Bitmap_Ch.Width
                If i <= A_HID.RENBELIX_Status(RENBELIXNr).NrOfCh Then
                    Select Case Bitmap_Width
                        Case 1, IoC_State_e.not_selected
                            .DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + (i).ToString("D2")).Value = My.Resources.Resources.Group_Ch_Deselect_11_11
                        Case IoC_State_e.selected
                            .DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + (i).ToString("D2")).Value = My.Resources.Resources.Group_Ch_Select_11_11
                    End Select
                Else
                    .DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" + (i).ToString("D2")).Value = My.Resources.Resources.EmptyPicture
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the lists, counts DSCs that reported a new connection, clears every connection flag
    ''' and refreshes the overview, delays and elements. If a RENBELIX came back while Group Control
    ''' is on, passwords, list flags, the on state, presets and volume and mute are sent again;
    ''' otherwise only the volume and mute arrays are rebuilt.
    ''' </summary>
    Public Sub Handler_Group_Control_after_RENBELIX_Connection_Changed()
        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: -GC- 'Handler_Group_Control_after_RENBELIX_Connection_Changed'")
        Dim Debug_INFO As Boolean = False
        Dim MAC_Short As String
        Dim RENBELIX_Nr As Integer
        Dim RC_On As Integer = 0
        Dim RC_Off As Integer = 0
        Try
            GC.Check_Members_List(-1)
            GC.Rebuild_RENBELIX_List_from_Scratch()
            With GC
                For Each DGV_Row As DataGridViewRow In .DGV_RENBELIX_List.Rows
                    Dim RowNr_RENBELIX_List As Integer = DGV_Row.Index
                    RENBELIX_Nr = CInt(.DGV_RENBELIX_List.Rows(RowNr_RENBELIX_List).Cells("C_RENBELIX_List_Nr").Value)
                    MAC_Short = CType(.DGV_RENBELIX_List.Rows(RowNr_RENBELIX_List).Cells("C_RENBELIX_List_MAC_Short").Value, String)

                    If RENBELIX_Nr > -1 Then
                        ' Connection_Return and Connection_Lost classify each connected list row;
                        ' rows with C_RENBELIX_List_Nr -1 are not connected.
                        If A_HID.RENBELIX_Status(RENBELIX_Nr).Connection_Return = False And A_HID.RENBELIX_Status(RENBELIX_Nr).Connection_Lost = False Then
                            If Debug_INFO = True Then Debug.WriteLine(" ---> RENBELIX: " + A_HID.RENBELIX_Status(RENBELIX_Nr).RENBELIX_Name + ": Status unverändert verbunden")
                            RC_Off += 1
                        End If
                        If A_HID.RENBELIX_Status(RENBELIX_Nr).Connection_Return = True Then
                            If Debug_INFO = True Then Debug.WriteLine(" ---> RENBELIX: " + A_HID.RENBELIX_Status(RENBELIX_Nr).RENBELIX_Name + ": Neue Verbindung")
                            RC_On += 1
                            RC_Off += 1
                        End If
                        If A_HID.RENBELIX_Status(RENBELIX_Nr).Connection_Lost = True Then
                            If Debug_INFO = True Then Debug.WriteLine(" ---> RENBELIX: " + A_HID.RENBELIX_Status(RENBELIX_Nr).RENBELIX_Name + ": Verbindung verloren")
                        End If
                    Else ' not connected
                        If Debug_INFO = True Then Debug.WriteLine(" ---> RENBELIX: " + MAC_Short + ": not connected!")
                    End If
                Next
            End With

            ' Cleared for every connected RENBELIX after all of them are read, so the next change
            ' starts from clean flags.
            For RENBELIX_Nr = 0 To A_HID.G_NrOfConnectedDSCs - 1
                A_HID.RENBELIX_Status(RENBELIX_Nr).Connection_Return = False
                A_HID.RENBELIX_Status(RENBELIX_Nr).Connection_Lost = False
            Next

            W_Group_Overview.Refresh_SW_Group_Overview(True, True)
            ' Delays and routing limits are recomputed for the changed set of connected members.
            Group_Setup__Analyze_G_Group_MaxMS_In()

            Call_Members_Changed()

            If A_HID.G_NrOfConnectedDSCs > 0 Then
                If RC_On > 0 And G_Group_Control_OnOff = RC_OnOff_e._on Then
                    A_Group_Protection.Set_Password_to_all_DSCs_in_RENBELIX_List(False)
                    Mark_all_Group_DSCs_if_they_belong_to_any_Group()
                    ' Toggle_Group_Control_on_off sends only to DSCs whose stored state differs,
                    ' so DSCs already on get no repeat command.
                    Toggle_Group_Control_on_off(RC_OnOff_e._on)
                    W_Group_Setup_Funktionen.Store_all_Presets_to_all_DSCs()
                    W_Group_Setup_Funktionen.Collect_Group_Preset_and_Send_to_DSCs_RAM(0, False)
                    W_Group_Setup_Funktionen.Group_Setup__Set_Power_On_Preset(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                    Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)
                Else
                    ' Rebuilds the volume and mute arrays for the new RENBELIX count without
                    ' sending.
                    Collect_All_Group_Volume_and_Mute()
                End If
            Else
                ' With no RENBELIX connected, Group Control is switched off.
                Set_Group_Control_OnOff(RC_OnOff_e._off)
            End If

            ' Runs on every path except an exception, which is logged with its message and skips
            ' the button update.
            Handle_Group_Control_Buttons()
            If Debug_INFO = True Then Debug.WriteLine("")
        Catch ex As Exception
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Handler_Group_Control_after_RENBELIX_Connection_Changed': " + ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Switching on stores the new state first, because the RENBELIX toggle and the heartbeat read the
    ''' global. If no fully accessible RENBELIX was found, the state reverts to off and only a message is
    ''' shown.
    ''' </summary>
    Public Sub Set_Group_Control_OnOff(_RC As RC_OnOff_e)
        Try
            ' An unchanged state only writes an info line.
            If G_Group_Control_OnOff <> _RC Then
                If _RC = RC_OnOff_e._on Then
                    G_Group_Control_OnOff = _RC
                    ' Runs before the availability check, so it also happens when switching on is
                    ' then refused.
                    A_Group_Protection.Set_Password_to_all_DSCs_in_RENBELIX_List(True)
                    If G_GC_ON_RENBELIX_found__minimum_1_fully_accessable = True Then    ' GC on possible
                        If G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible = True Then
                            myDialog_Info.MyMsgBox("Not all DSCs for Group Control available!", MsgBoxStyle.OkOnly, "Group Control On", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                        End If
                        RC1.CB_std_RC_OnOff.Text = "Remote Control" + vbCrLf + "(Group on)"
                        ' The list flags are set before the toggle, because
                        ' Toggle_Group_Control_on_off sends only to DSCs marked
                        ' In_Group_Control_List.
                        Mark_all_Group_DSCs_if_they_belong_to_any_Group()
                        Toggle_Group_Control_on_off(G_Group_Control_OnOff)
                        Handler_GC_On_activated()
                        ' Presets are stored on all DSCs, preset 0 goes to RAM, the power-on
                        ' preset is set and only then are volume and mute sent.
                        W_Group_Setup_Funktionen.Store_all_Presets_to_all_DSCs()
                        W_Group_Setup_Funktionen.Collect_Group_Preset_and_Send_to_DSCs_RAM(0, False)
                        W_Group_Setup_Funktionen.Debug_Print_Name_and_CRC_P()

                        W_Group_Setup_Funktionen.Group_Setup__Set_Power_On_Preset(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)

                        Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)

                        RC1.Output_Menu()
                        W_Generator.Check_Generator_Enable()
                        Handle_Group_Control_Buttons()
                        GC.Rebuild_RENBELIX_List_from_Scratch()
                        W_Network.Create_Network_List_from_Scratch(False)
                    Else    ' GC On not possible: no GC On RENBELIX found, GC & RC keep off
                        ' The global goes back to off, so the buttons below show the refused
                        ' state.
                        G_Group_Control_OnOff = RC_OnOff_e._off
                        myDialog_Info.MyMsgBox("No DSCs for Group Control available!", MsgBoxStyle.OkOnly, "Group Control On", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")

                        Handle_Group_Control_Buttons()
                    End If
                Else    ' GC off
                    G_Group_Control_OnOff = _RC
                    RC1.Output_StatusBar_ID_Model_Status_Name()
                    Mark_all_Group_DSCs_if_they_belong_to_any_Group()
                    ' Switching off also stores each RENBELIX's returned CRC as preset 0's CRC
                    ' inside Toggle_Group_Control_on_off.
                    Toggle_Group_Control_on_off(G_Group_Control_OnOff)
                    Handler_GC_On_activated()
                    ' Lets the next timer pass run the element timers once more after the
                    ' switch-off.
                    F_GC_Off = True

                    RC1.Output_Menu()
                    W_Generator.Check_Generator_Enable()
                    Handle_Group_Control_Buttons()
                End If
            Else
                Debug.WriteLine("INFO: Group Control On/Off state has not changed!")
            End If
            ' Any exception is swallowed without a message; G_Group_Control_OnOff may already hold
            ' the new value at that point.
            Debug.WriteLine("")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' sender is late-bound and must expose Handle, Font, ClientRectangle and ForeColor. The text
    ''' is drawn into the sender's client rectangle with end and word ellipsis, and Text is returned
    ''' after the call. The Graphics object is disposed by Using even though Return sits inside the
    ''' block.
    ''' </summary>
    Public Function CompactText(ByVal sender As Object, ByVal Text As String) As String
        Dim tff As TextFormatFlags = TextFormatFlags.EndEllipsis Or _
                                     TextFormatFlags.ModifyString Or _
                                     TextFormatFlags.WordEllipsis

        Using g As Graphics = Graphics.FromHwnd(sender.Handle)
            TextRenderer.DrawText(g, Text, sender.Font, sender.ClientRectangle, sender.ForeColor, tff)

            Return Text
        End Using
    End Function

End Module
