''' <summary>
''' Manages up to ten named layers, shown as a row of button-style radio buttons, and links groups
''' to them through the layer name stored in the C_Group_Layer cell of DGV_Group_List. Load_Layer
''' must run first, because the other methods index RB_Layer without checking it. G_Layer_Nr holds
''' the selected layer counted from 1, or -1 when layers are off, while Get_Layer_Nr_from_Name and
''' the arrays count from 0, hence the +1 and -1 conversions. Selecting, counting or showing a layer
''' is passed on as e_count_Layer and e_show_Layer commands to both the Volumina and Setup handlers,
''' after which the button texts and colours are refreshed.
''' </summary>
Public Module A_Layer
    Public C_Max_Nr_Of_Layers As Integer = 10
    ''' <summary>
    ''' Sized once from the value 10 at module start, so indices 0 to 9, whatever C_Max_Nr_Of_Layers
    ''' is later set to.
    ''' </summary>
    Public Layer_is_used(C_Max_Nr_Of_Layers - 1) As Boolean
    Public G_Layer_Name(C_Max_Nr_Of_Layers - 1) As String
    ''' <summary>
    ''' -1 means layers are switched off; otherwise 1 to 10.
    ''' </summary>
    Public G_Layer_Nr As Integer = -1
    Public G_Layer_Nr_BU As Integer = 1
    Public G_Layer_Name_Cell_Enter As String
    Public GB_Layer As MyGroupBox
    Public RB_Layer() As MyRadioButton

    Sub Check_if_Layer_is_used(and_show_layer As Boolean)
        With GC
            For Loop1 As Integer = 0 To C_Max_Nr_Of_Layers - 1
                ' Every flag is cleared before the count commands are dispatched, so no mark from
                ' an earlier count carries over.
                Layer_is_used(Loop1) = False
            Next
            Handler_Execute_Volumina_Command(G_Controls_Command_e.e_count_Layer)
            Handler_Execute_Setup_Command(G_Controls_Command_e.e_count_Layer)
            If and_show_layer Then
                Handler_Execute_Volumina_Command(G_Controls_Command_e.e_show_Layer)
                Handler_Execute_Setup_Command(G_Controls_Command_e.e_show_Layer)
            End If
            Set_RB_Layer_Text()
        End With
    End Sub

    Sub Set_RB_Layer_ForeColor(LNr As Integer)
        With GC
            If RB_Layer(LNr).Checked Then
                RB_Layer(LNr).ForeColor = Dark_30
            Else
                ' An unchecked layer is drawn bright when used and in the disabled colour when
                ' not.
                RB_Layer(LNr).ForeColor = IIf(Layer_is_used(LNr), Dark_220, Dark_150_Button_Fore_Disabled)
            End If
        End With
    End Sub

    Sub Change_Layer_Nr_from_GNr()
        Dim Gname As String
        Dim LNr As Integer

        ' G_RowNr_Selected_Group_List is used as a row index, so the selected group's layer name
        ' is looked up. For example, "Layer 3" gives LNr 2, which is compared with G_Layer_Nr 3.
        Gname = GC.DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Layer").Value
        LNr = Get_Layer_Nr_from_Name(Gname)

        If GC.TS_Use_Layers.Checked Then
            If G_Layer_Nr <> LNr + 1 And LNr > -1 Then
                ' G_Layer_Nr is set after PerformClick, so RB_Layer_Click sees the change and
                ' shows the new layer.
                RB_Layer(LNr).PerformClick()
                G_Layer_Nr = LNr + 1
            End If
        End If
    End Sub

    Sub Se_Layer_Name(GNr As Integer, name As String)
        GC.DGV_Group_List.Rows(GNr).Cells("C_Group_Layer").Value = name
    End Sub

    Function Ge_Layer_Name(GNr As Integer) As String
        Return GC.DGV_Group_List.Rows(GNr).Cells("C_Group_Layer").Value
    End Function

    Sub Set_RB_Layer_Text()
        With GC
            For LNr As Integer = 0 To C_Max_Nr_Of_Layers - 1
                ' An unused layer gets a second line reading "-not used-" under its name.
                RB_Layer(LNr).My_Text = G_Layer_Name(LNr) & IIf(Layer_is_used(LNr), "", vbCrLf & "-not used-")
                Set_RB_Layer_ForeColor(LNr)
            Next
        End With
    End Sub

    Public Sub RB_Layer_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        With GC
            Dim LNr As Integer
            Dim lname As String

            If e.Clicks = 2 Then
                ' Names are "RB_Layer_01" to "RB_Layer_10", so the last two characters convert to
                ' 1 to 10; LNr - 1 is the array index.
                LNr = Right(sender.name, 2)
                lname = G_Layer_Name(LNr - 1)

                myDialog_ChangeLayerName.Form_Header_Text = "Change Layer Name"
                myDialog_ChangeLayerName.L_Label.Text = "Layer " & LNr
                myDialog_ChangeLayerName.TB_Name.Text = G_Layer_Name(LNr - 1)

                Dim result As DialogResult = myDialog_ChangeLayerName.ShowDialog()
                If result = DialogResult.OK Then
                    ' Only a real change triggers the update, and lname still holds the old name
                    ' for the search below.
                    If myDialog_ChangeLayerName.TB_Name.Text <> lname Then
                        Dim Layer_Name As String
                        Dim NAme As String
                        NAme = myDialog_ChangeLayerName.TB_Name.Text
                        G_Layer_Name(LNr - 1) = NAme
                        Set_RB_Layer_Text()

                        ' Every group row still carrying the old name is moved to the new one, so
                        ' groups stay on the same layer after the rename.
                        For Loop1 As Integer = 0 To W_Group_Control_Funktionen.C_Max_Nr_Of_Groups - 1
                            Layer_Name = .DGV_Group_List.Rows(Loop1).Cells("C_Group_Layer").Value
                            If Layer_Name = lname Then
                                .DGV_Group_List.Rows(Loop1).Cells("C_Group_Layer").Value = NAme
                            End If
                        Next
                    End If
                End If
            End If
        End With
    End Sub

    Public Sub RB_Layer_Click(sender As Object, e As EventArgs) 'MOUSE_UP
        Dim lNr As Integer

        ' Same two-digit suffix as in the rename handler, giving a 1-based number that matches
        ' G_Layer_Nr.
        lNr = Right(sender.name, 2)
        ' The layer is only re-shown when the selection really changes, but the buttons are laid
        ' out again on every click.
        If lNr <> G_Layer_Nr Then
            G_Layer_Nr = lNr
            Set_RB_Layer_Text()
            Handler_Execute_Volumina_Command(G_Controls_Command_e.e_show_Layer)
            Handler_Execute_Setup_Command(G_Controls_Command_e.e_show_Layer)
        End If
        Dim x_pos As Integer = 0
        For Loop1 As Integer = 0 To C_Max_Nr_Of_Layers - 1
            ' Each button becomes 92 wide, and each Left is the previous Left plus 92 plus
            ' G_Abstand_Button. With a gap g, button k starts at k times (92 + g).
            RB_Layer(Loop1).Size = New Size(92, 40)
            RB_Layer(Loop1).Left = x_pos
            x_pos = x_pos + (RB_Layer(Loop1).Width + G_Abstand_Button)
        Next
        GB_Layer.Size = New Size(Get_X(RB_Layer(C_Max_Nr_Of_Layers - 1)), Get_Y(RB_Layer(C_Max_Nr_Of_Layers - 1)))
    End Sub

    Sub Load_Layer()
        With GC
            Dim xpos As Integer = 0
            GB_Layer = New MyGroupBox()
            GB_Layer.Name = "GB_Layer"
            .Controls.Add(GB_Layer)

            ReDim RB_Layer(C_Max_Nr_Of_Layers - 1)
            For Loop1 As Integer = 0 To C_Max_Nr_Of_Layers - 1
                G_Layer_Name(Loop1) = "Layer " & Loop1 + 1

                'Create & Style the Radio buttons
                RB_Layer(Loop1) = New MyRadioButton()
                ' The D2 format keeps the suffix two digits long for the Right(name, 2) parsing in
                ' both handlers. For example, layer 10 is named "RB_Layer_10".
                RB_Layer(Loop1).Name = "RB_Layer_" & (Loop1 + 1).ToString("D2")
                RB_Layer(Loop1).Appearance = Appearance.Button
                RB_Layer(Loop1).FlatStyle = FlatStyle.Flat
                RB_Layer(Loop1).FlatAppearance.BorderSize = 0
                RB_Layer(Loop1).My_Checked_BackColor = Dark_130
                RB_Layer(Loop1).ForeColor = A_Colors.Dark_220
                RB_Layer(Loop1).BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
                RB_Layer(Loop1).Size = New Size(80, 40)
                RB_Layer(Loop1).Left = xpos
                RB_Layer(Loop1).Cursor = Cursors.Hand
                .ToolTip1.SetToolTip(RB_Layer(Loop1), "Double click to change Name")
                xpos = xpos + (RB_Layer(Loop1).Width + G_Abstand_Button)
                Dark_MyRadioButton(RB_Layer(Loop1))
                AddHandler RB_Layer(Loop1).Click, AddressOf RB_Layer_Click
                AddHandler RB_Layer(Loop1).MouseDown, AddressOf RB_Layer_MouseDown
                GB_Layer.Controls.Add(RB_Layer(Loop1))
                G_Layer_Name(Loop1) = "Layer " & Loop1 + 1
            Next
            GB_Layer.Size = New Size(Get_X(RB_Layer(C_Max_Nr_Of_Layers - 1)), Get_Y(RB_Layer(C_Max_Nr_Of_Layers - 1)))
            ' Counting happens only after every button exists, because Set_RB_Layer_Text touches
            ' all ten.
            Check_if_Layer_is_used(False)
            Set_RB_Layer_Text()
        End With
    End Sub

    Public Function Get_Layer_Nr_from_Name(value As String) As Integer
        Get_Layer_Nr_from_Name = -1
        For Loop1 As Integer = 0 To C_Max_Nr_Of_Layers - 1
            ' When two layers share a name, the lower index wins.
            If G_Layer_Name(Loop1) = value Then
                Get_Layer_Nr_from_Name = Loop1
                Exit For
            End If
        Next
    End Function

    Sub Handle_Layers()
        With GC
            .DGV_Group_List.Columns("C_Group_Layer").Visible = .TS_Use_Layers.Checked
            If .TS_Use_Layers.Checked Then
                Handler_Execute_Volumina_Command(G_Controls_Command_e.e_count_Layer)
                Handler_Execute_Setup_Command(G_Controls_Command_e.e_count_Layer)
                ' An out-of-range or off value (-1) falls back to layer 1 before indexing
                ' RB_Layer.
                If G_Layer_Nr < 1 Or G_Layer_Nr > 10 Then G_Layer_Nr = 1
                RB_Layer(G_Layer_Nr - 1).Checked = True
                Check_if_Layer_is_used(False)
                Set_RB_Layer_Text()
            Else
                ' -1 marks layers as off for RB_Layer_Click and Change_Layer_Nr_from_GNr.
                G_Layer_Nr = -1
            End If
            ' The memo column shrinks by exactly the 100 given to the layer column, so the visible
            ' total stays 350.
            .DGV_Group_List.Columns("C_Group_Memo").Width = IIf(.TS_Use_Layers.Checked, 250, 350)
            .DGV_Group_List.Columns("C_Group_Layer").Visible = .TS_Use_Layers.Checked
            .DGV_Group_List.Columns("C_Group_Layer").Width = 100
            Handler_Execute_Volumina_Command(G_Controls_Command_e.e_show_Layer)
            Handler_Execute_Setup_Command(G_Controls_Command_e.e_show_Layer)
            .Locate_Container()
            .Refresh()
        End With
    End Sub

    Sub Init_Layer__after_Menu_New_Group_Clicked()
        ' Restores the default names "Layer 1" to "Layer 10", clears the used flags and selects
        ' the first layer.
        For Loop1 As Integer = 0 To C_Max_Nr_Of_Layers - 1
            Layer_is_used(Loop1) = False
            G_Layer_Name(Loop1) = "Layer " & Loop1 + 1
            G_Layer_Nr = 1
            RB_Layer(0).Checked = True
            Set_RB_Layer_Text()
        Next 'Loop1
    End Sub

End Module
