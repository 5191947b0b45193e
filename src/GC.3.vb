' Creates group elements from their IDs, adds a picked element to the active container, and keeps
' three grids (groups, RENBELIX devices and members) in step with each other. A selection in the
' group list stores the zero-based row in W_Group_Control_Funktionen, runs the show-selected-group
' commands for both containers, filters the member list to that group, and clears the member and
' RENBELIX selections. A selection in the RENBELIX list filters members by device, matched on
' short MAC or on ID plus name. Clicking a member's input or channel cell flips its
' select/deselect bitmap, following the group's routing mask when there is one, and then
' revalidates members, invalidates preset CRCs and resends group data. Selection_ongoing keeps
' selection handling from re-entering itself while it changes selections.
Partial Public Class GC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while DGV_List_SelectionChanged runs. ClearSelection and row selection inside it raise
    ''' SelectionChanged again, and this flag makes those nested calls return at once.
    ''' </summary>
    Private Selection_ongoing As Boolean
    ''' <summary>
    ''' Cell value captured by DGV_Group_List_CellEnter before editing. DGV_Group_Names_CellEndEdit
    ''' compares the edited name with it to decide whether member rows must take the new group name.
    ''' </summary>
    Private Current_Name As String
    ''' <summary>
    ''' When True, lets DGV_List_SelectionChanged handle a change that did not come with the left
    ''' mouse button held. Each branch that reads it resets it to False, so it covers one change
    ''' only.
    ''' </summary>
    Private KeyUD As Boolean

    ''' <summary>
    ''' Returns a new element that is not yet loaded. The caller still sets its group number and
    ''' position, adds it to a container and calls Me_Load. Input_Volume and IoC_Levels map to
    ''' separate types; Add_Control sets IoC on the levels element afterwards when needed.
    ''' </summary>
    Function Convert_Name_to_Control(Control_ID As Volumina_ID_e) As Group_Control_Base
        Select Case Control_ID
            Case Volumina_ID_e.Quick_Access
                Return New Group_Control_Quick_Access

            Case Volumina_ID_e.Fading_Speed
                Return New Group_Control_Volume_Speed

            Case Volumina_ID_e.User_Group_Label
                Return New Group_Control_User_Label

            Case Volumina_ID_e.Input_Volume
                Return New Group_Control_In_Volume

            Case Volumina_ID_e.IoC_Levels
                Return New Group_Control_InCh_Levels

            ' Reached for any ID without its own case, for example the -1 that Array.IndexOf gives
            ' in Add_Control when the dialog text is not in its table. The message box is shown
            ' and Nothing is returned, which Add_Control checks for.
            Case Else
                MsgBox("Control not defined!")
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Setup sibling of Convert_Name_to_Control. IoC and filter arrangement are set here, because the
    ''' element's Me_Load derives its Setup_ID from them.
    ''' </summary>
    Function Convert_Name_to_Setup(Setup_ID As Setup_ID_e) As Group_Control_Base
        ' Only In_Del and In_PEQ get e_In; every other ID gets e_Ch. Only the delay and PEQ cases
        ' use this value. The HPF, LPF and combined filter cases leave IoC as the filter element
        ' sets it. Example: In_PEQ gives e_In, Ch_PEQ gives e_Ch.
        Dim IoC As A_Communication.IoC_te = IIf(Setup_ID = Setup_ID_e.In_Del Or Setup_ID = Setup_ID_e.In_PEQ, A_Communication.IoC_te.e_In, A_Communication.IoC_te.e_Ch)
        Select Case Setup_ID
            Case Setup_ID_e.In_Del, Setup_ID_e.Ch_Del
                Return New Group_Setup_Delay With {.IoC = IoC}

            Case Setup_ID_e.In_PEQ, Setup_ID_e.Ch_PEQ
                ' Input and channel PEQ use the same EQ arrangement and differ only in the IoC set
                ' here.
                Return New Group_Setup_Filter With {.IoC = IoC, .P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.EQ}

            Case Setup_ID_e.Ch_HPF
                Return New Group_Setup_Filter With {.P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.HPF}

            Case Setup_ID_e.Ch_LPF
                Return New Group_Setup_Filter With {.P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.LPF}

            Case Setup_ID_e.Ch_HPF_LPF
                Return New Group_Setup_Filter With {.P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.HPF_LPF}

            Case Setup_ID_e.CH_HPF_LPF_PEQ
                Return New Group_Setup_Filter With {.P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.HPF_LPF_EQ}

            Case Setup_ID_e.Ch_Rou
                Return New Group_Setup_Routing

            Case Setup_ID_e.Ch_GMP
                Return New Group_Setup_Gain_Mute_Phase

            Case Setup_ID_e.Ch_Lim
                Return New Group_Setup_Limiter

            ' The same label type is returned by both converters. Add_Control afterwards stores
            ' the ID in Setup_ID or Volumina_ID, depending on the container.
            Case Setup_ID_e.User_Group_Label
                Return New Group_Control_User_Label

            Case Else
                MsgBox("Setup not defined!")
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' B_Add_Control: the dialog lists the elements the selected group may still get in the active
    ''' container. The picked one is placed at the last free position, as File_Open_Group places
    ''' the stored ones.
    ''' </summary>
    Private Sub Add_Control()
        ' This flag decides the name table, the converter and the container used for the rest of
        ' the method.
        Dim Is_Volumina As Boolean = G_Container = Container_e.Volumina
        ' When InitItems returns False there is nothing to offer, and the method ends without
        ' showing the dialog.
        If Not myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Control_Nr) Then Exit Sub
        If myDialog_Select_Group_Member.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' The dialog texts in the order of Volumina_ID_e and Setup_ID_e. Levels differ only in the
        ' IoC, labels only in the label type.
        Dim Item As String = CStr(myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedItem)
        ' The position of a text in Names is passed on directly as the enum value, so the entries
        ' must keep the order of Volumina_ID_e or Setup_ID_e. The leading "" keeps the first real
        ' name at index 1. Example: "Channel Limiter" sits at index 8 of the setup table and is
        ' handed to Convert_Name_to_Setup as ID 8.
        Dim Names() As String = If(Is_Volumina, {"", "Input Volume", "Input Levels", "Fader Speed", "Quick Access", "User Label"},
                                   {"", "Input Delay", "Input PEQ", "Channel Routing", "Channel Gain/Phase/OnOff", "Channel HPF", "Channel LPF",
                                    "Channel PEQ", "Channel Limiter", "Channel Delay", "Channel HPF + LPF", "Channel HPF + LPF + PEQ", "User Label"})
        ' Aliases are resolved before the lookup: "Channel Levels" is searched as "Input Levels"
        ' and "Group Label" as "User Label", so each pair gets one ID. A text not in the table
        ' gives -1, which falls to Case Else in the converter.
        Dim ID As Integer = Array.IndexOf(Names, IIf(Item = "Channel Levels", "Input Levels", IIf(Item = "Group Label", "User Label", Item)))
        Dim Element As Group_Control_Base = If(Is_Volumina, Convert_Name_to_Control(ID), Convert_Name_to_Setup(ID))
        If IsNothing(Element) Then Exit Sub

        ' Only the exact text "Input Levels" sets e_In. "Channel Levels" keeps the IoC the levels
        ' element has after construction.
        If Item = "Input Levels" Then Element.IoC = A_Communication.IoC_te.e_In
        ' The label element keeps its own ID in the field that matches the container. It gets
        ' either the group-label type or a placeholder text that is shown until the user edits it.
        If TypeOf Element Is Group_Control_User_Label Then
            With CType(Element, Group_Control_User_Label)
                If Is_Volumina Then .Volumina_ID = ID Else .Setup_ID = ID
                If Item = "Group Label" Then .Type_of_Label = Group_Control_User_Label.e_Type_of_Label.Group_Label Else .Label_Text_before_Load = "- your text -"
            End With
        End If
        ' Group_Nr is one-based while the stored selection is a zero-based row index, so row 0
        ' becomes group 1.
        Element.Group_Nr = G_RowNr_Selected_Group_List + 1
        ' The last free position is read before the element is added to a container, so the new
        ' element does not count toward its own placement.
        Element.Root_X = Get_Last_Group_Control_Position_X()
        Element.Root_Y = Get_Last_Group_Control_Position_Y()
        ' Position and visibility are set before the element is added and loaded. Me_Load runs
        ' only after Controls.Add, with group number, position, IoC and filter arrangement already
        ' set, because it derives Setup_ID from them.
        Element.Position_Control(True)
        Element.Visible = True
        If Is_Volumina Then
            GC_Container_Volumina.Controls.Add(Element)
            Element.Me_Load()
            ' The count and the element-added command come after Me_Load, so they see the new
            ' element fully loaded.
            Count_Volumina()
            Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Element_added)
            ' Group volumes and mutes are collected again and sent, now including the new element.
            Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)
        Else
            GC_Container_Setup.Controls.Add(Element)
            Element.Me_Load()
            ' The routing check that follows reads Setup_ID, which is only final after Me_Load.
            ' That is why the check comes after the load and the count.
            Count_Setups()
            ' A routing element decides the member inputs, as when one is closed
            ' (Group_Control_Base.B_Erase_click).
            If Element.Setup_ID = Setup_ID_e.Ch_Rou Then Routing__Validate_all_Member_IoC_selections() : Check_Members_List(-1) : Call_Members_Changed()
            xxxxx()
            ' Preset CRCs are invalidated only in the setup branch; adding a Volumina element does
            ' not touch them.
            Group_Presets__Invalidate_CRCs("")
        End If
        ' Both branches end here: the group is marked modified, and the buttons and the overview
        ' are refreshed.
        Set_Group_Modified(True)
        Handle_Group_Control_Buttons()
        W_Group_Overview.Refresh_SW_Group_Overview(True, False)
    End Sub

    ''' <summary>
    ''' Counts member rows per group. Each member's one-based C_Member_GroupNr becomes a zero-based
    ''' index into test3. Group row i then shows test3(i), or an empty cell when it is zero.
    ''' Example: members in groups 1, 1 and 3 give row 0 the value 2, row 1 an empty cell and row 2
    ''' the value 1. Every group number must lie between 1 and C_Max_Nr_Of_Groups + 1, and the group
    ''' list must have no more rows than test3 has slots.
    ''' </summary>
    Sub DGV_Group_Names__count_Nr_of_Nembers()
        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: W_Group_Control.DGV_Group_Names__count_Nr_of_Nembers()")
        ' In VB, C_Max_Nr_Of_Groups is the upper bound, so the array has C_Max_Nr_Of_Groups + 1
        ' slots, all starting at 0.
        Dim test3(C_Max_Nr_Of_Groups) As Integer
        Dim x As Integer
        Dim i As Integer


        For i = 0 To DGV_Member_List.Rows.Count - 1
            x = CInt(DGV_Member_List.Rows(i).Cells("C_Member_GroupNr").Value - 1)
            test3(x) += 1
        Next

        For i = 0 To DGV_Group_List.Rows.Count - 1
            ' IIf yields an Object, either the count or an empty string, which is what
            ' Set_DGV_Group_List__Members receives.
            Set_DGV_Group_List__Members(i, IIf(test3(i) > 0, test3(i), ""))
        Next


    End Sub

    ''' <summary>
    ''' show_all True shows every member. Otherwise Group_or_RENBELIX True filters by selected groups and
    ''' False filters by selected devices.
    ''' </summary>
    Sub Handle_DGV_Member_List_Visible(show_all As Boolean, Group_or_RENBELIX As Boolean)


        ' Showing all members also deselects the current group row, so DGV_Group_List.CurrentRow
        ' must be set when show_all is True.
        If show_all = True Then

            For Each Row As DataGridViewRow In DGV_Member_List.Rows

                DGV_Member_List.Rows(Row.Index).Visible = True
            Next


            DGV_Group_List.CurrentRow.Selected = False
        Else

            ' Each member row's visibility is recomputed from Match, so earlier filter results do
            ' not carry over.
            For Each MemberRow As DataGridViewRow In DGV_Member_List.Rows

                Dim temp1 As Integer
                Dim Match As Boolean

                If Group_or_RENBELIX Then

                    'For Groups

                    temp1 = CInt(DGV_Member_List.Rows(MemberRow.Index).Cells("C_Member_GroupNr").Value)

                    ' Match is declared inside the loop without an initializer, so VB keeps its
                    ' value from the previous member row. This line starts the group test at False
                    ' for each member.
                    Match = False
                    ' A group row counts if it is highlighted or if it is the stored selected row,
                    ' even when not highlighted. The member's one-based group number is compared
                    ' with the row index + 1, and the first hit ends the loop so True survives.
                    ' Example: a member of group 3 matches row index 2.
                    For Each Group_Row As DataGridViewRow In DGV_Group_List.Rows
                        If Group_Row.Selected Or Group_Row.Index = W_Group_Control_Funktionen.G_RowNr_Selected_Group_List Then
                            Match = Convert.ToBoolean(temp1 = Group_Row.Index + 1)

                            If Match Then

                                Exit For
                            End If
                        End If

                    Next
                Else

                    'For DSCs

                    Dim member_MAC_short As String

                    Dim member_RENBELIX_ID As String
                    Dim member_RENBELIX_NAME As String
                    Dim member_RENBELIX_ID_Name As String

                    ' collect note data from "member list"
                    member_MAC_short = CStr(DGV_Member_List.Rows(MemberRow.Index).Cells("C_Member_MAC_Short").Value)
                    ' The member's ID and name are joined into one key, the fallback used when the
                    ' short MAC cannot be compared.
                    member_RENBELIX_ID = CStr(DGV_Member_List.Rows(MemberRow.Index).Cells("C_Member_ID").Value)
                    member_RENBELIX_NAME = CStr(DGV_Member_List.Rows(MemberRow.Index).Cells("C_Member_Name").Value)
                    member_RENBELIX_ID_Name = member_RENBELIX_ID & member_RENBELIX_NAME


                    ' Only highlighted device rows are compared. A member whose short MAC is not
                    ' "F:FF:FF" matches on the short MAC. Otherwise it matches on the joined ID
                    ' and name, and only when that key is non-empty. The first match leaves the
                    ' device loop.
                    For Each RENBELIX_Row As DataGridViewRow In DGV_RENBELIX_List.Rows

                        If DGV_RENBELIX_List.Rows(RENBELIX_Row.Index).Selected Then

                            ' collect note data from "RENBELIX list"
                            Dim RENBELIX_MAC_short As String = CStr(DGV_RENBELIX_List.Rows(RENBELIX_Row.Index).Cells("C_RENBELIX_List_MAC_Short").Value)
                            Dim RENBELIX_ID As String = CStr(DGV_RENBELIX_List.Rows(RENBELIX_Row.Index).Cells("C_RENBELIX_List_ID").Value)
                            Dim RENBELIX_NAME As String = CStr(DGV_RENBELIX_List.Rows(RENBELIX_Row.Index).Cells("C_RENBELIX_List_Name").Value)
                            Dim RENBELIX_ID_Name As String = RENBELIX_ID & RENBELIX_NAME


                            Match = False
                            If member_MAC_short <> "F:FF:FF" Then
                                If member_MAC_short = RENBELIX_MAC_short Then
                                    Match = True
                                    Exit For
                                End If
                            Else
                                If member_RENBELIX_ID_Name <> "" Then
                                    If member_RENBELIX_ID_Name = RENBELIX_ID_Name Then
                                        Match = True
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next

                End If
                ' Visibility is set from Match for both filters, so non-matching rows are hidden.
                DGV_Member_List.Rows(MemberRow.Index).Visible = Match 'Sollte ausserhalb true oder false


            Next

        End If


    End Sub

    ''' <summary>
    ''' Sets the mouse cursor to show which cells accept input. In the group list, columns 1, 3 and
    ''' 4 get an I-beam unless G_Protected is set. In the member list, the input and channel ranges
    ''' get a hand cursor. The RENBELIX list keeps whatever cursor it has. A row index below 0, such
    ''' as the header, always gives the default cursor.
    ''' </summary>
    Private Sub DGV_List_MouseMove(sender As Object, e As MouseEventArgs) Handles _
                            DGV_Group_List.MouseMove, DGV_RENBELIX_List.MouseMove, DGV_Member_List.MouseMove

        Dim RowIndex As Integer
        Dim ColumnIndex As Integer
        Dim info As Object

        ' sender is typed Object, so HitTest and the row and column fields are reached by late
        ' binding, and this works for any of the three grids.
        info = sender.HitTest(e.X, e.Y)
        RowIndex = info.RowIndex
        ColumnIndex = info.ColumnIndex


        If RowIndex >= 0 Then
            If sender Is DGV_Group_List Then
                If ColumnIndex = 1 Or ColumnIndex = 3 Or ColumnIndex = 4 Then
                    sender.cursor = IIf(G_Protected, Cursors.Default, Cursors.IBeam)
                Else : sender.Cursor = Cursors.Default
                End If
            ElseIf sender Is DGV_RENBELIX_List Then
            ElseIf sender Is DGV_Member_List And Not G_Protected Then

                ' flag all cells
                Dim ch_count As Integer = CInt(DGV_Member_List.Rows(RowIndex).Cells("C_Member_Nr_of_In").Value)
                Dim in_count As Integer = CInt(DGV_Member_List.Rows(RowIndex).Cells("C_Member_Nr_of_In").Value)


                ' And binds tighter than Or, so the ranges are [2, 2+ch), [27, 27+in) and [20,
                ' 21+ch). Example: with both counts 4, the hand shows over columns 2 to 5, 20 to
                ' 24 and 27 to 30.
                If ColumnIndex >= 2 And ColumnIndex < 2 + ch_count Or
                    ColumnIndex >= 2 + 25 And ColumnIndex < 2 + 25 + in_count Or
                    ColumnIndex >= 2 + 18 And ColumnIndex < 2 + 19 + ch_count Then

                    sender.cursor = Cursors.Hand
                Else : sender.Cursor = Cursors.Default
                End If

            End If
        Else : sender.Cursor = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Stores the first entry of SelectedRows as the selected group row and writes it to the debug
    ''' output. It does nothing when no group row is selected.
    ''' </summary>
    Private Sub get_FROM_TO()


        If DGV_Group_List.SelectedRows.Count > 0 Then

            Dim from As Integer = DGV_Group_List.SelectedRows(0).Index
            Dim too As Integer = DGV_Group_List.SelectedRows(DGV_Group_List.SelectedRows.Count - 1).Index

            W_Group_Control_Funktionen.G_RowNr_Selected_Group_List = DGV_Group_List.SelectedRows(0).Index
            Debug.WriteLine("G_RowNr_Selected_Group_List: " & W_Group_Control_Funktionen.G_RowNr_Selected_Group_List)

        End If
    End Sub

    ''' <summary>
    ''' Each visible row is hidden and shown again. Rows that are already hidden are skipped, so the
    ''' member filter's result stays in place. Callers use it right after ClearSelection.
    ''' </summary>
    Sub Hide_Arrow(DGV As DataGridView)

        For Each row As DataGridViewRow In DGV.Rows
            If DGV.Rows(row.Index).Visible Then
                DGV.Rows(row.Index).Visible = False
                DGV.Rows(row.Index).Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the chosen row of DGV into the ByRef variable; callers pass the matching
    ''' W_Group_Control_Funktionen field. When every row is selected, the current row is taken.
    ''' Otherwise the first entry of SelectedRows is taken, also when the stored value is -1 or
    ''' there is no current row. With no selected rows, the value is left unchanged.
    ''' </summary>
    Private Sub DGB_Select_Rows(DGV As MyDataGridView, ByRef RowNr_Selected As Integer)


        If DGV.SelectedRows.Count > 0 And RowNr_Selected > -1 And Not IsNothing(DGV.CurrentRow) Then
            If DGV.SelectedRows.Count = DGV.Rows.Count Then

                'if all rows are selected there is no handy arrow to click!
                RowNr_Selected = DGV.CurrentRow.Index
            Else
                Dim from As Integer = DGV.SelectedRows(0).Index
                Dim too As Integer = DGV.SelectedRows(DGV.SelectedRows.Count - 1).Index
                RowNr_Selected = DGV.SelectedRows(0).Index
            End If
        Else
            If DGV.SelectedRows.Count > 0 Then
                RowNr_Selected = DGV.SelectedRows(0).Index
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters. The selected group index is stored first because the commands and the member
    ''' filter read it. The button texts are printed last so they see the cleared member and RENBELIX
    ''' selections.
    ''' </summary>
    Private Sub DGV_Group_List_Change_Row(sender As Object)

        ' The stored index is updated before anything reads it.
        DGB_Select_Rows(sender, W_Group_Control_Funktionen.G_RowNr_Selected_Group_List)


        ' Both containers are told to show the newly selected group, the Volumina container first
        ' and then the Setup container.
        Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_show_selected_Group)

        Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_show_selected_Group)


        ' Reset Member List
        Handle_DGV_Member_List_Visible(False, True)
        ' ClearSelection raises SelectionChanged on the member grid. Inside
        ' DGV_List_SelectionChanged, the Selection_ongoing flag makes that nested call return.
        DGV_Member_List.ClearSelection()
        Hide_Arrow(DGV_Member_List)
        ' -1 marks that no member row is selected. DGB_Select_Rows and the member-name click both
        ' test for it.
        W_Group_Control_Funktionen.G_RowNr_Selected_Member_List = -1


        ' Reset RENBELIX List
        DGV_RENBELIX_List.ClearSelection()
        Hide_Arrow(DGV_RENBELIX_List)
        ' The RENBELIX selection is dropped as well, so the button texts printed next refer to the
        ' new group only.
        W_Group_Control_Funktionen.G_RowNr_Selected_RENBELIX_List = -1


        ' Reset Text button
        Print_Text__B_Replace_RENBELIX()
        Print_Text_B_Add_Member()
        Print_Text_B_Remove_Member()

    End Sub

    ''' <summary>
    ''' Handles selection changes in all three grids behind one guard. Each grid is handled only
    ''' while the left mouse button is held or KeyUD is set, so changes made by code alone are
    ''' ignored. The member grid is handled only when G_Protected is False.
    ''' </summary>
    Private Sub DGV_List_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Group_List.SelectionChanged, DGV_RENBELIX_List.SelectionChanged, DGV_Member_List.SelectionChanged

        If Selection_ongoing Then
            Exit Sub
        End If

        ' The flag is set before any selection is changed, so the SelectionChanged events those
        ' changes raise are ignored.
        Selection_ongoing = True

        ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        '' GROUP LIST 
        ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        If sender Is DGV_Group_List Then

            ' MouseButtons is the current state of the mouse buttons at the time the event runs,
            ' not the button that caused the change.
            If MouseButtons = System.Windows.Forms.MouseButtons.Left Or KeyUD Then

                KeyUD = False


                DGV_Group_List_Change_Row(sender)


            End If

            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            '' RENBELIX LIST 
            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        ElseIf sender Is DGV_RENBELIX_List Then

            If MouseButtons = System.Windows.Forms.MouseButtons.Left Or KeyUD Then

                KeyUD = False


                ' Unlike a group change, a device selection keeps the RENBELIX row index, filters
                ' members by the selected devices and clears only the member selection.
                DGB_Select_Rows(sender, W_Group_Control_Funktionen.G_RowNr_Selected_RENBELIX_List)

                ' Reset Member List
                Handle_DGV_Member_List_Visible(False, False)
                DGV_Member_List.ClearSelection()
                Hide_Arrow(DGV_Member_List)


                ' Reset Text button
                Print_Text__B_Replace_RENBELIX()
                Print_Text_B_Remove_Member()
            End If

            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            '' MEMBER LIST 
            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        ElseIf sender Is DGV_Member_List And Not G_Protected Then

            If MouseButtons = System.Windows.Forms.MouseButtons.Left Or KeyUD Then

                KeyUD = False

                Dim DGVcol As Integer

                If Not IsNothing(DGV_Member_List.CurrentCell) Then


                    ' The member row is stored before the clicked cell is deselected, so the full
                    ' row selection is read first.
                    DGB_Select_Rows(sender, W_Group_Control_Funktionen.G_RowNr_Selected_Member_List)


                    ' Clear content-data of the click_cell (but data was already read)
                    DGVcol = DGV_Member_List.CurrentCell.ColumnIndex
                    ' When the clicked column's name contains "In_" or "Ch_", only that cell is
                    ' deselected; the rest of the row stays selected.
                    If DGV_Member_List.Columns(DGVcol).Name.Contains("In_") Or DGV_Member_List.Columns(DGVcol).Name.Contains("Ch_") Then

                        DGV_Member_List.CurrentCell.Selected = False
                    End If
                End If

                ' Reset RENBELIX List
                DGV_RENBELIX_List.ClearSelection()
                Hide_Arrow(DGV_RENBELIX_List)
                W_Group_Control_Funktionen.G_RowNr_Selected_RENBELIX_List = -1


                ' Reset Text button
                Print_Text__B_Replace_RENBELIX()
                Print_Text_B_Remove_Member()

            End If
        End If


        ' The flag is cleared so that the next user selection is handled again.
        Selection_ongoing = False

    End Sub


    ''' <summary>
    ''' Discards any uncommitted edit in the group grid when it loses focus, so an unfinished name
    ''' or layer entry is not kept.
    ''' </summary>
    Private Sub DGV_Group_List_LostFocus(sender As Object, e As EventArgs) Handles DGV_Group_List.LostFocus


        DGV_Group_List.CancelEdit()



    End Sub
    ''' <summary>
    ''' A negative row, such as a header click, selects nothing.
    ''' </summary>
    Private Sub Select_Full_Row(DGV As DataGridView, RowNr As Integer)
        If RowNr > -1 Then
            DGV.Rows(RowNr).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Group list clicks re-run the row change. RENBELIX list clicks do nothing. Member list clicks
    ''' act by the clicked column's name: select the row, replace the device, or toggle an input or
    ''' channel.
    ''' </summary>
    Private Sub DGV_Group_Names_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_RENBELIX_List.CellClick, DGV_Member_List.CellClick, DGV_Group_List.CellClick
        Dim Member_name As String
        Dim rowIndex As Integer
        Dim columnIndex As Integer


        rowIndex = e.RowIndex
        columnIndex = e.ColumnIndex


        ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        '' GROUP LIST 
        ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        If sender Is DGV_Group_List Then

            DGV_Group_List_Change_Row(sender)
            Exit Sub


            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            '' RENBELIX LIST 
            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        ElseIf sender Is DGV_RENBELIX_List Then

            Exit Sub

            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            '' MEMBER LIST 
            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
        ElseIf sender Is DGV_Member_List Then

            ' Header row clicks are ignored. For the row-header column, columnIndex is -1 and
            ' Member_name stays Nothing.
            If rowIndex >= 0 Then
                If columnIndex > -1 Then

                    Member_name = DGV_Member_List.Columns(columnIndex).Name

                End If

                ' In VB, Nothing compares equal to "", so a click on the row header selects the
                ' whole row, just as a click on the group name or number columns does.
                If Member_name = "" Or Member_name = "C_Member_GroupName" Or Member_name = "C_Member_GroupNr" Then

                    ' Select a row
                    Select_Full_Row(DGV_Member_List, rowIndex)


                ElseIf (Member_name = "C_Member_Name" Or Member_name = "C_Member_ID") And Not G_Protected Then

                    ' A device can be replaced only after a member row has been stored by a
                    ' selection. The dialog receives that row and its group number.
                    If W_Group_Control_Funktionen.G_RowNr_Selected_Member_List > -1 Then

                        With myDialog_Select_Group_Member
                            .L_Dialog_Member_Nr = W_Group_Control_Funktionen.G_RowNr_Selected_Member_List
                            .L_Dialog_Group_Nr = DGV_Member_List.Rows(W_Group_Control_Funktionen.G_RowNr_Selected_Member_List).Cells("C_Member_GroupNr").Value
                        End With

                        Dim success As Boolean = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Replace_RENBELIX_Nr)
                        If success Then
                            If myDialog_Select_Group_Member.ShowDialog() = DialogResult.OK Then


                                Dim NewNumber As Integer = myDialog_Select_Group_Member.Get_RENBELIX_Nr

                                ' Replace RENBELIX Member_List (temporary)
                                ' All RENBELIX with that number (MAC) are replaced, afterwards
                                Replace_RENBELIX_in_Member_List(NewNumber, rowIndex)

                                ' After the replacement, the member counts, member checks, device
                                ' list and layout are rebuilt, and presets are collected again.
                                ' Only then are the changes announced and the buttons refreshed.
                                DGV_Group_Names__count_Nr_of_Nembers()

                                Check_Members_List(-1)
                                Rebuild_RENBELIX_List_from_Scratch()
                                DGV_Lists__Size_and_Location()


                                W_Group_Setup_Funktionen.Collect_Group_Presets(0, 0, True)

                                xxxxx()
                                Group_Setup__Analyze_G_Group_MaxMS_In()

                                Mark_all_Group_DSCs_if_they_belong_to_any_Group()
                                Call_Members_Changed()

                                Handle_Group_Control_Buttons()


                            End If
                        End If


                    End If

                ElseIf Member_name = "C_Member_GroupName" Or Member_name = "C_Member_GroupNr" Then
                ElseIf (Member_name.Contains("In") Or Member_name.Contains("Ch")) And Not G_Protected Then


                    Dim IoC As Bitmap
                    ' The cell holds a Bitmap, and its pixel width is cast to IoC_State_e. So each
                    ' select, deselect and hidden image must be exactly as wide as the enum value
                    ' of its state.
                    IoC = (DGV_Member_List.Rows(rowIndex).Cells(columnIndex).Value)
                    Dim IoC_State As IoC_State_e = CType(IoC.Size.Width, IoC_State_e)


                    Dim IoC_replace As String
                    Dim G_Group_nr As Integer = CInt(DGV_Member_List.Rows(rowIndex).Cells("C_Member_GroupNr").Value)

                    ' A routing value of 0 or more is a bit mask: bit i set means input i+1 is
                    ' selected. -1 means the group has no routing element. Example: a routing of 5
                    ' (binary 101) selects In_01 and In_03.
                    Dim routing As Integer = Handler_Get_Routing(G_Group_nr)
                    Dim Nr_of_ins As Integer = CInt(DGV_Member_List.Rows(rowIndex).Cells("C_Member_Nr_of_In").Value)


                    Select Case IoC_State

                        Case IoC_State_e.not_visible
                            ' do nothing
                        Case Else
                            ' With routing, clicking an input only shows a message, while clicking
                            ' a channel toggles it. All input cells are then redrawn from the
                            ' mask, so the routing element decides the inputs.
                            If routing >= 0 Then

                                If Member_name.Contains("In") Then

                                    myDialog_Info.MyMsgBox("Input selected by Routing!", MsgBoxStyle.OkOnly, "Routing", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                                Else
                                    DGV_Member_List.Rows(rowIndex).Cells(columnIndex).Value = IIf(IoC_State = IoC_State_e.not_selected,
                                                My.Resources.Group_Ch_Select_11_11, My.Resources.Group_Ch_Deselect_11_11)


                                End If
                                For i As Integer = 0 To Nr_of_ins - 1
                                    ' Cell names are built with two digits: i = 0 gives
                                    ' C_Member_In_01.
                                    DGV_Member_List.Rows(rowIndex).Cells("C_Member_In_" & (i + 1).ToString("D2")).Value = IIf((routing And (1 << i)) > 0,
                                        My.Resources.Group_In_Select_11_11, My.Resources.Group_In_Deselect_11_11)
                                Next
                            Else
                                ' Without routing, an input and the channel with the same number
                                ' are toggled together. The partner's column name is made by
                                ' swapping "In" and "Ch". Example: clicking a not-selected
                                ' C_Member_In_03 sets both In_03 and Ch_03 to their select images.
                                If routing = -1 Then
                                    '' no Routing in 
                                    Select Case IoC_State
                                        Case IoC_State_e.selected
                                            DGV_Member_List.Rows(rowIndex).Cells(columnIndex).Value = IIf(Member_name.Contains("In"),
                                                My.Resources.Group_In_Deselect_11_11, My.Resources.Group_Ch_Deselect_11_11)
                                        Case IoC_State_e.not_selected
                                            DGV_Member_List.Rows(rowIndex).Cells(columnIndex).Value = IIf(Member_name.Contains("In"),
                                                My.Resources.Group_In_Select_11_11, My.Resources.Group_Ch_Select_11_11)
                                    End Select

                                    If Member_name.Contains("In") Then
                                        DGV_Member_List.Rows(rowIndex).Cells(columnIndex).Value = IIf(IoC_State = IoC_State_e.not_selected,
                                                My.Resources.Group_In_Select_11_11, My.Resources.Group_In_Deselect_11_11)
                                        IoC_replace = Replace(Member_name, "In", "Ch")
                                        DGV_Member_List.Rows(rowIndex).Cells(IoC_replace).Value = IIf(IoC_State = IoC_State_e.not_selected,
                                                My.Resources.Group_Ch_Select_11_11, My.Resources.Group_Ch_Deselect_11_11)
                                    Else
                                        DGV_Member_List.Rows(rowIndex).Cells(columnIndex).Value = IIf(IoC_State = IoC_State_e.not_selected,
                                                My.Resources.Group_Ch_Select_11_11, My.Resources.Group_Ch_Deselect_11_11)
                                        IoC_replace = Replace(Member_name, "Ch", "In")
                                        DGV_Member_List.Rows(rowIndex).Cells(IoC_replace).Value = IIf(IoC_State = IoC_State_e.not_selected,
                                                My.Resources.Group_In_Select_11_11, My.Resources.Group_In_Deselect_11_11)
                                    End If
                                End If
                            End If

                            ' Every toggle that is not on a hidden cell is followed by this chain:
                            ' member validation, analysis, state change, CRC invalidation for this
                            ' member's MAC, change notification and buttons. When group control is
                            ' on, the preset is also sent to the devices' RAM.
                            Check_Members_List(rowIndex)

                            Group_Setup__Analyze_G_Group_MaxMS_In()

                            Set_Group_Setup_State(e_Group_Setup_State.Preset_List_in_GroupControl_changed__async_with_RENBELIX)

                            Dim MAC As String = CStr(DGV_Member_List.Rows(rowIndex).Cells("C_Member_MAC_Short").Value)


                            Group_Presets__Invalidate_CRCs(MAC)


                            Call_Members_Changed()
                            xxxxx()


                            If G_Group_Control_OnOff = RC_OnOff_e._on Then
                                Collect_Group_Preset_and_Send_to_DSCs_RAM(0, False)
                            End If

                            Handle_Group_Control_Buttons()

                            ' Presets across the full preset range are collected again, then
                            ' volumes and mutes are resent and the overview is redrawn.
                            W_Group_Setup_Funktionen.Collect_Group_Presets(0, C_Max_Nr_of_Presets, True)
                            Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)
                            W_Group_Overview.Refresh_SW_Group_Overview(True, False)


                    End Select

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering a group cell stores its text as Current_Name and makes its row the selected group,
    ''' which the later CellEndEdit relies on. Entering the Layer cell also stores its text so that
    ''' an invalid entry can be restored.
    ''' </summary>
    Private Sub DGV_Group_List_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Group_List.CellEnter
        Dim rowIndex As Integer = e.RowIndex
        Dim columnIndex As Integer = e.ColumnIndex


        If rowIndex > -1 And columnIndex > -1 Then


            Dim Column_Text As String = DGV_Group_List.Columns(columnIndex).HeaderText


            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            '' GROUP LIST 
            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            If sender Is DGV_Group_List Then

                Current_Name = CType(DGV_Group_List.Rows(rowIndex).Cells(columnIndex).Value, String)
                W_Group_Control_Funktionen.G_RowNr_Selected_Group_List = rowIndex

                DGV_Group_List_Change_Row(sender)


            End If

            ' when entering the layer cell, store the name to recognize losing/ leaving the cell.
            If Column_Text = "Layer" And Not IsNothing(DGV_Group_List.CurrentRow) Then

                G_Layer_Name_Cell_Enter = CType(DGV_Group_List.Rows(rowIndex).Cells("C_Group_Layer").Value, String)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles both grids, but column headers are always looked up in DGV_Group_List. A name edit
    ''' is copied to the member rows. A layer edit accepts a number or a text and turns it into the
    ''' layer's name.
    ''' </summary>
    Private Sub DGV_Group_Names_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_RENBELIX_List.CellEndEdit, DGV_Group_List.CellEndEdit
        Dim rowIndex As Integer = e.RowIndex
        Dim columnIndex As Integer = e.ColumnIndex


        If rowIndex > -1 And columnIndex > -1 Then


            Dim Column_Text As String = DGV_Group_List.Columns(columnIndex).HeaderText


            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''
            '' GROUP LIST 
            ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''   ''''

            ' from RENBELIX Control or Group Control
            If (Column_Text = "Name (edit)") And Not IsNothing(DGV_Group_List.CurrentRow) Then

                Dim new_name As String = CType(DGV_Group_List.Rows(rowIndex).Cells(columnIndex).Value, String)

                If new_name <> Current_Name Then


                    ' the key changed the name of the current group, I need to carry the new name
                    ' to the member list

                    ' Correct name in group_member_table
                    For i As Integer = 0 To DGV_Member_List.RowCount - 1
                        ' Member rows whose one-based group number equals the selected row + 1 get
                        ' the new name. The selected row was set to the edited row by CellEnter.
                        If DGV_Member_List.Rows(i).Cells("C_Member_GroupNr").Value = W_Group_Control_Funktionen.G_RowNr_Selected_Group_List + 1 Then
                            DGV_Member_List.Rows(i).Cells("C_Member_GroupName").Value = new_name
                        End If
                    Next
                End If


            ElseIf Column_Text = "Layer" And Not IsNothing(DGV_Group_List.CurrentRow) Then
                Dim LayerNr As Integer = -1
                Dim Layer_Text1 As String
                Dim Layers_Set As Boolean

                Layer_Text1 = CType(DGV_Group_List.Rows(rowIndex).Cells("C_Group_Layer").Value, String)

                ' TryParse leaves LayerNr at 0 when the text is not a number, so any text, like
                ' "0", leads to the name search.
                Integer.TryParse(Layer_Text1, LayerNr)
                ' Numbers below 0 or above 10 restore the text the cell had when it was entered.
                If LayerNr < 0 Or LayerNr > 10 Then
                    DGV_Group_List.Rows(rowIndex).Cells("C_Group_Layer").Value = G_Layer_Name_Cell_Enter
                Else
                    If LayerNr = 0 Then


                        ' layer is text

                        For LayerNr = 0 To C_Max_Nr_Of_Layers - 1
                            ' The search is case-insensitive and takes the first layer whose name
                            ' contains the typed text. Example: text matching G_Layer_Name(2)
                            ' gives LayerNr 3.
                            If A_Layer.G_Layer_Name(LayerNr).ToLower.Contains(Layer_Text1.ToLower) Then
                                LayerNr = LayerNr + 1
                                Layers_Set = True
                                Exit For
                            End If
                        Next
                        If Not Layers_Set Then LayerNr = 0
                    End If
                    ' The cell always ends up showing a layer name, never the number. Example:
                    ' typing 4 shows G_Layer_Name(3). Layer use and button texts are then updated;
                    ' with no valid layer, the entered text is restored instead.
                    If (LayerNr > 0 And LayerNr <= 10) Or Layers_Set Then
                        DGV_Group_List.Rows(rowIndex).Cells("C_Group_Layer").Value = G_Layer_Name(LayerNr - 1)
                        Check_if_Layer_is_used(True)
                        A_Layer.Set_RB_Layer_Text()
                    Else
                        DGV_Group_List.Rows(rowIndex).Cells("C_Group_Layer").Value = G_Layer_Name_Cell_Enter
                    End If
                End If

            End If


        End If
    End Sub

End Class
