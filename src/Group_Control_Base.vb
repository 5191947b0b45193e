''' <summary>
''' Base panel for a group element: it builds its own header widgets in code, lets them be dragged
''' or resized on a 10-pixel grid, and stores its layout in Root_X, Root_Y, Root_Width and
''' Root_Heigth, which Position_Control applies again later. Get_DSCs reads the rows of
''' GC.DGV_Member_List that share Group_Nr into DSCs, and that list then drives CRC invalidation,
''' preset filling and the label tooltip. Refresh_Group_Nr turns the member status into the label's
''' text and colour. Commands for every panel arrive through Execute_Controls_Command, keyed by
''' G_Controls_Command, and WndProc turns raw mouse messages into selection, group drags and wheel
''' steps. Overridable hooks such as Fill_Presete, MyMouseWheel and Size_Changed are empty or
''' minimal here, so derived classes can supply that behaviour.
''' </summary>
Public Class Group_Control_Base

#Region "Base Local Flags"
    ''' <summary>
    ''' Nonzero means the panel sits in the setup container; Position_Control, WndProc and
    ''' B_Erase_click check Volumina_ID first and use this only when Volumina_ID is 0.
    ''' </summary>
    Public Setup_ID As Setup_ID_e
    ''' <summary>
    ''' When nonzero, this takes precedence over Setup_ID for clamping, for counting after close and
    ''' for container selection on mouse down.
    ''' </summary>
    Public Volumina_ID As Volumina_ID_e
    ''' <summary>
    ''' Chooses which dimensions a PB_Resize drag may change. With the default of vertical, only the
    ''' height follows the mouse and the width stays fixed.
    ''' </summary>
    Public Size_Type As Size_Type_e = Size_Type_e.vertical


    ''' <summary>
    ''' Values are tested in PB_Move_MouseMove. horizontal and vertical each snap one side, both
    ''' snaps the two sides, and none keeps the current size.
    ''' </summary>
    Public Enum Size_Type_e As Integer
        none = 0
        horizontal = 1
        vertical = 2
        both = 3
    End Enum

    ''' <summary>
    ''' Backing field of Group_Nr. Group numbers are 1-based, and row Group_Nr - 1 of
    ''' GC.DGV_Group_List holds the group's data. Values below 1 skip most group lookups.
    ''' </summary>
    Public _Group_Nr As Integer
    ''' <summary>
    ''' Result of Get_Group_Nr_Status. True means at least one member of the group has a usable
    ''' selection for this panel's IoC.
    ''' </summary>
    Public Group_Nr_Status As Boolean
    ''' <summary>
    ''' Message that Refresh_Group_Nr shows in red on the label and in the tooltip. It is empty when
    ''' the status is fine and may be replaced by "Group has no Members".
    ''' </summary>
    Public Group_Nr_Status_String As String

    ''' <summary>
    ''' Selects whether the group status and DSCs are built from the members' e_In selections or
    ''' their e_Ch selections.
    ''' </summary>
    Public IoC As A_Communication.IoC_te = A_Communication.IoC_te.e_Ch

    ''' <summary>
    ''' Location captured when a move starts. Mouse_Move adds the mouse travel since
    ''' G_Mouse_Down_Position_X/Y to this point, so each selected panel moves by the same offset
    ''' from its own start.
    ''' </summary>
    Public Me_Mouse_Down_Location As Point
    ''' <summary>
    ''' Size captured when a resize starts, so the new size is this size plus the mouse travel, not
    ''' a step added to the current size.
    ''' </summary>
    Public Mouse_Down_Size As Size

#End Region

    ''' <summary>
    ''' Builds the header widgets after the designer setup. Root_Width and Root_Heigth take the
    ''' designer size, so Position_Control keeps that size until something else sets them.
    ''' </summary>
    Sub New()



        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ToolTip1.AutoPopDelay = 10000
        ' OwnerDraw makes the tooltip raise Draw, which TT_Draw handles to paint the text in
        ' Gainsboro on BackColor.
        ToolTip1.OwnerDraw = True
        ToolTip1.BackColor = A_Colors.Dark_70

        Try


            Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled
            Is_me_loaded = True
            Root_Heigth = Me.Height
            Root_Width = Me.Width

            ' Must be set before the Dark_Window_Button calls below, because they receive this
            ' colour.
            Header_BackColor = A_Colors.Dark_70

            Me.BringToFront()

            ' These widgets are created in code rather than by the designer. The WithEvents fields
            ' are assigned here, so the Handles clauses for them take effect only after these
            ' lines run.
            L_Group_Nr = New MyLabel
            B_Close = New MyButton_focus
            PB_Resize = New MyPictureBox_focus
            PB_Location = New MyPictureBox_focus
            B_View = New MyButton_focus
            B_Plus = New MyButton_focus
            B_Minus = New MyButton_focus

            ' Only the size is set here. Postion_Symbols later places this handle 2 pixels in from
            ' the bottom-right corner.
            With PB_Resize
                .Image = My.Resources.New_Resize_15_15
                .Cursor = Cursors.SizeNWSE
                .BackColor = Color.Transparent
                .Name = "PB_Size"
                .Size = New Size(17, 17)
            End With

            ' Starts as "G1". Refresh_Group_Nr replaces the text and sets the width to fit the
            ' space left of PB_Resize.
            With L_Group_Nr
                .BackColor = Me.BackColor
                .Cursor = Cursors.Default
                .ForeColor = Color.White
                .My_Disabled_ForeColor = A_Colors.Dark_100
                .My_H_TextFormatFlag = TextFormatFlags.Default
                .My_V_TextFormatFlag = TextFormatFlags.VerticalCenter
                .Name = "L_Group_Nr"
                .Size = New Size(21, 15)
                .Text = "G1"
            End With

            With B_Close
                .BackColor = Color.Transparent
                .FlatAppearance.BorderSize = 0
                .FlatStyle = FlatStyle.Flat
                .Image = My.Resources.New_Close_17_17
                .ImeMode = ImeMode.NoControl
                .Name = "B_Close"
                .Size = New Size(25, 24)
            End With

            With PB_Location
                .BackColor = Color.Transparent
                .Cursor = Cursors.SizeAll
                .Image = My.Resources.New_Move_17_17
                .Name = "PB_Location"
                .Size = New Size(17, 17)
            End With

            ' B_View, B_Plus and B_Minus start hidden and are shown only through their *_Visible
            ' properties or e_Handle_Protect.
            With B_View
                .BackColor = Color.Transparent
                .FlatAppearance.BorderSize = 0
                .FlatStyle = FlatStyle.Flat
                .Image = My.Resources.New_View_Select_17_17
                .ImeMode = ImeMode.NoControl
                .Name = "B_View"
                .Size = New Size(25, 24)
                .Visible = False
            End With

            With B_Plus
                .BackColor = Color.Transparent
                .FlatAppearance.BorderSize = 0
                .FlatStyle = FlatStyle.Flat
                .Image = My.Resources.New_Plus_17_17
                .ImeMode = ImeMode.NoControl
                .Name = "B_Plus"
                .Size = New Size(25, 24)
                .Visible = False
                ' Fixed slots in the header row: B_Minus at x 25 and B_Plus at x 50, each 25
                ' pixels wide, so the two sit side by side. Postion_Symbols doesn't move them.
                .Location = New Point(50, 0)
            End With

            With B_Minus
                .BackColor = Color.Transparent
                .FlatAppearance.BorderSize = 0
                .FlatStyle = FlatStyle.Flat
                .Image = My.Resources.New_Minus_17_17
                .ImeMode = ImeMode.NoControl
                .Name = "B_Minus"
                .Size = New Size(25, 24)
                .Visible = False
                .Location = New Point(25, 0)
            End With

            ' Each widget becomes a child here, so it paints over this panel's own OnPaint drawing
            ' of the header band and frame.
            Me.Controls.Add(PB_Resize)
            Me.Controls.Add(L_Group_Nr)
            Me.Controls.Add(B_Close)
            Me.Controls.Add(PB_Location)
            Me.Controls.Add(B_View)
            Me.Controls.Add(B_Plus)
            Me.Controls.Add(B_Minus)

            Dim My_Name As String = Me.Name

            A_Colors.Dark_Window_Button(Me.B_Close, Me.Header_BackColor)
            A_Colors.Dark_Window_Button(Me.B_View, Me.Header_BackColor)
            A_Colors.Dark_Window_Button(Me.B_Plus, Me.Header_BackColor)
            A_Colors.Dark_Window_Button(Me.B_Minus, Me.Header_BackColor)
            ''============================================================================================================


        Catch ex As Exception
            Dim d = 1

        End Try
    End Sub

    Private Sub UC_Group_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Owner-draw handler, active because OwnerDraw is set in New. The text is drawn 2 pixels in
    ''' from the top-left corner of the tip.
    ''' </summary>
    Private Sub TT_Draw(sender As Object, e As DrawToolTipEventArgs) Handles ToolTip1.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.Graphics.DrawString(e.ToolTipText, e.Font, Brushes.Gainsboro, New PointF(2.0!, 2.0!))
    End Sub

    ''' <summary>
    ''' Disposal calls Call_Control_Group_Link, so closing a panel can also move the group-list
    ''' selection to the panel's group.
    ''' </summary>
    Private Sub UC_Group_Form_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Call_Control_Group_Link()
    End Sub

    Friend WithEvents B_Close As MyButton_focus
    Friend WithEvents L_Group_Nr As MyLabel
    Friend WithEvents PB_Resize As MyPictureBox_focus
    Friend WithEvents PB_Location As MyPictureBox_focus
    Friend WithEvents B_View As MyButton_focus
    Friend WithEvents B_Plus As MyButton_focus
    Friend WithEvents B_Minus As MyButton_focus

    ''' <summary>
    ''' Public backing flags for the optional widgets. Writing them directly skips the widget update
    ''' in the property setters. e_Handle_Protect combines them with the protection state.
    ''' </summary>
    Public _PB_Resize_Visible As Boolean
    Public _B_Plus_Visible As Boolean = False
    Public _B_Minus_Visible As Boolean = False
    Public _B_View_Visible As Boolean = False

    ''' <summary>
    ''' The setter touches PB_Resize.Visible only when the flag changes. If the flag already
    ''' matches, the widget keeps whatever visibility it has, even if that differs from the flag.
    ''' </summary>
    Public Property PB_Resize_Visible As Boolean
        Get
            Return _PB_Resize_Visible
        End Get
        Set(value As Boolean)
            If _PB_Resize_Visible <> value Then
                _PB_Resize_Visible = value
                PB_Resize.Visible = value
            End If
        End Set
    End Property

    Public Property B_Plus_Visible As Boolean
        Get
            Return _B_Plus_Visible
        End Get
        Set(value As Boolean)
            If _B_Plus_Visible <> value Then
                _B_Plus_Visible = value
                B_Plus.Visible = value
            End If
        End Set
    End Property

    Public Property B_Minus_Visible As Boolean
        Get
            Return _B_Minus_Visible
        End Get
        Set(value As Boolean)
            If _B_Minus_Visible <> value Then
                _B_Minus_Visible = value
                B_Minus.Visible = value
            End If
        End Set
    End Property

    Public Property B_View_Visible As Boolean
        Get
            Return _B_View_Visible
        End Get
        Set(value As Boolean)
            If _B_View_Visible <> value Then
                _B_View_Visible = value
                B_View.Visible = value
            End If
        End Set
    End Property

#Region "Call_back funtions"
    ''' <summary>
    ''' Setting a new value only stores it. The label, DSCs and visibility are not refreshed, so
    ''' callers follow up with Members_Changed, Refresh_Group_Nr or Handle_Visible.
    ''' </summary>
    Public Property Group_Nr() As Integer
        Get
            Return _Group_Nr
        End Get
        Set(ByVal value As Integer)
            If _Group_Nr = value Then Exit Property
            _Group_Nr = value
        End Set
    End Property

    ''' <summary>
    ''' Clamps to Min_Width and Min_Height before storing and applying the size. For example, with
    ''' Min_Width 100, a requested 80x300 becomes 100x300.
    ''' </summary>
    Public Sub Set_Root_Size(ByVal value As Size)
        If value.Width < Min_Width Then value.Width = Min_Width
        If value.Height < Min_Height Then value.Height = Min_Height
        Root_Width = value.Width
        Root_Heigth = value.Height
        Me.Size = value
    End Sub


#End Region

#Region "Handle Location and Size"
    ''' <summary>
    ''' Lower bounds for Set_Root_Size and resize drags. They are 0 unless set, and then they impose
    ''' no limit.
    ''' </summary>
    Public Min_Height As Integer
    Public Min_Width As Integer

    Public Exclude_Red_Frame As Boolean
    Public GroupNr_Only As Boolean
    Public No_L_Header As Boolean
    ''' <summary>
    ''' Set by the e_Group_Setup_Konflikt command. While it is true, Refresh_Group_Nr shows the
    ''' overlap warning in red in place of the normal status.
    ''' </summary>
    Private Konflickt As Boolean

    Public L_xxx_Preset As A_FilterRoutines.S_Preset

    ''' <summary>
    ''' Stored layout in parent coordinates. Drags and Set_Root_Size update these values, and
    ''' Position_Control applies them to Location and Size.
    ''' </summary>
    Public Root_X As Integer
    Public Root_Y As Integer
    Public Root_Width As Integer
    Public Root_Heigth As Integer
    Public L_GC_Off As Boolean
    Public L_Header As String

    Public Setup_View As Integer

    Public Stop_Global_MouseWheel As Boolean

    Public Preset_Modified As Boolean
    ''' <summary>
    ''' Applies Root_X/Root_Y/Root_Width/Root_Heigth. Negative coordinates become 0. With
    ''' With_limit, the panel is also kept inside its container: with a container width of 800 and a
    ''' panel width of 200, Root_X 700 becomes 600.
    ''' </summary>
    Public Sub Position_Control(Optional ByVal With_limit As Boolean = False)

        Dim MyNewLocation As Point


        If Root_X = 0 Then
            Dim d = 1
        End If
        If Root_X < 0 Then Root_X = 0
        If Root_Y < 0 Then Root_Y = 0

        If Volumina_ID <> 0 Then
            If With_limit Then
                If Root_X >= GC.GC_Container_Volumina.Width - Me.Width Then Root_X = GC.GC_Container_Volumina.Width - Me.Width
                If Root_Y >= GC.GC_Container_Volumina.Height - Me.Height Then Root_Y = GC.GC_Container_Volumina.Height - Me.Height
            End If
        ElseIf Setup_ID <> 0 Then
            If With_limit Then
                If Root_X >= GC.GC_Container_Setup.Width - Me.Width Then Root_X = GC.GC_Container_Setup.Width - Me.Width
                If Root_Y >= GC.GC_Container_Setup.Height - Me.Height Then Root_Y = GC.GC_Container_Setup.Height - Me.Height
            End If
        End If

        MyNewLocation.X = Root_X
        MyNewLocation.Y = Root_Y
        Me.Location = MyNewLocation
        Debug.Write("Location")
        Debug.WriteLine(Me.Location)
        ' Both values at 0 mean no size was stored yet, so the current size is adopted instead of
        ' shrinking the panel to 0x0.
        If Root_Width = 0 And Root_Heigth = 0 Then
            Root_Heigth = Me.Height
            Root_Width = Me.Width
        End If

        Me.Size = New Size(Root_Width, Root_Heigth)
        ' Raises the running maxima of the container that holds the panel, using
        ' A_Colors.Get_X/Get_Y of this panel. The maxima are only raised here, never lowered.
        If Volumina_ID > 0 Then
            If G_Volumina_max_w < A_Colors.Get_X(Me) Then G_Volumina_max_w = A_Colors.Get_X(Me)
            If G_Volumina_max_h < A_Colors.Get_Y(Me) Then G_Volumina_max_h = A_Colors.Get_Y(Me)

        Else

            If G_Setup_max_w < A_Colors.Get_X(Me) Then G_Setup_max_w = A_Colors.Get_X(Me)
            If G_Setup_max_h < A_Colors.Get_Y(Me) Then G_Setup_max_h = A_Colors.Get_Y(Me)
        End If
        ' Passes the point 5 pixels right of this panel at its top edge. The same call follows
        ' mouse-up, click and load.
        W_Group_Control_Funktionen.Set_Last_Group_Control_Position_X(Me.Left + Me.Width + 5, Me.Top)
    End Sub

    ''' <summary>
    ''' Shared by the move and resize handles. It records the screen mouse position and either the
    ''' location or the size, which gives PB_Move_MouseMove its base values.
    ''' </summary>
    Private Sub PB_Move_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB_Resize.MouseDown, PB_Location.MouseDown
        G_Mouse_Down_Position_X = System.Windows.Forms.Control.MousePosition.X
        G_Mouse_Down_Position_Y = System.Windows.Forms.Control.MousePosition.Y
        If sender Is PB_Location Then
            Me_Mouse_Down_Location = Me.Location
        ElseIf sender Is PB_Resize Then
            Me.Mouse_Down_Size = Me.Size
        End If
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Moves the panel by the mouse travel since the press, snapped down to multiples of 10 and at
    ''' least 10. For example, a start X of 40 with 37 pixels of travel gives 77, then 70. Travel
    ''' that makes X -3 gives 0, then 10.
    ''' </summary>
    Private Sub Mouse_Move()
        ' When element repositioning is disabled in A_Group_Protection, drags leave the panel in
        ' place. This holds for solo drags and for group moves.
        If A_Group_Protection.CB_disable_Element_reposition_Checked Then Exit Sub

        Dim MyNewX As Integer = Me_Mouse_Down_Location.X + Control.MousePosition.X - G_Mouse_Down_Position_X
        Dim MyNewy As Integer = Me_Mouse_Down_Location.Y + Control.MousePosition.Y - G_Mouse_Down_Position_Y

        ' Division by 10 is floating point, and Truncate rounds toward zero before the value goes
        ' back to Integer.
        MyNewX = Math.Truncate(MyNewX / 10) * 10
        MyNewy = Math.Truncate(MyNewy / 10) * 10

        If MyNewX < 10 Then MyNewX = 10
        If MyNewy < 10 Then MyNewy = 10
        Dim XX = MyNewX + 10
        Dim YY = MyNewy + 10

        ' Root_X/Root_Y are updated as well, so a later Position_Control keeps the dragged place.
        Root_X = MyNewX
        Root_Y = MyNewy

        Me.Location = New Point(MyNewX, MyNewy)

    End Sub

    ''' <summary>
    ''' Acts only while the left button is held. The move handle delegates to Mouse_Move. The resize
    ''' handle adds the mouse travel to Mouse_Down_Size and snaps the result to the grid.
    ''' </summary>
    Private Sub PB_Move_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB_Resize.MouseMove, PB_Location.MouseMove

        If Not (Control.MouseButtons = Windows.Forms.MouseButtons.Left) Then Exit Sub
        If sender Is PB_Location Then
            Mouse_Move()

        ElseIf sender Is PB_Resize Then
            '=======================================
            Dim MyNewWidth As Integer = Control.MousePosition.X - G_Mouse_Down_Position_X + Me.Mouse_Down_Size.Width
            ' For example, a start width of 200 and 23 pixels of travel give 223. Under both or
            ' horizontal, the width becomes 220 + 5 = 225, so snapped sizes always end in 5.
            Dim MyNewHeigth As Integer = Control.MousePosition.Y - G_Mouse_Down_Position_Y + Me.Mouse_Down_Size.Height

            Select Case Size_Type
                Case Size_Type_e.both
                    MyNewWidth = (Math.Truncate(MyNewWidth / 10) * 10) + 5
                    MyNewHeigth = (Math.Truncate(MyNewHeigth / 10) * 10) + 5
                Case Size_Type_e.horizontal
                    MyNewWidth = (Math.Truncate(MyNewWidth / 10) * 10) + 5
                    MyNewHeigth = Me.Height
                Case Size_Type_e.vertical
                    MyNewWidth = Me.Width
                    MyNewHeigth = (Math.Truncate(MyNewHeigth / 10) * 10) + 5
                Case Size_Type_e.none
                    MyNewWidth = Me.Width
                    MyNewHeigth = Me.Height
            End Select

            ' The minimums are applied after snapping, so a minimum that doesn't end in 5 is used
            ' exactly as set.
            If MyNewHeigth < Me.Min_Height Then MyNewHeigth = Me.Min_Height
            If MyNewWidth < Me.Min_Width Then MyNewWidth = Me.Min_Width
            Me.Root_Width = MyNewWidth
            Me.Root_Heigth = MyNewHeigth


            Dim MyNewSize As New Size(MyNewWidth, MyNewHeigth)
            ' Work happens only when the size actually differs. The base Size_Changed only
            ' repositions the widgets and repaints, and it doesn't assign Me.Size itself.
            If Not (Me.Size = MyNewSize) Then
                Me.Size_Changed(MyNewSize)
                Me.Postion_Symbols()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reports the panel's final place once a move or resize ends, the same way Position_Control
    ''' does.
    ''' </summary>
    Private Sub PB_Move_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB_Resize.MouseUp, PB_Location.MouseUp


        W_Group_Control_Funktionen.Set_Last_Group_Control_Position_X(Me.Left + Me.Width + 5, Me.Top)


    End Sub

    Private Sub L_Group_Nr_Click(sender As System.Object, e As System.EventArgs) Handles L_Group_Nr.Click

    End Sub

    ''' <summary>
    ''' Scans the member rows of this group. For e_Ch, status 0 or -3 makes the group valid at once;
    ''' for e_In, status 0 or -2 does. Other values, except the ones skipped below, also count as
    ''' valid but the scan goes on. If no row qualifies, including when the group has no rows, the
    ''' status becomes False with a prompt.
    ''' </summary>
    Private Sub Get_Group_Nr_Status()

        Dim _Group_Nr As Integer
        Dim _IoC_Status As Integer
        Dim _Input_is_nOK As Boolean = True
        Dim _Channel_is_nOK As Boolean = True

        Group_Nr_Status = True
        Group_Nr_Status_String = ""
        For ROW3 = 0 To GC.DGV_Member_List.Rows.Count - 1 Step 1 'find all Rows with same GroupNr
            _Group_Nr = GC.DGV_Member_List.Rows(ROW3).Cells("C_Member_GroupNr").Value
            If _Group_Nr = Me.Group_Nr Then     ' check if Member is still in DGV_Member_List
                '=============================================================================================================
                _IoC_Status = GC.DGV_Member_List.Rows(ROW3).Cells("C_Member_IoC_Status_Nr").Value
                ' VB gives And higher precedence than Or, so this reads as (e_Ch and status 0 or
                ' -3) or (e_In and status 0 or -2).
                If Me.IoC = A_Communication.IoC_te.e_Ch And (_IoC_Status = 0 Or _IoC_Status = -3) Or
                    Me.IoC = A_Communication.IoC_te.e_In And (_IoC_Status = 0 Or _IoC_Status = -2) Then
                    If Me.IoC = A_Communication.IoC_te.e_In Then _Input_is_nOK = False
                    If Me.IoC = A_Communication.IoC_te.e_Ch Then _Channel_is_nOK = False
                    Group_Nr_Status = True
                    Group_Nr_Status_String = ""
                    Exit For
                    '=============================================================================================================
                ElseIf Me.IoC = A_Communication.IoC_te.e_In And (_IoC_Status = -3 Or _IoC_Status = -4) Then 'IoC_Nr = -3: No Input Selected, IoC_Nr = -4 No Input available
                    '=============================================================================================================
                ElseIf Me.IoC = A_Communication.IoC_te.e_Ch And (_IoC_Status = -2 Or _IoC_Status = -4) Then 'IoC_Nr = -2: No Channel Selected, IoC_Nr = -4 No Channel available
                    '=============================================================================================================
                Else
                    If Me.IoC = A_Communication.IoC_te.e_In Then
                        _Input_is_nOK = False
                    ElseIf Me.IoC = A_Communication.IoC_te.e_Ch Then
                        _Channel_is_nOK = False
                    End If
                    '=============================================================================================================
                End If
            End If
        Next
        ' For example, with IoC e_In and rows with status -3 and 5, the second row clears the
        ' flag, so no prompt appears. With only -3, the prompt appears. Any other IoC value leaves
        ' the status True.
        If Me.IoC = A_Communication.IoC_te.e_In And _Input_is_nOK Then
            Group_Nr_Status = False
            Group_Nr_Status_String = "Select at least one Input"
        End If
        If Me.IoC = A_Communication.IoC_te.e_Ch And _Channel_is_nOK Then
            Group_Nr_Status = False
            Group_Nr_Status_String = "Select at least one Channel"
        End If
    End Sub

    ''' <summary>
    ''' Sets the tooltip only on L_Group_Nr. All the delays are reset to 0 on each call, so the tip
    ''' shows at once and stays up for 10000 ms.
    ''' </summary>
    Private Sub Set_ToolTip(ByVal Value As String)

        If Not IsNothing(ToolTip1) Then
            '* Add the new ToolTip there.
            ToolTip1.SetToolTip(L_Group_Nr, Value)
        End If

        ToolTip1.AutomaticDelay = 0
        ToolTip1.AutoPopDelay = 10000
        ToolTip1.InitialDelay = 0
        ToolTip1.ReshowDelay = 0

    End Sub

    ''' <summary>
    ''' Recomputes the member status, then builds the label text from row Group_Nr - 1 of
    ''' GC.DGV_Group_List. GroupNr_Only is checked first, then Konflickt, then a valid group with
    ''' members; anything else falls to the red branch. Group_Nr must not exceed the row count, or
    ''' the row lookup fails.
    ''' </summary>
    Public Overridable Sub Refresh_Group_Nr()

        Dim _Setup_ID = Setup_ID
        Dim _Members As String
        Dim _Text As String


        Get_Group_Nr_Status()

        If Setup_ID = Setup_ID_e.In_Del Then
            Dim d = 1
        End If

        If GC.DGV_Group_List.Rows.Count > 0 And Group_Nr > 0 Then


            _Text = "G" + Group_Nr.ToString + ": " & GC.DGV_Group_List.Rows(Group_Nr - 1).Cells("C_Group_Name").Value

            _Members = GC.DGV_Group_List.Rows(Group_Nr - 1).Cells("C_Group_Members").Value
            ' Overrides the status message, but it shows only if the red branch is reached.
            ' GroupNr_Only and Konflickt take precedence over it.
            If _Members = "" Then Group_Nr_Status_String = "Group has no Members"

            If Me.GroupNr_Only Then
                _Text = "G" + Group_Nr.ToString
                L_Group_Nr.ForeColor = A_Colors.Dark_150_Button_Fore_Disabled
                L_Group_Nr.BackColor = Me.BackColor
            ElseIf Konflickt Then
                L_Group_Nr.ForeColor = A_Colors.Dark_220
                L_Group_Nr.BackColor = Color.Red
                Me.Set_ToolTip("Overlapping conflict with other Element!")
                _Text = "G" + Group_Nr.ToString + ": Overlapping conflict with other Element!"

            ElseIf _Members <> "" And Group_Nr_Status = True Then
                L_Group_Nr.ForeColor = A_Colors.Dark_150_Button_Fore_Disabled
                L_Group_Nr.BackColor = Me.BackColor
            Else
                L_Group_Nr.ForeColor = A_Colors.Dark_220
                L_Group_Nr.BackColor = Color.Red
                Me.Set_ToolTip(Group_Nr_Status_String)
                _Text = "G" + Group_Nr.ToString + ": " + Group_Nr_Status_String

            End If
            Dim TNS As Size = TextRenderer.MeasureText(_Text, L_Group_Nr.Font)
            ' The label may grow only up to PB_Resize when that is visible, or up to the panel
            ' edge otherwise, less its left offset and 5 pixels. For example, with a width of 300,
            ' PB_Resize at 281 and the label at 5, the cap is 271.
            Dim TWB As Integer = IIf(PB_Resize.Visible, PB_Resize.Left, Me.Width) - L_Group_Nr.Left - 5
            If TNS.Width > TWB Then TNS.Width = TWB
            L_Group_Nr.Width = TNS.Width
            L_Group_Nr.Text = _Text
        End If


    End Sub

    ''' <summary>
    ''' Anchors the widgets to the current size: B_Close 1 pixel from the top-right corner,
    ''' L_Group_Nr 5 pixels from the bottom-left, PB_Resize 2 pixels from the bottom-right.
    ''' PB_Location is hidden on every call.
    ''' </summary>
    Public Sub Postion_Symbols()
        PB_Location.Visible = False
        PB_Location.Location = New Point(6, 6)
        B_Close.Location = New Point(Me.Width - (B_Close.Width + 1), 1)

        L_Group_Nr.Location = New Point(5, Me.Size.Height - (L_Group_Nr.Height + 5))
        PB_Resize.Location = New Point(Me.Width - (PB_Resize.Width + 2), Me.Size.Height - (PB_Resize.Height + 2))
    End Sub

    ''' <summary>
    ''' Called by the resize drag with the new size. The base version doesn't assign the size; it
    ''' only realigns the widgets and repaints.
    ''' </summary>
    Public Overridable Sub Size_Changed(ByVal S As Size)
        If Control.MouseButtons = Windows.Forms.MouseButtons.None Then
            Dim d = 1

        End If

        Me.Postion_Symbols()
        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Copies the flag only when it is set, so L_GC_Off never turns false here. OnPaint resets it
    ''' after each paint.
    ''' </summary>
    Public Overridable Sub Call_from_Timer()
        If W_Group_Control_Funktionen.F_GC_Off Then L_GC_Off = W_Group_Control_Funktionen.F_GC_Off
    End Sub

    Public Overridable Sub GC_On_activated()
    End Sub

    Public Overridable Sub Draw_Graph(Command As Group_Setup_Filter.Group_Filter_Command_e, FiNr As Integer)
    End Sub

    Public Overridable Sub Fill_Presete(RENBELIX_List_Nr As Integer, PNr As Integer, IoCNr As A_Communication.IoC_Nr_te)
    End Sub

#End Region
#Region "Font and Color Changed"
    Public My_Parameters_Changed_F As Boolean
    ''' <summary>
    ''' Acts only after Invalidate_CRCs has raised My_Parameters_Changed_F, and clears the flag
    ''' first, so each invalidation is handled once. It then invalidates, for each DSCs entry, the
    ''' CRC in the current setup preset G_Group_Setup_Preset_Nr, while Invalidate_CRCs handles
    ''' preset 0.
    ''' </summary>
    Public Sub Parameter_Changed()
        If Me.My_Parameters_Changed_F Then

            Me.My_Parameters_Changed_F = False

            For Each RENBELIX As RENBELIX_List_S In Me.DSCs
                Dim RENBELIX_Nr = RENBELIX.RENBELIX_List_Nr

                If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(W_Group_Control_Presets.G_Group_Setup_Preset_Nr).RENBELIX_Preset) Then
                    If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(W_Group_Control_Presets.G_Group_Setup_Preset_Nr).RENBELIX_Preset(RENBELIX_Nr)) Then
                        W_Group_Control_Funktionen.Invalidate_CRC(W_Group_Control_Presets.G_Group_Preset(W_Group_Control_Presets.G_Group_Setup_Preset_Nr).RENBELIX_Preset(RENBELIX_Nr).CRC, Me.Setup_ID, RENBELIX_Nr)

                    End If
                End If
            Next
        End If
    End Sub


#End Region
    Private Group_LayerNr As Integer
    ''' <summary>
    ''' The layer filter applies for Group_Nr 0 and above: a G_Layer_Nr of -1 shows every layer, and
    ''' any other value must equal Group_LayerNr. The selected-group filter then requires Group_Nr
    ''' to equal the selected row plus 1.
    ''' </summary>
    Public Sub Handle_Visible()
        Dim MyVisible As Boolean = True

        If Me.Group_Nr > -1 Then
            If GC.TS_Use_Layers.Checked Then MyVisible = (G_Layer_Nr = -1 Or G_Layer_Nr = Group_LayerNr)
        End If
        If GC.CB_Show_selected_Groups.Checked Then MyVisible = MyVisible And (Me.Group_Nr = G_RowNr_Selected_Group_List + 1)
        Me.Visible = MyVisible

    End Sub

#Region "Base frame stuff"


    Private Selected As Boolean
    Private Is_me_loaded As Boolean

    ''' <summary>
    ''' Rectangle.Intersect returns an empty rectangle when the two don't overlap, so any overlap
    ''' gives True.
    ''' </summary>
    Function AreIntersected(ByVal r1 As Rectangle, ByVal r2 As Rectangle) As Boolean
        Return Not Rectangle.Intersect(r1, r2).IsEmpty
    End Function

    Dim OffSet As Point = Point.Empty
    ''' <summary>
    ''' Runs the container-wide command in G_Controls_Command on this panel. with_message and
    ''' debug_string are reset at the start of each call, so debug text from earlier commands
    ''' doesn't carry over.
    ''' </summary>
    Public Overridable Sub Execute_Controls_Command()
        Me.with_message = False
        Me.debug_string = ""

        Select Case G_Controls_Command
            Case G_Controls_Command_e.e_select_for_Move__mouse_move
                ' Only selected panels follow a group move. They all use the shared mouse-down
                ' position and their own Me_Mouse_Down_Location.
                If Not Selected Then Exit Select

                Mouse_Move()

            Case G_Controls_Command_e.e_select_for_Move__mouse_down
                ' Each selected panel records its own start location, so a group move keeps the
                ' spacing between panels.
                If Selected Then Me_Mouse_Down_Location = Me.Location
                Me.Invalidate()

            Case G_Controls_Command_e.e_select_for_Move__mouse_up
                ' An all-zero selection rectangle deselects the panel. Otherwise the panel's
                ' bounds in parent coordinates are tested against the rectangle.
                If G_Selected_Rectangle = New Rectangle(0, 0, 0, 0) Then
                    Selected = False
                Else
                    Dim RecToCheck As Rectangle = Me.ClientRectangle
                    RecToCheck.X = Me.Left
                    RecToCheck.Y = Me.Top
                    'ADD THEIR OFFSET TO YOUR SELECT RECTANGLE
                    'AND CALL CONTAINS. 

                    Dim IsIntersect As Boolean = AreIntersected(RecToCheck, G_Selected_Rectangle)
                    Dim isContained As Boolean = G_Selected_Rectangle.Contains(RecToCheck)
                    ' G_Selected_Fully requires full containment. For example, a panel at (100,50)
                    ' sized 200x80 and a selection of (0,0,150,150) overlap but aren't contained,
                    ' so the panel is selected only when G_Selected_Fully is false.
                    Dim MySelected As Boolean = IIf(G_Selected_Fully, isContained, IsIntersect)
                    G_Selected_Control_Pressed = IIf(Control.ModifierKeys = Keys.Control, True, False)
                    ' With Ctrl held, a panel that is already selected stays selected even if the
                    ' rectangle misses it. Without Ctrl, selection follows the rectangle.
                    If G_Selected_Control_Pressed And Selected Then
                    Else
                        If Not Me.Selected = MySelected Then Me.Selected = MySelected
                    End If
                End If
                Me.Invalidate()


            Case G_Controls_Command_e.e_select_for_Move

                '============================================================================
            Case G_Controls_Command_e.e_count_Layer
                '============================================================================
                If Me.Group_Nr < 1 Then Exit Sub

                ' The layer cell may hold a number or a name. A nonzero number is used directly.
                ' Otherwise the first name in A_Layer.G_Layer_Name that contains the text,
                ' ignoring case, gives index + 1, and 0 means no match.
                Dim _LayerName As String = GC.DGV_Group_List.Rows(Me.Group_Nr - 1).Cells("C_Group_Layer").Value
                Dim _temp As Integer

                Dim _Layer_Nr As Integer = If(Integer.TryParse(_LayerName, _temp), _temp, 0)

                If _Layer_Nr = 0 Then
                    Dim _Found As Integer = 0
                    For _Layer_Nr = 0 To A_Layer.C_Max_Nr_Of_Layers - 1 Step 1
                        If A_Layer.G_Layer_Name(_Layer_Nr).ToLower.Contains(_LayerName.ToLower) Then
                            _LayerName = A_Layer.G_Layer_Name(_Layer_Nr)
                            _Found = _Layer_Nr + 1 'to avoid that layer_Nr becomes 0 (means not found)
                            Exit For
                        End If
                    Next
                    _Layer_Nr = _Found
                End If
                Dim Layer_Nr = _Layer_Nr
                ' Layer numbers are 1-based here, so the used flag is set at index Layer_Nr - 1.
                ' Unmatched groups mark nothing.
                If Layer_Nr > 0 Then A_Layer.Layer_is_used(Layer_Nr - 1) = True


                '============================================================================
            Case G_Controls_Command_e.e_show_Layer
                '============================================================================
                If Me.Group_Nr < 1 Then Exit Sub

                ' Same layer lookup as e_count_Layer, but the result is stored as Group_LayerNr
                ' and the visibility filter is applied again at once.
                Dim _LayerName As String = GC.DGV_Group_List.Rows(Me.Group_Nr - 1).Cells("C_Group_Layer").Value
                Dim _temp As Integer

                Dim _Layer_Nr As Integer = If(Integer.TryParse(_LayerName, _temp), _temp, 0)

                If _Layer_Nr = 0 Then
                    Dim _Found As Integer = 0
                    For _Layer_Nr = 0 To A_Layer.C_Max_Nr_Of_Layers - 1 Step 1
                        If A_Layer.G_Layer_Name(_Layer_Nr).ToLower.Contains(_LayerName.ToLower) Then
                            _LayerName = A_Layer.G_Layer_Name(_Layer_Nr)
                            _Found = _Layer_Nr + 1 'to avoid that layer_Nr becomes 0 (means not found)
                            Exit For
                        End If
                    Next
                    _Layer_Nr = _Found
                End If
                Me.Group_LayerNr = _Layer_Nr
                Me.Handle_Visible()

            Case G_Controls_Command_e.e_fill_Preset_0
                If Me.with_message Then Me.debug_string = "FUNCTION: " + A_Setup_Name(Me.Setup_ID) + ": 'Execute_Controls_Command': " + A_Setup_Name(Me.Setup_ID) + vbCrLf


                Try

                    ' For each DSCs entry and each preset from G_fill_Preset_Nr_from to
                    ' G_fill_Preset_Nr_to, a preset is skipped when its device array is Nothing,
                    ' when it has no setup name (except preset 0), or when its Ch is Nothing.
                    ' Fill_Presete is called for the rest.
                    For Each RENBELIX As RENBELIX_List_S In Me.DSCs
                        Dim RENBELIX_Nr As Integer
                        Dim MAC_Sort = RENBELIX.MAC_Short
                        RENBELIX_Nr = RENBELIX.RENBELIXNr
                        ' The device list number is looked up from MAC and device number on every
                        ' run, not taken from RENBELIX.RENBELIX_List_Nr.
                        Dim RENBELIX_List_Nr = Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Sort, RENBELIX_Nr)
                        ' A negative result means no device matches that MAC and number, so the
                        ' entry is skipped for every preset.
                        If RENBELIX_List_Nr < 0 Then Continue For
                        For I_Preset_Nr = G_fill_Preset_Nr_from To G_fill_Preset_Nr_to
                            If Me.with_message Then Me.debug_string += "  Fill Preset: " + I_Preset_Nr.ToString
                            If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(I_Preset_Nr).RENBELIX_Preset) Then
                                Dim _Preset As A_FilterRoutines.S_Preset = W_Group_Control_Presets.G_Group_Preset(I_Preset_Nr).RENBELIX_Preset(RENBELIX_List_Nr)
                                Dim _Setup_Name = W_Group_Control_Presets.G_Group_Preset(I_Preset_Nr).Group_Setup_Name
                                If _Setup_Name <> "" Or I_Preset_Nr = 0 Then
                                Else
                                    Continue For
                                End If

                                If _Preset.MAC_Short <> MAC_Sort Then Dim x = 1
                                If Not IsNothing(_Preset.Ch) Then
                                    If RENBELIX_Nr > -1 Then

                                        Fill_Presete(RENBELIX_List_Nr, I_Preset_Nr, RENBELIX.IoCNr)
                                    End If

                                Else
                                    Continue For
                                End If
                            End If
                        Next

                    Next
                    If Me.print_debug_string And Me.debug_string <> "" Then Debug.WriteLine(Me.debug_string)
                Catch ex As Exception
                    ' Any exception ends the fill for the remaining entries, without an error
                    ' reaching the caller.
                    Dim c As Integer = 1
                End Try


            Case G_Controls_Command_e.e_Store_Preset
                ' Storing a preset first runs the pending CRC invalidation, then clears the
                ' modified marker, so the next paint drops the " *" from the header.
                Me.Parameter_Changed()
                Me.Preset_Modified = False
                Me.Invalidate()
            Case G_Controls_Command_e.e_Load_Preset
                Me.Preset_Modified = False
                Me.Invalidate()

            Case G_Controls_Command_e.e_show_selected_Group
                Me.Handle_Visible()
            Case G_Controls_Command_e.e_Make_me_visible
                Me.Visible = True
            Case G_Controls_Command_e.e_Group_Setup_Konflikt
                If Me.Group_Nr < 1 Then
                Else
                    ' Row index Group_Nr - 1 and Setup_ID are passed to G_Group_Setup__Konflikt.
                    ' Refresh_Group_Nr then shows the overlap warning while the result is true.
                    Konflickt = G_Group_Setup__Konflikt(Me.Group_Nr - 1, Me.Setup_ID)
                    Me.Refresh_Group_Nr()

                End If

            Case G_Controls_Command_e.e_Handle_Protect
                If Me.Name.Contains("del") Then
                    Dim dd = 1
                End If
                ' By De Morgan, the widgets hide only when G_Protected and the reposition lock are
                ' both on. Optional widgets also need their *_Visible flag. The children are set
                ' directly, so the flags stay unchanged.
                B_Close.Visible = Not G_Protected Or Not A_Group_Protection.CB_disable_Element_reposition_Checked
                PB_Resize.Visible = (Not G_Protected Or Not A_Group_Protection.CB_disable_Element_reposition_Checked) And PB_Resize_Visible
                B_Plus.Visible = (Not G_Protected Or Not A_Group_Protection.CB_disable_Element_reposition_Checked) And B_Plus_Visible
                B_Minus.Visible = (Not G_Protected Or Not A_Group_Protection.CB_disable_Element_reposition_Checked) And B_Minus_Visible
                B_View.Visible = (Not G_Protected Or Not A_Group_Protection.CB_disable_Element_reposition_Checked) And B_View_Visible


        End Select


    End Sub


    ''' <summary>
    ''' Will be executed by  setup when group member list changed, therfore overrides is only with cnt for Volumina
    ''' </summary>

    Public Overridable Sub Members_Changed()
        ' DSCs must be rebuilt before the label refresh; Get_DSCs also resets the tooltip to the
        ' member list.
        Get_DSCs()
        Refresh_Group_Nr()
    End Sub

    Public Overridable Sub DSCs_Changed()
        Try
            ' Exceptions from the rebuild are caught and dropped, so a failed rebuild can leave
            ' DSCs partly filled.
            Get_DSCs()
            Me.Invalidate()
        Catch ex As Exception
            Dim d = 1
        End Try
    End Sub

    Public Overridable Sub Me_Load()
        W_Group_Control_Funktionen.Set_Last_Group_Control_Position_X(Me.Left + Me.Width + 5, Me.Top)
    End Sub

    Public Overridable Sub Me_Dispose()
    End Sub

    ''' <summary>
    ''' The steps run in this order: report the position, invalidate CRCs while DSCs still holds the
    ''' members, run the Me_Dispose hook, then Dispose, which raises Disposed and
    ''' Call_Control_Group_Link. Volumina_ID and Setup_ID are still read afterwards; nonzero enum
    ''' values count as True.
    ''' </summary>
    Private Sub B_Erase_click(sender As Object, e As EventArgs) Handles B_Close.Click

        W_Group_Control_Funktionen.Set_Last_Group_Control_Position_X(Me.Left, Me.Top)

        Me.Invalidate_CRCs()
        Me.Me_Dispose()
        Me.Dispose()
        If Me.Volumina_ID Then
            W_Group_Control_Funktionen.Count_Volumina()
        ElseIf Me.Setup_ID Then
            W_Group_Control_Funktionen.Count_Setups()
        End If
        ' Closing a Ch_Rou panel also checks all member IoC selections again, rechecks the member
        ' list and signals every panel through Call_Members_Changed.
        If Me.Setup_ID = Setup_ID_e.Ch_Rou Then

            W_Group_Control_Funktionen.Routing__Validate_all_Member_IoC_selections()
            GC.Check_Members_List(-1)
            W_Group_Control_Funktionen.Call_Members_Changed()
        End If
        W_Group_Control_Funktionen.xxxxx()
        W_Group_Setup_Funktionen.Group_Presets__Invalidate_CRCs("")
        W_Group_Overview.Refresh_SW_Group_Overview(True, False)
    End Sub

#End Region


#Region "group_control"
    ''' <summary>
    ''' One entry per selected input or channel of each member in this group, as built by Get_DSCs.
    ''' A member with channels 1 and 3 selected yields two entries that share RENBELIX_List_Nr.
    ''' </summary>
    Public DSCs As New List(Of RENBELIX_List_S)

    ''' <summary>
    ''' Text that Get_DSCs accumulates, one line per entry, and then sets as the label tooltip.
    ''' </summary>
    Private List_of_Channels As String
#End Region


#Region "Basics"
    ' Call back for all Group Controls to set My_Parameters_Changed_F
    Public Overridable Sub Invalidate_CRCs()
        ' Invalidates the preset 0 CRC of each DSCs entry. If the preset 0 device array is
        ' Nothing, a debug line is written instead. Afterwards the flag is raised so
        ' Parameter_Changed later handles the current setup preset.
        W_Group_Overview.Set_Refresh_Flag()
        ' DSCs has one entry per selected input or channel, so the same RENBELIX_List_Nr can be
        ' invalidated several times.
        For Each RENBELIX As RENBELIX_List_S In Me.DSCs
            Dim RENBELIX_Nr = RENBELIX.RENBELIX_List_Nr


            If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset) Then
                If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIX_Nr)) Then
                    W_Group_Control_Funktionen.Invalidate_CRC(W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIX_Nr).CRC, Me.Setup_ID, RENBELIX_Nr)

                End If
            Else
                Debug.WriteLine(W_Group_Control_Funktionen.A_Setup_Name(Me.Setup_ID) + ": CRC invalidated: " +
                                 "Preset Nr: 0, " +
                                 W_Group_Setup_Funktionen.RENBELIX_List_Name(RENBELIX_Nr) + ", " +
                                 W_Group_Control_Funktionen.A_Setup_Name(Me.Setup_ID) + " -> 'G_Group_Preset(0).RENBELIX_Preset' is nothing")
            End If
        Next
        My_Parameters_Changed_F = True


    End Sub

    ''' <summary>
    ''' Rebuilds DSCs and List_of_Channels from scratch on each call. Rows whose group differs or
    ''' whose MAC and number have no list entry are skipped. Only the e_In or e_Ch selections that
    ''' match IoC are collected.
    ''' </summary>
    Public Sub Get_DSCs()
        Dim RowNr As Integer
        Dim Member_Nr As Integer
        Dim Member_Name As String
        Dim Member_ID As String
        Dim Member_GroupNr As Integer
        Dim Member_MAC_Short As String
        Dim Member_Nr_of_In As Integer
        Dim Member_Nr_of_Ch As Integer
        Dim RENBELIX_List_Nr As Integer
        Dim Selected_Channel As Boolean
        Dim RENBELIX_Ch_Name As String
        Dim Selected_Input As Boolean
        Dim RENBELIX_In_Name As String
        ' Panels whose Setup_ID is 0 keep their DSCs unchanged unless Volumina_ID is Input_Volume.
        If (Me.Setup_ID <> 0) Or (Me.Volumina_ID = Volumina_ID_e.Input_Volume) Then 'gets only called if Group_Nr_of_Input does not excist or input DSCs were deleted
            DSCs.Clear()
            List_of_Channels = ""
            For Each row As DataGridViewRow In GC.DGV_Member_List.Rows 'find all Rows with same GroupNr

                RowNr = row.Index
                Member_Nr = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr").Value
                Member_Name = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Name").Value
                Member_ID = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_ID").Value
                Member_GroupNr = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_GroupNr").Value
                Member_MAC_Short = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_MAC_Short").Value
                Member_Nr_of_In = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_In").Value
                Member_Nr_of_Ch = GC.DGV_Member_List.Rows(RowNr).Cells("C_Member_Nr_of_Ch").Value
                If Member_GroupNr = Me.Group_Nr Then     ' check if Member is still in DGV_Member_List
                    RENBELIX_List_Nr = Get_RENBELIX_List_Nr_from_MAC_Short(Member_MAC_Short, Member_Nr)
                    If RENBELIX_List_Nr > -1 Then
                        If Me.IoC = A_Communication.IoC_te.e_In Then
                            ' Input numbers are 1-based in IoCNr, while Names_Input is indexed
                            ' from 0, so I_In - 1 is used. A negative Member_Nr falls back to the
                            ' bare number.
                            For I_In = 1 To Member_Nr_of_In
                                Selected_Input = Get_Selected_Input(RowNr, I_In)
                                If Selected_Input Then
                                    Dim MyRENBELIX As New RENBELIX_List_S
                                    With MyRENBELIX
                                        .RENBELIXNr = Member_Nr
                                        .RENBELIX_List_Nr = RENBELIX_List_Nr
                                        .Name = "RENBELIX: " + Member_Name + ", Input: " + I_In.ToString
                                        .IoC = A_Communication.IoC_te.e_In
                                        .IoCNr = I_In
                                        .MAC_Short = Member_MAC_Short
                                        Me.DSCs.Add(MyRENBELIX)
                                        If Member_Nr > -1 Then
                                            RENBELIX_In_Name = A_HID.RENBELIX_Status(Member_Nr).Names_Input(I_In - 1)
                                        Else
                                            RENBELIX_In_Name = I_In.ToString
                                        End If
                                    End With
                                    List_of_Channels += Member_ID + ": " + Member_Name + ", Input: " + RENBELIX_In_Name + vbCrLf
                                End If
                            Next
                        End If
                        If Me.IoC = A_Communication.IoC_te.e_Ch Then
                            ' Same as the input loop: 1-based IoCNr, 0-based Names_Channel.
                            For I_Ch = 1 To Member_Nr_of_Ch

                                Selected_Channel = Get_Selected_Channel(RowNr, I_Ch)
                                If Selected_Channel Then
                                    Dim MyRENBELIX As New RENBELIX_List_S
                                    With MyRENBELIX
                                        .RENBELIXNr = Member_Nr

                                        .RENBELIX_List_Nr = RENBELIX_List_Nr
                                        .Name = "RENBELIX: " + Member_Name + ", Channe: " + I_Ch.ToString
                                        .IoC = A_Communication.IoC_te.e_Ch
                                        .IoCNr = I_Ch
                                        .MAC_Short = Member_MAC_Short
                                        Me.DSCs.Add(MyRENBELIX)
                                        If Member_Nr > -1 Then
                                            RENBELIX_Ch_Name = A_HID.RENBELIX_Status(Member_Nr).Names_Channel(I_Ch - 1)
                                        Else
                                            RENBELIX_Ch_Name = I_Ch.ToString
                                        End If
                                    End With
                                    List_of_Channels += Member_ID + ": " + Member_Name + ", Channel: " + RENBELIX_Ch_Name + vbCrLf
                                End If
                            Next
                        End If
                    End If
                End If
            Next row
            Me.Set_ToolTip(List_of_Channels)
        End If
    End Sub


#End Region

#Region "Command Control"

    Public with_message As Boolean

    Public print_debug_string As Boolean
    Public debug_string As String
#End Region

    ''' <summary>
    ''' Paints a 25-pixel header band with L_Header, plus " *" while Preset_Modified is set, unless
    ''' No_L_Header is set. The frame is Gainsboro when the panel is selected, none when Group_Nr
    ''' &lt; 1, red when GroupNr_RENBELIX_not_found_cnt is nonzero and Exclude_Red_Frame is off, and
    ''' Header_BackColor otherwise.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Width and height are reduced by 1 so the right and bottom edges of the 1-pixel frame
        ' fall inside the client area.
        Dim RecFrame As Rectangle = New Rectangle(0, 0, Me.Size.Width - 1, Me.Size.Height - 1)

        If Not Me.No_L_Header Then

            Dim myRectangle As Rectangle = Me.DisplayRectangle
            myRectangle.Height = 25
            Using HeaderBrush As New SolidBrush(Me.Header_BackColor)
                e.Graphics.FillRectangle(HeaderBrush, myRectangle)
            End Using
            Dim Flag As TextFormatFlags = IIf(Me.L_Header_Left, TextFormatFlags.Default, TextFormatFlags.HorizontalCenter) Or TextFormatFlags.VerticalCenter
            TextRenderer.DrawText(e.Graphics, Me.L_Header & IIf(Me.Preset_Modified, " *", ""), Me.Font, myRectangle, A_Colors.Dark_220, Flag)
        End If

        If Not Me.Selected Then

            If Me.Group_Nr < 1 Then

            ElseIf Not (Me.Exclude_Red_Frame Or W_Group_Control_Funktionen.GroupNr_RENBELIX_not_found_cnt(Me.Group_Nr) = 0) Then
                e.Graphics.DrawRectangle(Pens.Red, RecFrame)

            Else
                Using FramePen As New Pen(Me.Header_BackColor)
                    e.Graphics.DrawRectangle(FramePen, RecFrame)
                End Using

            End If
        Else
            e.Graphics.DrawRectangle(Pens.Gainsboro, RecFrame)
        End If

        If Me.L_GC_Off Then Me.L_GC_Off = False

    End Sub

    Public Header_BackColor As Color

    Public L_Header_Left As Boolean
    Public Red_Frame_Error As Boolean
    Private L_MouseDown As Boolean

    ''' <summary>
    ''' When linking is on, the group list selection moves to row Group_Nr - 1. The member list is
    ''' refreshed, and the RENBELIX list selection is cleared and reset to -1.
    ''' </summary>
    Public Sub Call_Control_Group_Link()
        With GC
            If .CB_Link_Group_to_Member_List.Checked And Me.Group_Nr >= 1 Then
                ' Acts only when the selected row changes, so repeated clicks on one panel don't
                ' reset the member list or RENBELIX selection.
                If G_RowNr_Selected_Group_List <> Me.Group_Nr - 1 Then
                    G_RowNr_Selected_Group_List = Me.Group_Nr - 1
                    Debug.WriteLine("G_RowNr_Selected_Group_List: " + G_RowNr_Selected_Group_List.ToString)
                    .DGV_Group_List.ClearSelection()
                    .DGV_Group_List.Rows(Me.Group_Nr - 1).Selected = True
                    ' Setting CurrentCell also makes the DataGridView scroll the row into view.
                    .DGV_Group_List.CurrentCell = .DGV_Group_List.Rows(Me.Group_Nr - 1).Cells(0)
                    .Handle_DGV_Member_List_Visible(False, True)
                    .DGV_RENBELIX_List.ClearSelection()
                    .Hide_Arrow(.DGV_RENBELIX_List)
                    G_RowNr_Selected_RENBELIX_List = -1

                End If

            End If

        End With
    End Sub

    ''' <summary>
    ''' Runs at the start of the mouse-press branch in WndProc. The group link fires only while
    ''' L_Group_Nr is visible.
    ''' </summary>
    Private Sub OnMouseDown()
        If Me.L_Group_Nr.Visible Then Me.Call_Control_Group_Link()
        ' Make the clicked button be on top of everything in it's parent

        W_Group_Control_Funktionen.Set_Last_Group_Control_Position_X(Me.Left + Me.Width + 5, Me.Top)

        Me.BringToFront()

    End Sub

    Private Sub Group_Control_Base_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

    Private cnt As Integer

    ''' <summary>
    ''' Watches four messages before the normal processing. E1 starts selection and drags, E2
    ''' reports the position, E3 moves, and E4 handles the wheel. E1 to E3 then go on to
    ''' MyBase.WndProc; the wheel branch returns early, so the base class never sees the wheel
    ''' message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Dim d As Point = System.Windows.Forms.Control.MousePosition
        Dim E1 As Boolean
        Dim E2 As Boolean
        Dim E3 As Boolean
        Dim E4 As Boolean
        Dim Container As W_Group_Control_Funktionen.Container_e

        Select Case m.Msg
            Case &H201
                E1 = True
            Case &H202
                E2 = True
            ' The case value is &H200 And a Boolean, so it equals &H200 only when WParam is 1.
            ' With any other WParam, the case value is 0.
            Case &H200 And m.WParam.ToInt32 = 1
                E3 = True
            Case &H20A
                E4 = True
        End Select


        If E1 Then
            Me.OnMouseDown()
            'Handle Container
            Select Case True
                Case Me.Volumina_ID <> 0
                    Container = W_Group_Control_Funktionen.Container_e.Volumina
                Case Me.Setup_ID <> 0
                    Container = W_Group_Control_Funktionen.Container_e.Setup
                Case Else
                    A_Debug_Funktionen.Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: should not happen here!")
            End Select


            ' Container stays at its default value when neither ID is set, and that value is
            ' passed on unchanged.
            W_Group_Control_Funktionen.Handle_Container(Me, True, Container)


            'ELEMENT SELECT_move FUNCTIONALITY
            G_Selected_Control_Pressed = IIf(Control.ModifierKeys = Keys.Control, True, False)
            If G_Selected_Control_Pressed Then
                Me.Selected = Not Me.Selected
                Me.Invalidate()
            End If
            If Not Me.Selected Then
                Me_Mouse_Down_Location = Me.Location
            Else

                Select Case G_Container
                    Case W_Group_Control_Funktionen.Container_e.Volumina
                        W_Group_Control_Funktionen.Handler_Execute_Volumina_Command(G_Controls_Command_e.e_select_for_Move__mouse_down)
                    Case W_Group_Control_Funktionen.Container_e.Setup
                        W_Group_Control_Funktionen.Handler_Execute_Setup_Command(G_Controls_Command_e.e_select_for_Move__mouse_down)
                End Select

            End If
            'ELEMENT SELECT_move FUNCTIONALITY
            G_Mouse_Down_Position_X = System.Windows.Forms.Control.MousePosition.X
            G_Mouse_Down_Position_Y = System.Windows.Forms.Control.MousePosition.Y

            ' Selected panels keep their z-order so a group drag doesn't reorder them.
            If Me.Selected = False Then Me.BringToFront()

        ElseIf E2 Then
            W_Group_Control_Funktionen.Set_Last_Group_Control_Position_X(Me.Left + Me.Width + 5, Me.Top)
        ElseIf E3 Then

            ' Selected panels move as a group through the container command. The others move alone
            ' with Mouse_Move.
            If Me.Selected Then

                Select Case G_Container
                    Case W_Group_Control_Funktionen.Container_e.Volumina
                        W_Group_Control_Funktionen.Handler_Execute_Volumina_Command(G_Controls_Command_e.e_select_for_Move__mouse_move)
                    Case W_Group_Control_Funktionen.Container_e.Setup
                        W_Group_Control_Funktionen.Handler_Execute_Setup_Command(G_Controls_Command_e.e_select_for_Move__mouse_move)
                End Select
            Else
                Me.Mouse_Move()
            End If

        ElseIf E4 Then                'mousewheel activity

            ' The shifts keep bits 16 to 31 of WParam as a signed 16-bit value: shifting left by
            ' 32 and arithmetically right by 48 carries the sign.
            Dim delta As Integer = CInt((m.WParam.ToInt64 << 32) >> 48)

            delta = delta * W_RC1_Funktionen.G_Scroll_Direction
            ' A delta of exactly 120 gives one step at once. Smaller deltas add up in cnt until
            ' its size passes 50; for example, 30 and then 30 give 60 and one step, and cnt resets
            ' to 0. G_Scroll_Direction scales the delta first.
            If Math.Abs(delta) = 120 Then
                MyMouseWheel(Math.Sign(delta))
            Else
                cnt += delta
                If Math.Abs(cnt) > 50 Then

                    cnt = 0
                    Me.MyMouseWheel(Math.Sign(delta))
                End If

            End If

            Exit Sub

        End If
        MyBase.WndProc(m)
    End Sub


#Region "Call back for all Group Control elements"
    ''' <summary>
    ''' Receives +1 or -1 for each wheel step that WndProc accepts. The base version does nothing.
    ''' </summary>
    Public Overridable Sub MyMouseWheel(ByVal Direction As Integer)
    End Sub
#End Region

End Class
