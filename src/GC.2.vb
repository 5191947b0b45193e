' Lays out a form whose left side holds a horizontal button strip above one or two content
' containers, and whose right side holds three stacked grids for groups, devices and members. Each
' grid has a header label and its own buttons. The member grid is built column by column, and
' Width_Configuration collects the width of its visible columns. That total then sets the width of
' all three grids and, together with the button strip width, the form width. So the member columns
' have to be built before the form width and grid layout are computed. Adding or removing a member
' row runs a fixed chain of refill, rebuild, relayout, recount and resend calls.
Partial Public Class GC
    Inherits Form

#Region "Locate Splitters"

    Public Sub Locate_Container()

        ' MyTop is a running vertical cursor. Each block placed below pushes it down, and the
        ' containers take whatever height is left below it.
        Dim MyTop As Integer = G_Control_Area_Location_Y


        Calculate_Area_Width()

        If Not IsNothing(GB_Layer) Then

            ' Visibility uses the same condition as the placement block below, so the layer box
            ' only takes up vertical space when it is actually shown.
            GB_Layer.Visible = CBool(TS_Use_Layers.Checked And Not G_Protected)

        End If


        If TS_Use_Layers.Checked And Not G_Protected Then

            GB_Layer.Left = G_Distance_L
            GB_Layer.Top = MyTop

            ' The cursor moves down only when the layer box is shown, so the containers start at
            ' the top of the area when layers are off.
            MyTop += GB_Layer.Height + G_Distance


        End If


        ' Height left for the containers runs from the cursor down to the status strip, minus one
        ' bottom margin. For example, form height 800, MyTop 100, margin 10 and status strip 22
        ' give 668.
        Dim MyHeight = Me.Height - MyTop - G_Distance_L - SS_Status.Height

        ' Layout of the volumina container is paused while its bounds change. It resumes without
        ' an immediate pass, and PerformLayout then runs a single layout with the final size.
        GC_Container_Volumina.SuspendLayout()

        If CBool((CB_Setup.Checked) And CBool(CB_Volumina.Checked)) Then


            ' Each pane is kept at least one margin wide, and the other pane gets the remainder,
            ' so that setup + gap + volumina still equals Container_Width_TTL. For example, TTL
            ' 1000, margin 10 and S 4 give S = 10 and C = 980.
            If Container_Width_S < G_Distance_L Then
                Container_Width_S = G_Distance_L
                Container_Width_C = Container_Width_TTL - 2 * G_Distance_L
            End If

            If Container_Width_C < G_Distance_L Then
                Container_Width_C = G_Distance_L
                Container_Width_S = Container_Width_TTL - 2 * G_Distance_L
            End If


            GC_Container_Setup.Location = New Point(G_Distance_L, MyTop)
            GC_Container_Setup.Size = New Size(CInt(Container_Width_S), MyHeight)

            ' The volumina pane starts after the left margin, the setup width and one gap. With
            ' margin 10 and S 300 that is x = 320.
            GC_Container_Volumina.Location = New Point(CInt(G_Distance_L + Container_Width_S + G_Distance_L), MyTop)
            GC_Container_Volumina.Size = New Size(CInt(Container_Width_C), MyHeight)

            ' The separator is 6 pixels wide and as tall as the setup pane, placed 7 pixels past
            ' Get_X of the setup container.
            GC_Container_Separator.Location = New Point(Get_X(GC_Container_Setup) + 7, MyTop)
            GC_Container_Separator.Size = New Size(6, GC_Container_Setup.Height)

        Else

            ' In single-pane mode both containers get identical bounds spanning the full width, so
            ' whichever one is visible fills the area.
            GC_Container_Volumina.Location = New Point(G_Distance_L, MyTop)
            GC_Container_Volumina.Size = New Size(CInt(Container_Width_TTL), MyHeight)

            GC_Container_Setup.Location = GC_Container_Volumina.Location
            GC_Container_Setup.Size = GC_Container_Volumina.Size

        End If

        GC_Container_Volumina.ResumeLayout(False)
        GC_Container_Volumina.PerformLayout()

    End Sub

#End Region

#Region "Group Box Buttons"

    ''' <summary>
    ''' Lays out the button strip left to right. G_GroupBox_Buttons_W serves as the running x total,
    ''' and the extra G_Distance_S additions between the Add_Location_X calls insert gaps between
    ''' button groups.
    ''' </summary>
    Private Sub Me_Load__Locate_Group_Box_and_included_Buttons()

        ' Resetting the total first keeps repeated calls from adding up widths from earlier runs.
        G_GroupBox_Buttons_W = 0

        '____________________________________________________________________________________________________________________________
        ' Control Buttons _POSITION_
        ' Group Box Buttons

        B_Add_Control.Width = 150

        ' The Remove button takes the width of the configuration checkbox.
        B_Remove_all_Controls.Width = CB_Configuration.Width

        ' vbCrLf splits the caption onto two lines so the text fits the narrower button.
        B_Remove_all_Controls.Text = "Remove" & vbCrLf & "all"

        ' X step by step and increasment_________________________		

        Add_Location_X(PB_Logo)
        G_GroupBox_Buttons_W += G_Distance_S

        Add_Location_X(CB_std_GC_OnOff)
        G_GroupBox_Buttons_W += G_Distance_S

        Add_Location_X(CB_Configuration)
        G_GroupBox_Buttons_W += G_Distance_S

        ' Setup and Volumina sit next to each other with no extra gap, and so do the two preset
        ' buttons. A group gap follows each pair.
        Add_Location_X(CB_Setup)
        Add_Location_X(CB_Volumina)
        G_GroupBox_Buttons_W += G_Distance_S

        Add_Location_X(B_Store_Preset)
        Add_Location_X(B_Load_Preset)
        G_GroupBox_Buttons_W += G_Distance_S


        Add_Location_X(B_Add_Control)

        Add_Location_X(B_Remove_all_Controls)

        '______________________________________________________
        '_Locations for Volumina Group Overview Volumina Name _

        L_Group_V_P_Name.Location = New Point(B_Store_Preset.Left, Get_Y(B_Store_Preset) + G_Abstand_Button)

        ' The preset name label spans horizontally from the store button's left edge to Get_X of
        ' the load button. Vertically it spans from just below the store button down to Get_Y of
        ' the Remove all button.
        L_Group_V_P_Name.Size = New Size(Get_X(B_Load_Preset) - B_Store_Preset.Left, Get_Y(B_Remove_all_Controls) - Get_Y(B_Store_Preset) - G_Abstand_Button)
        L_Group_V_P_Name.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over

        '______________________________________________________


        '____________________________________________________
        '_Locations for Group Box_________________________ 

        G_GroupBox_Buttons_W -= G_Abstand_Button ' to Long at the End

        GB_Buttons.Left = G_Distance_L
        GB_Buttons.Top = 40

        ' The strip width is the running total after the final subtraction above.
        GB_Buttons.Width = G_GroupBox_Buttons_W


        ' Form width is the button strip plus the member grid width plus three margins (left,
        ' between and right). For example, margin 10, strip 900 and grid 700 give 1630. This uses
        ' Width_Configuration as it stands when this runs.
        Me.Width = 3 * G_Distance_L + G_GroupBox_Buttons_W + Width_Configuration

        '____________________________________________________

    End Sub

#End Region


    Public Sub Locate_controls_after_Hide_Show_Resize()

        If Not CB_disable_Store_Volumina_Checked Then

            ' In protected mode the strip is cut back to end at the load preset button, or at the
            ' configuration checkbox when storing is disabled. Otherwise it keeps its full built
            ' width.
            GB_Buttons.Width = CInt(IIf(G_Protected, Get_X(B_Load_Preset), G_GroupBox_Buttons_W))

        Else

            GB_Buttons.Width = CInt(IIf(G_Protected, Get_X(CB_Configuration), G_GroupBox_Buttons_W))

        End If

        '____________________________________________________________________________________________________________________________
        ' Delimiter after Resize


        Dim MyCenterLoc As Integer = 0

        ' The caption buttons are placed right to left from the form's right edge. Each step
        ' subtracts the width of the control just placed, so with equal 40-pixel buttons on a
        ' 1600-pixel form the x positions are 1559, 1519 and 1479.
        MyCenterLoc = (Size.Width - B_Close_Group.Size.Width) - 1
        B_Close_Group.Location = New Point(MyCenterLoc, 1)

        MyCenterLoc -= B_Close_Group.Size.Width
        B_Maximize_Reduce_Group.Location = New Point(MyCenterLoc, 1)

        MyCenterLoc -= B_Maximize_Reduce_Group.Size.Width
        B_Minimize_Group.Location = New Point(MyCenterLoc, 1)

        MyCenterLoc -= B_Minimize_Group.Size.Width

        ' The heartbeat image is centred vertically against the close button. A 40-pixel button
        ' and a 20-pixel image give y = 10. CInt rounds halves to even.
        PB_Heart_Beat_Group.Location = New Point(MyCenterLoc, CInt((B_Close_Group.Size.Height - PB_Heart_Beat_Group.Size.Height) / 2))

        MyCenterLoc -= PB_Heart_Beat_Group.Size.Width

        ' The label is sized to its measured text so the centring below uses its real width.
        L_Group_Name.Size = TextRenderer.MeasureText(L_Group_Name.Text, L_Group_Name.Font)
        L_Group_Name.Top = 9

        ' The group name is centred over the container area and shifted by the left margin. For
        ' example, TTL 1000, label 120 and margin 10 give left = 450.
        L_Group_Name.Left = CInt((Container_Width_TTL - L_Group_Name.Width) / 2 + G_Distance_L)


    End Sub

    ''' <summary>
    ''' A control raises KillMe with itself as the argument. It is detached from the volumina
    ''' container before being disposed, so the container never holds a disposed child.
    ''' </summary>
    Private Sub UC_Graph1_FreqAndAmp2(Mich As Control) Handles Me.KillMe

        GC_Container_Volumina.Controls.Remove(DirectCast(Mich, Control))

        Mich.Dispose()

    End Sub

#Region "Create Lists"

    ''' <summary>
    ''' Adds a text column with dark-mode or light colours. A width of 0 means the column is
    ''' auto-sized to its header text plus 10 pixels, so a header measuring 18 gives 28. Only
    ''' visible columns add to Width_Configuration, so columns hidden at creation are not counted in
    ''' the grid width.
    ''' </summary>
    Private Sub Member_List_Add_Column(Name As String, Header_Text As String, Optional width As Integer = 0, Optional visible As Boolean = True)

        Dim MyTextWidth As Integer

        DGV_Member_List.Columns.Add(Name, Header_Text)
        DGV_Member_List.Columns(Name).Visible = visible

        With DGV_Member_List.Columns(Name)
            ' IIf returns Object, so CType converts the result back to Color.
            .DefaultCellStyle.BackColor = CType(IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.White), Color)
            .DefaultCellStyle.ForeColor = CType(IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black), Color)
        End With

        If width = 0 Then

            MyTextWidth = TextRenderer.MeasureText(DGV_Member_List.Columns(Name).HeaderText, DGV_Member_List.Font).Width
            width = MyTextWidth + 10

        End If

        DGV_Member_List.Columns(Name).Width = width

        If visible Then

            Width_Configuration += width

        End If

    End Sub

    ''' <summary>
    ''' The raw text is stored as given. TryParse leaves 0 for empty or non-numeric text, so "" dims
    ''' the row to Dark_100 while "3" shows it in Dark_220.
    ''' </summary>
    Public Sub Set_DGV_Group_List__Members(RowNr As Integer, value As String)

        Dim MyNrOfMembers As Integer

        Integer.TryParse(value, MyNrOfMembers)

        DGV_Group_List.Rows(RowNr).Cells("C_Group_Members").Value = value

        DGV_Group_List.Rows(RowNr).DefaultCellStyle.ForeColor = CType(IIf(MyNrOfMembers > 0, Dark_220, Dark_100), Color)

    End Sub

    ''' <summary>
    ''' Relies on DGV_Group_Names_Create_Rows having already added C_Max_Nr_Of_Groups rows. Each row
    ''' gets 1-based numbering ("Group 1" and so on), and passing "" marks every group as having no
    ''' members.
    ''' </summary>
    Private Sub DGV_Group_Names_Fill_Rows()

        For MyIndex As Integer = 0 To C_Max_Nr_Of_Groups - 1

            DGV_Group_List.Rows(MyIndex).Cells("C_Group_Nr").Value = MyIndex + 1
            DGV_Group_List.Rows(MyIndex).Cells("C_Group_Name").Value = "Group " & (MyIndex + 1)
            DGV_Group_List.Rows(MyIndex).Cells("C_Group_Memo").Value = ""
            DGV_Group_List.Rows(MyIndex).Cells("C_Group_Layer").Value = "Layer 1"

            Set_DGV_Group_List__Members(MyIndex, "")

        Next

    End Sub

    Private Sub DGV_Header_Cell()

        DGV_Group_List.Columns("C_Group_Members").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DGV_Member_List.Columns("C_Member_GroupName").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DGV_Member_List.Columns("C_Member_Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        DGV_RENBELIX_List.Columns("C_RENBELIX_List_ID").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    ''' <summary>
    ''' Clears the grid and adds exactly C_Max_Nr_Of_Groups empty rows, which is the row count
    ''' DGV_Group_Names_Fill_Rows indexes into.
    ''' </summary>
    Private Sub DGV_Group_Names_Create_Rows()

        DGV_Group_List.Rows.Clear()

        For MyIndex As Integer = 0 To C_Max_Nr_Of_Groups - 1

            DGV_Group_List.Rows.Add()

        Next

    End Sub

    Private Sub Center(Col As DataGridViewColumn)

        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    ''' <summary>
    ''' Column order matters here. Calculate_L_Input_Channel_Size walks columns until it finds
    ''' C_Member_In_01 and then C_Member_Ch_01, so both must exist and the input block must come
    ''' before the channel block.
    ''' </summary>
    Private Sub DGV_Member_List_Create_Columns()

        DGV_Member_List.Columns.Clear()
        DGV_Member_List.Rows.Clear()

        Member_List_Add_Column("C_Member_GroupNr", "Nr", 0, True)
        DGV_Member_List.Columns("C_Member_GroupNr").ReadOnly = True
        Center(DGV_Member_List.Columns("C_Member_GroupNr"))

        Member_List_Add_Column("C_Member_GroupName", "Group", 100, True)
        DGV_Member_List.Columns("C_Member_GroupName").ReadOnly = True

        ' Image Columns for Inputs
        For MyIndex As Integer = 1 To 8

            ' Image columns are added directly instead of through Member_List_Add_Column. Their
            ' 25-pixel width is therefore added to Width_Configuration by hand, and no colours are
            ' set on them.
            Dim MyImageColumn As New DataGridViewImageColumn
            ' The D2 format pads the index to two digits, so the names run from C_Member_In_01 to
            ' C_Member_In_08.
            Dim MyColName As String = "C_Member_In_" & MyIndex.ToString("D2")

            MyImageColumn.Name = MyColName
            MyImageColumn.HeaderText = CStr(MyIndex)
            MyImageColumn.Width = 25

            Width_Configuration += 25

            DGV_Member_List.Columns.Add(MyImageColumn)

        Next

        ' Text Columns for Inputs
        For MyIndex As Integer = 1 To 8

            ' Text versions of the input columns start hidden and do not count toward the width.
            ' Toggle_Image_and_Names swaps them with the image columns.
            Member_List_Add_Column("C_Member_Text_In_" & MyIndex.ToString("D2"), CStr(MyIndex), 40, False)

        Next

        Member_List_Add_Column("C_Member_Nr", "Nr", 0, False)
        Member_List_Add_Column("C_Member_RENBELIX_Model_Nr", "RENBELIX Model Nr", 0, False)

        Member_List_Add_Column("C_Member_ID", "ID", 0, True)
        DGV_Member_List.Columns("C_Member_ID").ReadOnly = True
        Center(DGV_Member_List.Columns("C_Member_ID"))

        Member_List_Add_Column("C_Member_Name", "Name", 100, True)
        DGV_Member_List.Columns("C_Member_Name").ReadOnly = True

        Member_List_Add_Column("C_Member_MAC_Short", "MAC", 200, False)
        Member_List_Add_Column("C_Member_USB_Path", "USB Path", 200, False)
        Member_List_Add_Column("C_Member_IoC_Status_Nr", "IoC Status_Nr", 0, False)
        Member_List_Add_Column("C_Member_Nr_of_In", "Nr of Inputs", 0, False)
        Member_List_Add_Column("C_Member_Nr_of_Ch", "Nr of Channels", 0, False)

        ' Image Columns for Channels
        For MyIndex As Integer = 1 To 8

            Dim MyImageColumn As New DataGridViewImageColumn
            Dim MyColName As String = "C_Member_Ch_" & MyIndex.ToString("D2")

            MyImageColumn.Name = MyColName
            ' Channel headers are letters: index 1 gives character code 65 ('A') and index 8 gives
            ' 72 ('H').
            MyImageColumn.HeaderText = CStr(Convert.ToChar(65 + MyIndex - 1))
            MyImageColumn.Width = 25

            Width_Configuration += 25

            DGV_Member_List.Columns.Add(MyImageColumn)

        Next

        ' Text Columns for Channels
        For MyIndex As Integer = 1 To 8

            Member_List_Add_Column("C_Member_Text_Ch_" & MyIndex.ToString("D2"), CStr(MyIndex), 40, False)

        Next

        DGV_Member_List.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Member_List_Add_Column("C_Member_Status", "Status", 150, False)
        Member_List_Add_Column("C_Member_Memo", "Memo", 150, False)

        Width_Configuration += 15

        ' The trailing blank column is as wide as the form and is not added to
        ' Width_Configuration.
        DGV_Member_List.Columns.Add("C_Member_Dummy", "")
        DGV_Member_List.Columns("C_Member_Dummy").Width = Me.Width

    End Sub

#End Region

#Region "Locate Control"

    ''' <summary>
    ''' Moves only the left edges of the right-hand labels, grids and buttons, without touching
    ''' their vertical positions. They are placed past the container area at TTL + 2 margins, so TTL
    ''' 1000 and margin 10 give 1020.
    ''' </summary>
    Public Sub Configuration_Left()

        Dim Loc_X As Integer

        Loc_X = CInt(Container_Width_TTL + 2 * G_Distance_L)


        ' Centre Configuration Label

        L_Configuration.Left = (Loc_X + Get_X_Center(L_Configuration, DGV_Member_List))

        L_Configuration.Visible = False

        ' Group List
        L_Group.Left = Loc_X
        DGV_Group_List.Left = Loc_X


        ' RENBELIX Lists
        L_RENBELIX.Left = Loc_X ' for Margin
        DGV_RENBELIX_List.Left = Loc_X ' for Margin

        ' Member List
        L_Member.Left = Loc_X ' for Margin
        DGV_Member_List.Left = Loc_X ' for Margin

        ' The input and channel header labels are offset by Loc_X_In and Loc_X_Ch, which
        ' Calculate_L_Input_Channel_Size computes.
        L_Input.Left = DGV_Member_List.Location.X + Loc_X_In

        L_Channel.Left = DGV_Member_List.Location.X + Loc_X_Ch


        ' The member buttons are lined up right to left ending 5 pixels before Get_X of the member
        ' grid, with a 5-pixel gap between them.
        B_Remove_Member.Left = Get_X(DGV_Member_List) - B_Remove_Member.Width - 5

        B_Add_Member.Left = B_Remove_Member.Left - B_Add_Member.Width - 5

        ' The buttons are placed on top of the member header label, so they are raised in z-order
        ' to stay clickable above it.
        B_Add_Member.BringToFront()
        B_Remove_Member.BringToFront()


        ' RENBELIX Lists
        B_Replace_RENBELIX.Left = Get_X(DGV_RENBELIX_List) - B_Replace_RENBELIX.Width - 5

    End Sub

    ''' <summary>
    ''' Sizes all three grids to Width_Configuration, with heights taken from their row counts; the
    ''' group grid uses a fixed height. It then stacks each header label and grid pair downward from
    ''' the button strip's top, with a 40-pixel gap after each grid.
    ''' </summary>
    Public Sub DGV_Lists__Size_and_Location()

        Dim Loc_X As Integer
        Dim Loc_Y As Integer

        ' Resize the DGV
        DGV_Group_List.Size = New Size(Width_Configuration, C_Standard_Table_Height_Group_List)

        DGV_RENBELIX_List.Size = New Size(Width_Configuration, Get_DGV_heigth(DGV_RENBELIX_List))

        DGV_Member_List.Size = New Size(Width_Configuration, Get_DGV_heigth(DGV_Member_List))

        Loc_X = CInt(Container_Width_TTL + 2 * G_Distance_L)
        Loc_Y = GB_Buttons.Top

        L_Configuration.Top = 30
        L_Configuration.Left = (Loc_X + Get_X_Center(L_Configuration, DGV_Member_List))

        '____________________________________________________________________________________________
        ' Group List
        L_Group.AutoSize = False

        L_Group.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over

        L_Group.Left = Loc_X
        L_Group.Top = Loc_Y
        L_Group.Height = 50
        L_Group.Width = Width_Configuration
        L_Group.My_H_TextFormatFlag = TextFormatFlags.Default
        L_Group.My_V_TextFormatFlag = TextFormatFlags.VerticalCenter

        If Not IsNothing(PB_Resize) Then
            PB_Resize.Left = Get_X(DGV_Group_List) - PB_Resize.Width
            PB_Resize.Top = Get_Y(DGV_Group_List) + G_Abstand_Button
        End If


        ' The grid goes directly under its 50-pixel header label, and the cursor then moves past
        ' the grid plus the 40-pixel gap.
        Loc_Y += L_Group.Height

        DGV_Group_List.Left = Loc_X
        DGV_Group_List.Top = Loc_Y

        Loc_Y += DGV_Group_List.Height + 40


        ' RENBELIX Lists
        '____________________________________________________________________________________________

        L_RENBELIX.AutoSize = False

        L_RENBELIX.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over

        L_RENBELIX.Left = Loc_X
        L_RENBELIX.Top = Loc_Y
        L_RENBELIX.Height = 50
        L_RENBELIX.Width = Width_Configuration
        L_RENBELIX.TextAlign = ContentAlignment.MiddleLeft
        L_RENBELIX.My_H_TextFormatFlag = TextFormatFlags.Default
        L_RENBELIX.My_V_TextFormatFlag = TextFormatFlags.VerticalCenter

        Loc_Y += L_RENBELIX.Height

        DGV_RENBELIX_List.Left = Loc_X
        DGV_RENBELIX_List.Top = Loc_Y

        Loc_Y += DGV_RENBELIX_List.Height + 40

        '____________________________________________________________________________________________
        ' Member List

        L_Member.AutoSize = False
        L_Member.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over

        L_Member.Left = Loc_X
        L_Member.Top = Loc_Y
        L_Member.Height = 75
        L_Member.Width = Width_Configuration
        L_Member.TextAlign = ContentAlignment.MiddleLeft
        L_Member.My_H_TextFormatFlag = TextFormatFlags.Default
        L_Member.My_V_TextFormatFlag = TextFormatFlags.VerticalCenter

        Loc_Y += L_Member.Height

        DGV_Member_List.Left = Loc_X
        DGV_Member_List.Top = Loc_Y

        ' If the member grid would run into the status strip, its height is cut to end one margin
        ' above it. For example, form height 900, strip 22, top 600 and margin 10 give 268.
        If Get_Y(DGV_Member_List) + G_Distance_L > Me.Height - SS_Status.Height Then

            DGV_Member_List.Height = Me.Height - SS_Status.Height - DGV_Member_List.Top - G_Distance_L

        End If

        '-------------------------------------------

        L_Input.Location = New Point(DGV_Member_List.Location.X + Loc_X_In, DGV_Member_List.Top - L_Input.Size.Height)


        ' Both header labels sit right above the grid. The input label's height is used for both,
        ' and Calculate_L_Input_Channel_Size sets both to 24.
        L_Channel.Location = New Point(DGV_Member_List.Location.X + Loc_X_Ch, DGV_Member_List.Top - L_Input.Size.Height)

        '------------------------------------------

        B_Remove_Member.Location = New Point(Get_X(DGV_Member_List) - B_Remove_Member.Width - 5, L_Member.Top + 5)

        B_Add_Member.Location = New Point(B_Remove_Member.Left - B_Add_Member.Width - 5, L_Member.Top + 5)
        '------------------------------------------
        ' RENBELIX Lists
        B_Replace_RENBELIX.Location = New Point(Get_X(DGV_RENBELIX_List) - B_Replace_RENBELIX.Width - 5, L_RENBELIX.Top + 5)

        CB_Show_selected_Groups.Location = New Point(Get_X(DGV_Group_List) - CB_Show_selected_Groups.Width - 5, L_Group.Top + 5)

    End Sub

    Private Sub Calculate_L_Input_Channel_Size()

        Dim MyColIndex As Integer

        ' Offsets start after the row header. Visible columns before C_Member_In_01 are then
        ' summed, so row header 41, Nr 28 and Group 100 give Loc_X_In = 169.
        Loc_X_In = DGV_Member_List.RowHeadersWidth

        L_Width_In = 0
        L_Width_Ch = 0

        If DGV_Member_List.Columns.Count > 0 Then

            ' Calculate Width for Input

            MyColIndex = 0

            ' There is no bound check, so a missing C_Member_In_01 column would run the index past
            ' the end.
            Do Until DGV_Member_List.Columns(MyColIndex).Name = "C_Member_In_01"

                If DGV_Member_List.Columns(MyColIndex).Visible Then

                    Loc_X_In += DGV_Member_List.Columns(MyColIndex).Width

                End If

                MyColIndex += 1

            Loop

            ' The channel scan continues from the first input column. Loc_X_Ch therefore adds the
            ' visible input, text and device columns that come before C_Member_Ch_01.
            Loc_X_Ch = Loc_X_In

            ' Calculate Width for Channel

            Do Until DGV_Member_List.Columns(MyColIndex).Name = "C_Member_Ch_01"

                If DGV_Member_List.Columns(MyColIndex).Visible Then

                    Loc_X_Ch += DGV_Member_List.Columns(MyColIndex).Width

                End If

                MyColIndex += 1

            Loop

            ' Only the image columns are summed, so each label spans its icon block and shrinks to
            ' width 0 when text mode hides the images.
            For MyIndex = 1 To 8

                If DGV_Member_List.Columns("C_Member_In_" & MyIndex.ToString("D2")).Visible Then

                    L_Width_In += DGV_Member_List.Columns("C_Member_In_" & MyIndex.ToString("D2")).Width

                End If

            Next

            For MyIndex = 1 To 8

                If DGV_Member_List.Columns("C_Member_Ch_" & MyIndex.ToString("D2")).Visible Then

                    L_Width_Ch += DGV_Member_List.Columns("C_Member_Ch_" & MyIndex.ToString("D2")).Width

                End If

            Next

        End If

        ' With no columns both widths stay 0, so the labels collapse without raising an error.
        L_Input.Size = New Size(L_Width_In, 24)
        L_Channel.Size = New Size(L_Width_Ch, 24)

    End Sub

#End Region

#Region "Create Member List"

    ''' <summary>
    ''' Height is the header height plus the row count times the first row's height, which assumes
    ''' all rows are equally tall. An empty grid returns just the header height, and a 23-pixel
    ''' header with five 22-pixel rows gives 133.
    ''' </summary>
    Private Function Get_DGV_heigth(DGV As DataGridView) As Integer


        ' Get Height
        Get_DGV_heigth = DGV.ColumnHeadersHeight

        If DGV.Rows.Count > 0 Then

            Get_DGV_heigth += (DGV.Rows.Count * DGV.Rows(0).Height)

        End If

    End Function

    Public Sub Create_DGV_Member_List()


        ' Starting from the row header width makes the total equal the row header plus every
        ' visible column, because the column builder adds onto this value.
        Width_Configuration = DGV_Member_List.RowHeadersWidth


        DGV_Member_List_Create_Columns()

        ' Must run after the columns exist, because it looks them up by name.
        Calculate_L_Input_Channel_Size()

    End Sub

    Private Sub Toggle_Image_and_Names()

        Dim MyToggle As Boolean = True

        ' Xor True inverts the flag, so each call switches between image mode and text mode.
        G_Immage_or_Text = G_Immage_or_Text Xor MyToggle


        ' Set Images or Text for Inputs
        For MyIndex As Integer = 1 To 8

            ' Each input slot shows exactly one of its two columns. Width_Configuration is not
            ' updated here.
            DGV_Member_List.Columns("C_Member_In_" & MyIndex.ToString("D2")).Visible = Not G_Immage_or_Text
            DGV_Member_List.Columns("C_Member_Text_In_" & MyIndex.ToString("D2")).Visible = G_Immage_or_Text

        Next


        ' Set Images or Text for Channels
        For MyIndex As Integer = 1 To 8

            DGV_Member_List.Columns("C_Member_Ch_" & MyIndex.ToString("D2")).Visible = Not G_Immage_or_Text
            DGV_Member_List.Columns("C_Member_Text_Ch_" & MyIndex.ToString("D2")).Visible = G_Immage_or_Text

        Next


    End Sub

    Private Sub Group_Member_Change_RENBELIX(RowNr As Integer, RENBELIXNr As Integer)

        Dim MyRENBELIXName As String

        ' RENBELIXNr indexes both the rows of W_Network.DGV_Network_List and RENBELIX_Status, so both must
        ' keep the same device order.
        MyRENBELIXName = CType(W_Network.DGV_Network_List.Rows(RENBELIXNr).Cells("C_Name").Value, String)

        ' An empty device name is shown as "-no name-" so the cell is never blank.
        DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value = IIf(MyRENBELIXName = "", "-no name-", MyRENBELIXName)

        DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value = W_Network.DGV_Network_List.Rows(RENBELIXNr).Cells("C_ID").Value

        DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value = RENBELIX_Status(RENBELIXNr).MAC_Short
        DGV_Member_List.Rows(RowNr).Cells("C_Member_USB_Path").Value = RENBELIX_Status(RENBELIXNr).Device_PathName_Short

        DGV_Member_List.Rows(RowNr).Cells("C_Member_RENBELIX_Model_Nr").Value = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr

        ' Set Images or Char Text for InputList or Inputs
        For MyIndex As Integer = 1 To 8

            ' Slots beyond the device's input count get an empty picture and blank text. A device
            ' with 4 inputs fills slots 1 to 4 and clears slots 5 to 8.
            If MyIndex <= RENBELIX_Status(RENBELIXNr).NrOfIn Then

                DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" & MyIndex.ToString("D2")).Value = My.Resources.Group_In_Deselect_11_11
                ' The names array is zero-based, so slot MyIndex reads element MyIndex - 1.
                DGV_Member_List.Rows(RowNr).Cells("C_Member_Text_In_" & MyIndex.ToString("D2")).Value = RENBELIX_Status(RENBELIXNr).Names_Input(MyIndex - 1)


            Else

                DGV_Member_List.Rows(RowNr).Cells("C_Member_In_" & MyIndex.ToString("D2")).Value = My.Resources.EmptyPicture

                DGV_Member_List.Rows(RowNr).Cells("C_Member_Text_In_" & MyIndex.ToString("D2")).Value = ""

            End If

        Next

        ' Set Images or Char Text for InputList or Channels
        For MyIndex As Integer = 1 To 8

            If MyIndex <= RENBELIX_Status(RENBELIXNr).NrOfCh Then

                DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" & MyIndex.ToString("D2")).Value = My.Resources.Group_Ch_Deselect_11_11
                DGV_Member_List.Rows(RowNr).Cells("C_Member_Text_Ch_" & MyIndex.ToString("D2")).Value = RENBELIX_Status(RENBELIXNr).Names_Channel(MyIndex - 1)


            Else

                DGV_Member_List.Rows(RowNr).Cells("C_Member_Ch_" & MyIndex.ToString("D2")).Value = My.Resources.EmptyPicture

                DGV_Member_List.Rows(RowNr).Cells("C_Member_Text_Ch_" & MyIndex.ToString("D2")).Value = ""

            End If


        Next

        '---------------------------
        DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value = CInt(G_RowNr_Selected_Group_List + 1)

        DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupName").Value = DGV_Group_List.Rows(G_RowNr_Selected_Group_List).Cells("C_Group_Name").Value

    End Sub

    Public Sub Add_Member()

        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: W_Group_Control.B_Add_Member()")

        Dim MyRowIndex As Integer
        Dim MyRENBELIXNr As Integer

        ' The grid is given a temporary height and pending messages are processed before the
        ' dialog opens. DGV_Lists__Size_and_Location later sets the final height from the row
        ' count.
        DGV_Member_List.Height = 100

        Application.DoEvents()

        Set_Group_Modified(True)

        'Member DGV_Member_List


        DGV_Member_List.Rows.Add()


        MyRENBELIXNr = myDialog_Select_Group_Member.Get_RENBELIX_Nr()


        ' Rows.Add appended the row, so it is addressed as the last index.
        MyRowIndex = DGV_Member_List.Rows.Count - 1

        Debug.WriteLine("Add Member: RowNr: " & MyRowIndex & ", RENBELIXNr: " & MyRENBELIXNr)

        Group_Member_Change_RENBELIX(MyRowIndex, MyRENBELIXNr)
        Check_Members_List(MyRowIndex)

        ' The steps after the row is filled run in this order: rebuild the device list, relayout
        ' so the grid height follows the new row count, recount members per group, then notify and
        ' send.
        Rebuild_RENBELIX_List_from_Scratch()

        DGV_Lists__Size_and_Location()

        DGV_Group_Names__count_Nr_of_Nembers()

        Group_Setup__Analyze_G_Group_MaxMS_In()

        Call_Members_Changed()

        DGV_Member_List.ClearSelection()

        Hide_Arrow(DGV_Member_List)

        Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)


        ' refresh
        W_Group_Overview.Refresh_SW_Group_Overview(True, True)

    End Sub

    ''' <summary>
    ''' B_Remove_Member: removes the fully selected member rows, then rebuilds and resends like
    ''' Add_Member.
    ''' </summary>
    Public Sub Remove_Member()

        Debug_WriteLine_MESSAGE_WITH_FILTER("FUNCTION: W_Group_Control.B_Remove_Member()")

        ' SelectedRows is a copy, so rows can be removed while walking it.
        For Each Row As DataGridViewRow In DGV_Member_List.SelectedRows
            DGV_Member_List.Rows.Remove(Row)
        Next
        DGV_Member_List.ClearSelection()
        ' -1 marks that no member row is selected after the removal.
        G_RowNr_Selected_Member_List = -1

        Set_Group_Modified(True)

        ' Check_Members_List receives -1 here instead of a row index.
        Check_Members_List(-1)
        Rebuild_RENBELIX_List_from_Scratch()
        DGV_Lists__Size_and_Location()
        DGV_Group_Names__count_Nr_of_Nembers()
        Group_Setup__Analyze_G_Group_MaxMS_In()
        Mark_all_Group_DSCs_if_they_belong_to_any_Group()
        Call_Members_Changed()
        xxxxx()
        Group_Presets__Invalidate_CRCs("")

        Print_Text_B_Remove_Member()
        Print_Text_B_Add_Member()
        Handle_Group_Control_Buttons()
        ' Group volumes and mute states are sent again only after every list and count has been
        ' rebuilt. The overview is refreshed last.
        Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)

        W_Group_Overview.Refresh_SW_Group_Overview(True, True)

    End Sub


#End Region

End Class
