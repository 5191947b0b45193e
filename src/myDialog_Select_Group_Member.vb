''' <summary>
''' A dialog that fills one list box according to a mode passed to InitItems, then reports the pick
''' through DialogResult and the selected row. Callers set the public fields (group number, NrOfIn,
''' NrOfCh, AnyName) before calling InitItems. InitItems records the mode in L_Type, fills the list
''' and any number list that runs parallel to it, and sizes the form to fit. A click or Enter then
''' closes with OK and Escape closes with Cancel, except in RENBELIX_Nr mode, where members are
''' added one at a time and the dialog stays open. In preset mode three check boxes turn clicks into
''' clear, rename or two-step copy actions that edit presets in place and refill the list instead of
''' closing.
''' </summary>
Public Class myDialog_Select_Group_Member
    Inherits LANREVIO.MyDialog

    ''' <summary>
    ''' Mode passed to InitItems and kept in L_Type. Each value selects one branch of InitItems.
    ''' Only RENBELIX_Nr changes how a pick is handled: the dialog stays open for repeated adds.
    ''' </summary>
    Enum Type_e
        RENBELIX_Nr = 0
        Group_Nr = 1
        Control_Nr = 2
        Replace_RENBELIX_Nr = 3
        Presets_Nr = 4
        Replace_RENBELIX_from_Replace_RENBELIX_Button = 5

    End Enum

    ''' <summary>
    ''' Set by the caller. The RENBELIX_Nr and Replace_RENBELIX_Nr branches pass it to
    ''' Check_if_RENBELIX_is_already_in_RENBELIX_List. Group_Nr mode uses it as the zero-based row
    ''' to preselect.
    ''' </summary>
    Public L_Dialog_Group_Nr As Int32
    Public L_Dialog_Member_Nr As Int32
    Public Get_Group_Nr As Boolean
    ''' <summary>
    ''' Remembered from InitItems so the click and key handlers know whether a pick adds a member
    ''' and stays open or closes the dialog.
    ''' </summary>
    Private L_Type As Type_e
    Private RENBELIXNr_Array As New List(Of Int32)

    Public MAC_Short As String
    ''' <summary>
    ''' Minimum inputs and channels a replacement RENBELIX must have.
    ''' </summary>
    Public NrOfIn As Int32
    Public NrOfCh As Int32
    ''' <summary>
    ''' Used only as the name shown in the label of the replace-button mode.
    ''' </summary>
    Public AnyName As String
    ''' <summary>
    ''' Filled only in Replace_RENBELIX_from_Replace_RENBELIX_Button mode. Entry i is the RENBELIX
    ''' number for list row i, so it takes the place of Get_RENBELIX_Nr in that mode.
    ''' </summary>
    Public RENBELIX_List As New List(Of Int32)


    ''' <summary>
    ''' The four copies are taken in the Presets_Nr branch of InitItems. Unchecking a Clear, Copy or
    ''' Rename box restores label, selection and header from them. Name_copy also words the action
    ''' prompts and marks the copy step.
    ''' </summary>
    Private MyLabel_Text_copy As String
    Private LB_Availble_DSCs_SelectedIndex_copy As Int32
    Private Name_copy As String
    Private Form_Header_Text_copy As String

    ''' <summary>
    ''' Call this only while a row is selected. With SelectedIndex -1, List.Item throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Function Get_RENBELIX_Nr() As Int32
        ' Maps the list row to a RENBELIX number through RENBELIXNr_Array. That array is filled only in
        ' RENBELIX_Nr and Replace_RENBELIX_Nr modes. Replace_RENBELIX_from_Replace_RENBELIX_Button mode keeps its
        ' numbers in RENBELIX_List instead.
        Return (RENBELIXNr_Array.Item(LB_Availble_DSCs.SelectedIndex))
    End Function
    ''' <summary>
    ''' Same filter as the Replace_RENBELIX_from_Replace_RENBELIX_Button branch of InitItems: at least NrOfIn
    ''' inputs and NrOfCh channels, and the MAC is not already in the member list. Keep both in
    ''' step, or this check and the shown list will disagree.
    ''' </summary>
    Public Function Are_DSCs_for_Replacement_available()
        Dim Selected_RENBELIXNr As Int32
        Dim L_RowNr As Int32
        Dim Nr_of_available_DSCs As Int32
        ' Walks every row of the network grid and turns each row into a RENBELIX number. NrOfIn
        ' and NrOfCh must be set first. Both default to 0, which lets every unit pass the size
        ' test.
        For Each row As DataGridViewRow In W_Network.DGV_Network_List.Rows
            L_RowNr = row.Index
            Selected_RENBELIXNr = Get_RENBELIXNr_from_RowNr(L_RowNr)
            ' Both limits are minimums compared with >=. With NrOfIn 4 and NrOfCh 8, a unit with 4
            ' inputs and 8 channels qualifies, while one with 2 inputs does not.
            If A_HID.RENBELIX_Status(Selected_RENBELIXNr).NrOfIn >= NrOfIn And A_HID.RENBELIX_Status(Selected_RENBELIXNr).NrOfCh >= NrOfCh Then
                If Find_RENBELIX_in_Memberlist_by_MAC(A_HID.RENBELIX_Status(Selected_RENBELIXNr).MAC_Short) = True Then
                    'do nothing
                Else
                    Nr_of_available_DSCs += 1
                End If
            End If
        Next
        ' An empty grid, or a grid where every unit is too small or already a member, leaves the
        ' count at 0 and returns False.
        Return Convert.ToBoolean(Nr_of_available_DSCs > 0)
    End Function


    ''' <summary>
    ''' Rebuilds the list with one line per preset slot from 1 to C_Max_Nr_of_Presets. Row index is
    ''' therefore always preset number minus 1, and element 0 of the name array is never shown.
    ''' </summary>
    Private Sub Fill_Preset_Names()
        Dim Preset_Name_Array() As String
        ' Volumina and setup presets keep separate name arrays, and G_Container selects between
        ' them.
        Preset_Name_Array = If(G_Container = Container_e.Volumina, G_Group_Volumina_Name, G_Group_Setup_Name)
        ' The result can be Nothing, which is checked before the speed is read. In that case no
        ' speed suffix is shown.
        Dim L_Group_Control_Volume_Speed As Group_Control_Volume_Speed = Return_Group_Control_Volume_Speed()
        Dim Volume_Speed As String = ""
        Dim result As String
        LB_Availble_DSCs.Items.Clear()
        For j = 1 To C_Max_Nr_of_Presets
            ' An empty name is shown as "-empty-" and never gets the speed suffix.
            If Preset_Name_Array(j) = "" Then
                result = "-empty-"
            Else
                If IsNothing(L_Group_Control_Volume_Speed) = False Then
                    ' The suffix is added only for the Volumina container. It is reassigned for
                    ' each named slot, so one slot's speed does not carry over to the next.
                    Volume_Speed = If(G_Container = Container_e.Volumina, " (" & L_Group_Control_Volume_Speed.Volume_Speed(j) & " sec)", "")
                End If
                result = Preset_Name_Array(j) & Volume_Speed
            End If
            ' Example: slot 3 named "Intro" with a speed of 2 in Volumina becomes "3: Intro (2
            ' sec)".
            LB_Availble_DSCs.Items.Add(j & ": " & result)
        Next
    End Sub

    ''' <summary>
    ''' Returns False when the mode found nothing to offer. In that case a message has already been
    ''' shown from here. Group_Nr and Presets_Nr return True.
    ''' </summary>
    Public Function InitItems(ByVal Type As Type_e) As Boolean
        Dim L_Dialog_Member_Availbe_Nr As Int32 = 0
        Dim Selected_RENBELIXNr As Int32
        Dim L_RowNr As Int32
        Dim L_Result As Boolean = False

        Me.CenterMouse = True
        L_Type = Type

        ' Both the list and its parallel number array are cleared, so a reused instance starts
        ' clean. RENBELIX_List is cleared only in the replace-button branch.
        LB_Availble_DSCs.Items.Clear()
        RENBELIXNr_Array.Clear()


        'Check Box Color Normal
        CB_Clear.My_UnChecked_BackColor = Dark_Main_Background
        CB_Clear.My_UnChecked_BorderColor = Dark_150_Button_Fore_Disabled
        CB_Clear.My_Checked_ForeColor = Color.White
        CB_Clear.My_Checked_BackColor = Dark_80
        CB_Clear.My_Checked_BorderColor = Dark_150_Button_Fore_Disabled
        CB_Clear.Set_Color()


        CB_Copy.My_UnChecked_BackColor = Dark_Main_Background
        CB_Copy.My_UnChecked_BorderColor = Dark_150_Button_Fore_Disabled
        CB_Copy.My_Checked_ForeColor = Color.White
        CB_Copy.My_Checked_BackColor = Dark_80
        CB_Copy.My_Checked_BorderColor = Dark_150_Button_Fore_Disabled
        CB_Copy.Set_Color()


        CB_Rename.My_UnChecked_BackColor = Dark_Main_Background
        CB_Rename.My_UnChecked_BorderColor = Dark_150_Button_Fore_Disabled
        CB_Rename.My_Checked_ForeColor = Color.White
        CB_Rename.My_Checked_BackColor = Dark_80
        CB_Rename.My_Checked_BorderColor = Dark_150_Button_Fore_Disabled
        CB_Rename.Set_Color()

        '
        '1. Replace RENBELIX Funktion
        '

        If Type = Type_e.Replace_RENBELIX_from_Replace_RENBELIX_Button Then
            Me.MyLabel.Text = "Replace RENBELIX  (" & AnyName & ")  by"

            RENBELIX_List.Clear()
            ' Must keep the same filter as Are_DSCs_for_Replacement_available. Each row shows
            ' RENBELIX_ID, name and MAC.
            For Each row As DataGridViewRow In W_Network.DGV_Network_List.Rows
                L_RowNr = row.Index
                Selected_RENBELIXNr = Get_RENBELIXNr_from_RowNr(L_RowNr)
                If A_HID.RENBELIX_Status(Selected_RENBELIXNr).NrOfIn >= NrOfIn And A_HID.RENBELIX_Status(Selected_RENBELIXNr).NrOfCh >= NrOfCh Then
                    If Find_RENBELIX_in_Memberlist_by_MAC(A_HID.RENBELIX_Status(Selected_RENBELIXNr).MAC_Short) = True Then
                        'do nothing
                    Else
                        ' Added in the same order as the list rows, so RENBELIX_List(i) belongs to row
                        ' i.
                        RENBELIX_List.Add(Selected_RENBELIXNr)
                        Dim abc As String = A_HID.RENBELIX_Status(Selected_RENBELIXNr).RENBELIX_ID & ": " & A_HID.RENBELIX_Status(Selected_RENBELIXNr).RENBELIX_Name & " - " & A_HID.RENBELIX_Status(Selected_RENBELIXNr).MAC_Short
                        LB_Availble_DSCs.Items.Add(abc)

                    End If
                End If
            Next

            ' Unlike the other list branches, no row is preselected here.
            If RENBELIX_List.Count > 0 Then

                L_Result = True
            Else
                myDialog_Info.MyMsgBox("No DSCs for Replacement found!", MsgBoxStyle.OkOnly, "Replace RENBELIX", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0!, "px")
            End If

            '############################################################################################################################################
            '2. Add Preset to Preset Group
            '############################################################################################################################################
        ElseIf Type = Type_e.Presets_Nr Then
            Me.MyLabel.Text = If(G_Container = Container_e.Volumina, "Select Volumina (fading speed)", "Select Setup")

            Name_copy = If(G_Container = Container_e.Volumina, "Volumina", "Setup")

            ' Taken after the label is set and before any check box changes it, so unchecking
            ' returns exactly to this view.
            Form_Header_Text_copy = Me.Form_Header_Text
            MyLabel_Text_copy = Me.MyLabel.Text


            Fill_Preset_Names()

            ' Preset numbers start at 1 and rows at 0. If the current preset is 1, row 0 is
            ' selected. A current number of 0 gives index -1, which leaves nothing selected.
            LB_Availble_DSCs.SelectedIndex = If(G_Container = Container_e.Volumina, G_Group_Volumina_Nr - 1, G_Group_Setup_Preset_Nr - 1)
            LB_Availble_DSCs_SelectedIndex_copy = LB_Availble_DSCs.SelectedIndex

            L_Result = True
            '############################################################################################################################################
            '3. Add RENBELIX to RENBELIX Group
            '############################################################################################################################################
        ElseIf Type = Type_e.RENBELIX_Nr OrElse Type = Type_e.Replace_RENBELIX_Nr Then
            Select Case Type
                Case Type_e.RENBELIX_Nr
                    Me.Form_Header_Text = "Add Member"
                Case Type_e.Replace_RENBELIX_Nr
                    Me.Form_Header_Text = "Replace RENBELIX"
            End Select

            Me.MyLabel.Text = "Select RENBELIX"

            '####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List
            '### Welche DSCs sind frei?
            '####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List####DGV_RENBELIX_List
            If A_HID.G_NrOfConnectedDSCs > 0 Then
                ' Only indices 0 to G_NrOfConnectedDSCs - 1 are scanned here. The replace-button
                ' branch walks grid rows instead.
                For i = 0 To A_HID.G_NrOfConnectedDSCs - 1
                    ' Only units with d_bit_Group_Control set are offered. Units already in group
                    ' L_Dialog_Group_Nr are skipped.
                    If A_HID.RENBELIX_Status(i).d_bit_Group_Control = True Then

                        '### RENBELIX i is group control
                        If Check_if_RENBELIX_is_already_in_RENBELIX_List(i, L_Dialog_Group_Nr) = True Then
                            'Do nothing
                        Else
                            Dim abc As String
                            abc = "ID " & A_HID.RENBELIX_Status(i).RENBELIX_ID & ": " & A_HID.RENBELIX_Status(i).RENBELIX_Name

                            LB_Availble_DSCs.Items.Add(abc)
                            ' RENBELIXNr_Array runs parallel to the list items, index for index.
                            ' L_Add_Member removes from both together to keep them aligned.
                            RENBELIXNr_Array.Add(i)
                            L_Dialog_Member_Availbe_Nr += 1
                        End If
                    End If

                Next

                ' The first row is preselected so Enter works at once.
                If L_Dialog_Member_Availbe_Nr > 0 Then
                    LB_Availble_DSCs.SelectedIndex = 0
                    L_Result = True
                Else
                    myDialog_Info.MyMsgBox("All available DSCs alread used in this Group!", MsgBoxStyle.OkOnly, "Change RENBELIX", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0!, "px")
                End If
            Else
                ' L_Result stays False here, so the caller gets False as in the other empty cases.
                MsgBox("No DSCs available")
            End If
            '############################################################################################################################################
            '4. Change RENBELIX im Group List
            '############################################################################################################################################
        ElseIf Type = Type_e.Group_Nr Then
            L_Result = True
            Me.Form_Header_Text = "Select Group"
            Me.MyLabel.Text = "Group"
            ' Fills exactly C_Max_Nr_Of_Groups names from the first rows of the group grid, so
            ' that grid must hold at least that many rows.
            For i = 0 To C_Max_Nr_Of_Groups - 1
                LB_Availble_DSCs.Items.Add(GC.DGV_Group_List.Rows(i).Cells("C_Group_Name").Value)
            Next
            LB_Availble_DSCs.SelectedIndex = L_Dialog_Group_Nr
            '############################################################################################################################################
            '5. Add Member to Group
            '############################################################################################################################################
        ElseIf Type = Type_e.Control_Nr Then
            L_Result = True
            Select Case G_Container
                Case Container_e.Volumina
                    ' The count is refreshed first, so only control types with a count of 0 in the
                    ' selected group are offered. Each type can then be added at most once.
                    Call Count_Volumina()
                    Me.Form_Header_Text = "Add"
                    ' The group is shown with 1-based numbering: row 0 appears as "Group 1: name".
                    Me.MyLabel.Text = "Group " & G_RowNr_Selected_Group_List + 1 & ": " & GC.DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Name").Value
                    If G_NrOf_Controls.Volume = 0 Then LB_Availble_DSCs.Items.Add("Input Volume")
                    If G_NrOf_Controls.Volume_Speed = 0 Then LB_Availble_DSCs.Items.Add("Fader Speed")
                    If G_NrOf_Controls.Input_Level = 0 Then LB_Availble_DSCs.Items.Add("Input Levels")
                    If G_NrOf_Controls.Channel_Level = 0 Then LB_Availble_DSCs.Items.Add("Channel Levels")
                    If G_NrOf_Controls.Quick_Access = 0 Then LB_Availble_DSCs.Items.Add("Quick Access")
                    If G_NrOf_Controls.Group_Label = 0 Then LB_Availble_DSCs.Items.Add("Group Label")

                    ' User Label is added unconditionally, so in the Volumina and Setup cases the
                    ' list has at least one row.
                    LB_Availble_DSCs.Items.Add("User Label")
                Case Container_e.Setup
                    Call Count_Setups()

                    Me.Form_Header_Text = "Add"
                    Me.MyLabel.Text = "Group " & G_RowNr_Selected_Group_List + 1 & ": " & GC.DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Name").Value
                    If G_NrOf_Setups.In_Del = 0 Then LB_Availble_DSCs.Items.Add("Input Delay")
                    If G_NrOf_Setups.In_PEQ = 0 Then LB_Availble_DSCs.Items.Add("Input PEQ")
                    ' Channel Routing is offered only while group control is off.
                    If G_NrOf_Setups.Ch_Rou = 0 And G_Group_Control_OnOff = RC_OnOff_e._off Then LB_Availble_DSCs.Items.Add("Channel Routing")
                    If G_NrOf_Setups.Ch_GMP = 0 Then LB_Availble_DSCs.Items.Add("Channel Gain/Phase/OnOff")
                    If G_NrOf_Setups.Ch_Lim = 0 Then LB_Availble_DSCs.Items.Add("Channel Limiter")
                    If G_NrOf_Setups.Ch_Del = 0 Then LB_Availble_DSCs.Items.Add("Channel Delay")
                    ' These flags block the five filter entries: 0 HPF, 1 LPF, 2 PEQ, 3 HPF + LPF,
                    ' 4 HPF + LPF + PEQ. Any existing filter blocks every entry that contains it.
                    ' Example: with one HPF present, HPF and both combined entries are hidden,
                    ' while LPF and PEQ are still offered.
                    Dim TMP(4) As Boolean
                    If G_NrOf_Setups.Ch_HPF > 0 Then
                        TMP(0) = True
                        TMP(3) = True
                        TMP(4) = True
                    End If
                    If G_NrOf_Setups.Ch_LPF > 0 Then
                        TMP(1) = True
                        TMP(3) = True
                        TMP(4) = True
                    End If
                    If G_NrOf_Setups.Ch_PEQ Then
                        TMP(2) = True
                        TMP(4) = True
                    End If
                    If TMP(0) = False Then LB_Availble_DSCs.Items.Add("Channel HPF")
                    If TMP(1) = False Then LB_Availble_DSCs.Items.Add("Channel LPF")
                    If TMP(2) = False Then LB_Availble_DSCs.Items.Add("Channel PEQ")
                    If TMP(3) = False Then LB_Availble_DSCs.Items.Add("Channel HPF + LPF")
                    If TMP(4) = False Then LB_Availble_DSCs.Items.Add("Channel HPF + LPF + PEQ")

                    If G_NrOf_Setups.Group_Label = 0 Then LB_Availble_DSCs.Items.Add("Group Label")
                    LB_Availble_DSCs.Items.Add("User Label")
            End Select
            If LB_Availble_DSCs.Items.Count = 0 Then
                myDialog_Info.MyMsgBox("All Setup Elements already used in this Group!", MsgBoxStyle.OkOnly, "Setup Elements", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0!, "px")
                L_Result = False
            Else
                LB_Availble_DSCs.SelectedIndex = 0
            End If
        End If

        ' All three boxes start unchecked on each init.
        CB_Copy.Checked = False
        CB_Rename.Checked = False
        CB_Clear.Checked = False

        ' Rename is visible only in preset mode. Copy and Clear also require group control to be
        ' off.
        CB_Rename.Visible = If(Type = Type_e.Presets_Nr, True, False)
        CB_Copy.Visible = If(Type = Type_e.Presets_Nr And G_Group_Control_OnOff = RC_OnOff_e._off, True, False)
        CB_Clear.Visible = If(Type = Type_e.Presets_Nr And G_Group_Control_OnOff = RC_OnOff_e._off, True, False)

        ' IntegralHeight is off so the height can be set to exactly Items.Count * ItemHeight plus
        ' the border. Example: 8 items * 15 px = 120 px + 4 px. (Under Mono a cut-off last item is
        ' scrolled into view on selection, past the end of a one-item list.)
        LB_Availble_DSCs.IntegralHeight = False
        LB_Availble_DSCs.Height = LB_Availble_DSCs.Items.Count * LB_Availble_DSCs.ItemHeight + LB_Availble_DSCs.Height - LB_Availble_DSCs.ClientSize.Height
        ' Three equal button widths fit across the list with two gaps. Example: a list 300 px wide
        ' with 10 px gaps gives (300 - 20) / 3 = 93.33, stored as 93.
        Dim but_width As Int32 = (LB_Availble_DSCs.Width - 2 * G_Abstand_Button) / 3

        LB_Availble_DSCs.Left = G_Distance
        ' Extra height for the check box row is added only in preset mode, the only mode where
        ' those boxes can be visible.
        Me.Height = Get_Y(LB_Availble_DSCs) + G_Distance + If(Type = Type_e.Presets_Nr, CB_Copy.Height + G_Distance, 0)
        Me.Width = Get_X(LB_Availble_DSCs) + G_Distance


        ' The boxes form one row under the list: Rename, then Copy, then Clear. Each is placed
        ' after the previous one with G_Abstand_Button between them.
        CB_Rename.Top = Get_Y(LB_Availble_DSCs) + G_Distance
        CB_Rename.Left = G_Distance
        CB_Rename.Width = but_width

        CB_Copy.Top = Get_Y(LB_Availble_DSCs) + G_Distance
        CB_Copy.Left = Get_X(CB_Rename) + G_Abstand_Button
        CB_Copy.Width = but_width

        CB_Clear.Top = Get_Y(LB_Availble_DSCs) + G_Distance
        CB_Clear.Left = Get_X(CB_Copy) + G_Abstand_Button
        CB_Clear.Width = but_width

        ' Focus goes to the list so arrow keys and Enter act on it without a click first.
        LB_Availble_DSCs.Focus()
        LB_Availble_DSCs.Select()
        Me.ActiveControl = LB_Availble_DSCs

        Return L_Result
    End Function
    ''' <summary>
    ''' In RENBELIX_Nr mode the dialog stays open so several DSCs can be added in a row. Each added RENBELIX
    ''' leaves the list so it cannot be picked twice. Adding the last one closes with OK. Other
    ''' modes close at once.
    ''' </summary>
    Private Sub L_Add_Member()
        If L_Type = Type_e.RENBELIX_Nr Then

            GC.Add_Member()
            ' With only one row left, adding it sets OK, which closes the dialog with nothing left
            ' to pick.
            If LB_Availble_DSCs.Items.Count > 1 Then
                ' The index is saved first because removing the list item changes SelectedIndex.
                ' The array entry is removed first, while the selection still points at the right
                ' row.
                Dim L_Index As Int32 = LB_Availble_DSCs.SelectedIndex
                RENBELIXNr_Array.RemoveAt(LB_Availble_DSCs.SelectedIndex)
                LB_Availble_DSCs.Items.RemoveAt(LB_Availble_DSCs.SelectedIndex)
                ' Selection stays on the same position, or moves back one if the last row was
                ' removed. Example: with 3 rows and row 2 selected, 2 rows remain and 2 is not
                ' below 2, so row 1 is selected.
                If L_Index < LB_Availble_DSCs.Items.Count Then


                Else
                    L_Index = LB_Availble_DSCs.Items.Count - 1
                End If
                LB_Availble_DSCs.SelectedIndex = L_Index
            Else
                Me.DialogResult = DialogResult.OK
            End If

        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub


    Private Sub Group_Members_Click(sender As Object, e As EventArgs) Handles LB_Availble_DSCs.Click
        ' The boxes are tested in the order Clear, Rename, Copy. The toggle handler keeps at most
        ' one checked. Each action passes row + 1 as the preset number.
        If CB_Clear.Checked = True Then
            If G_Container = Container_e.Volumina Then
                Preset_Clear_Volumina(LB_Availble_DSCs.SelectedIndex + 1)
            Else
                Preset_Clear_Setup(LB_Availble_DSCs.SelectedIndex + 1)
            End If
            ' The selection is cleared before the refill, so after the clear nothing is selected.
            LB_Availble_DSCs.SelectedIndex = -1
            Fill_Preset_Names()
        ElseIf CB_Rename.Checked = True Then
            If G_Container = Container_e.Volumina Then
                Preset_Rename_Volumina(LB_Availble_DSCs.SelectedIndex + 1)
            Else
                Preset_Rename_Setup(LB_Availble_DSCs.SelectedIndex + 1)
            End If
            Fill_Preset_Names()
        ElseIf CB_Copy.Checked = True Then
            ' The two-step copy state is held in the label text itself. The source prompt means
            ' this click chooses the source. Example: clicking row 2 stores source 3, and then
            ' clicking row 4 copies into preset 5 and resets the prompt.
            If Me.MyLabel.Text = "Select source " & Name_copy & "" Then
                G_Source_Preset_Nr = LB_Availble_DSCs.SelectedIndex + 1
                Me.MyLabel.Text = "Select target " & Name_copy & ""
            Else
                If G_Container = Container_e.Volumina Then
                    Preset_Copy_Volumina(LB_Availble_DSCs.SelectedIndex + 1)
                Else
                    Preset_Copy_Setup(LB_Availble_DSCs.SelectedIndex + 1)
                End If
                Me.MyLabel.Text = "Select source " & Name_copy & ""
                LB_Availble_DSCs.SelectedIndex = -1
                Fill_Preset_Names()
            End If
        Else

            ' With no box checked, a click is a plain pick.
            If L_Type = Type_e.RENBELIX_Nr Then
                Call L_Add_Member()
            Else
                Me.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles keys from both the form and the list. Enter goes through L_Add_Member, so it
    ''' confirms the current row even while a preset action box is checked.
    ''' </summary>
    Private Sub myDialog_Select_Group_Member_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown, LB_Availble_DSCs.KeyDown
        If e.KeyCode = Keys.Enter Then
            L_Add_Member()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub Me_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
    End Sub

    ''' <summary>
    ''' Wired to Click, and Checked is flipped here in code. The other two boxes are cleared so at
    ''' most one action is active. Checking a box shows its prompt and header and clears the
    ''' selection. Unchecking it restores the copies saved in the Presets_Nr branch of InitItems.
    ''' </summary>
    Private Sub CB_clear_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Clear.Click, CB_Rename.Click, CB_Copy.Click


        If sender Is CB_Clear Then
            CB_Clear.Checked = Not CB_Clear.Checked
            CB_Copy.Checked = False
            CB_Rename.Checked = False
            ' The prompt includes Name_copy, for example "Select Volumina to be deleted".
            Me.MyLabel.Text = IIf(sender.checked = True, "Select " & Name_copy & " to be deleted", MyLabel_Text_copy)
            LB_Availble_DSCs.SelectedIndex = IIf(sender.checked = True, -1, LB_Availble_DSCs_SelectedIndex_copy)
            Me.Form_Header_Text = IIf(sender.checked = True, "Delete", Form_Header_Text_copy)

        ElseIf sender Is CB_Copy Then
            CB_Copy.Checked = Not CB_Copy.Checked
            CB_Clear.Checked = False
            CB_Rename.Checked = False
            Me.MyLabel.Text = IIf(sender.checked = True, "Select source " & Name_copy, MyLabel_Text_copy)
            ' With the box checked, nothing is selected, so the first click picks the source
            ' afresh.
            LB_Availble_DSCs.SelectedIndex = IIf(sender.checked = True, -1, LB_Availble_DSCs_SelectedIndex_copy)
            Me.Form_Header_Text = IIf(sender.checked = True, "Copy", Form_Header_Text_copy)
        ElseIf sender Is CB_Rename Then
            CB_Rename.Checked = Not CB_Rename.Checked
            CB_Clear.Checked = False
            CB_Copy.Checked = False
            Me.MyLabel.Text = IIf(sender.checked = True, "Rename " & Name_copy, MyLabel_Text_copy)
            LB_Availble_DSCs.SelectedIndex = IIf(sender.checked = True, -1, LB_Availble_DSCs_SelectedIndex_copy)
            Me.Form_Header_Text = IIf(sender.checked = True, "Rename", Form_Header_Text_copy)
        End If


    End Sub


End Class
