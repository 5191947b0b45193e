''' <summary>
''' Borderless small window with a painted header (text, colour, alignment) and close, top-most and
''' pin buttons in it. Dragging the header moves the window; a pinned window keeps its distance to
''' My_Dock_Form when Position_Window runs. Timer1 watches the cursor while the window is shown and
''' calls Mouse_entered_me / Mouse_left_me; the wheel goes to MyMouseWheel.
''' </summary>
Public Class MyForm

#Region "Flags"
    Public IoC As A_Communication.IoC_te
    ''' <summary>
    ''' The form this window is docked to. Position_Window and the Dock_ subs place the window
    ''' relative to it, and RC1/GC minimize the windows docked to them.
    ''' </summary>
    Public My_Dock_Form As Form
    ''' <summary>
    ''' Pinned: Position_Window keeps the window at its distance to My_Dock_Form.
    ''' </summary>
    Public L_Dock As Boolean
    ''' <summary>
    ''' Show(Boolean) gives the window this size.
    ''' </summary>
    Public MyForm_Size As Size
    ''' <summary>
    ''' Flags for the windows themselves: set around their own changes or by their Open.
    ''' </summary>
    Public DoNotFire As Boolean
    Public Initial_Opened As Boolean
    Public Do_not_Hang_on_Main_WindowState As Boolean

    Private _MyForm_Location As Point
    Private Dock_Offset As Size
    Private Child_Open As Boolean
    Private Mouse_Is_In As Boolean
    Private Header_Drag As Boolean
    Private Drag_Offset As Size
    Private Buttons_Left As Integer
#End Region

#Region "Header"
    Private _My_Form_Header_Text As String
    Private _My_Form_Header_Heigth As Integer = 25
    Private _My_Form_Header_Color As Color = A_Colors.Dark_Header_Color_DarkBlue
    Private _My_Form_Header_State As Boolean = True
    Private _My_Button_Close_is_Visible As Boolean = True
    Private _My_Button_Pin_is_Visible As Boolean
    Private _My_Button_TopMost_is_Visible As Boolean

    Public Property My_Form_Header_Text_Align As ContentAlignment = ContentAlignment.MiddleCenter

    Public Property My_Form_Header_Text As String
        Get
            Return _My_Form_Header_Text
        End Get
        Set(value As String)
            _My_Form_Header_Text = value
            Me.Invalidate()
        End Set
    End Property

    Public Property My_Form_Header_Heigth As Integer
        Get
            Return _My_Form_Header_Heigth
        End Get
        Set(value As Integer)
            _My_Form_Header_Heigth = value
            Set_Header_Buttons()
        End Set
    End Property

    Public Property My_Form_Header_Color As Color
        Get
            Return _My_Form_Header_Color
        End Get
        Set(value As Color)
            _My_Form_Header_Color = value
            A_Colors.Dark_Window_Button(B_Close, value)
            A_Colors.Dark_Window_Button(B_TopMost, value)
            A_Colors.Dark_Window_Button(B_Pin, value)
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' False: no header and no frame are painted.
    ''' </summary>
    Public Property My_Form_Header_State As Boolean
        Get
            Return _My_Form_Header_State
        End Get
        Set(value As Boolean)
            _My_Form_Header_State = value
            Me.Invalidate()
        End Set
    End Property

    Public Property My_Button_Close_is_Visible As Boolean
        Get
            Return _My_Button_Close_is_Visible
        End Get
        Set(value As Boolean)
            _My_Button_Close_is_Visible = value
            B_Close.Visible = value
            Set_Header_Buttons()
        End Set
    End Property

    Public Property My_Button_TopMost_is_Visible As Boolean
        Get
            Return _My_Button_TopMost_is_Visible
        End Get
        Set(value As Boolean)
            _My_Button_TopMost_is_Visible = value
            B_TopMost.Visible = value
            Set_Header_Buttons()
        End Set
    End Property

    Public Property My_Button_Pin_is_Visible As Boolean
        Get
            Return _My_Button_Pin_is_Visible
        End Get
        Set(value As Boolean)
            _My_Button_Pin_is_Visible = value
            B_Pin.Visible = value
            Set_Header_Buttons()
        End Set
    End Property

    ''' <summary>
    ''' The visible buttons sit right to left in the header (close, top-most, pin), one pixel in from
    ''' the frame; the header text ends left of them.
    ''' </summary>
    Private Sub Set_Header_Buttons()
        Buttons_Left = Me.Width - 1
        Place_Button(B_Close, _My_Button_Close_is_Visible)
        Place_Button(B_TopMost, _My_Button_TopMost_is_Visible)
        Place_Button(B_Pin, _My_Button_Pin_is_Visible)
        Me.Invalidate()
    End Sub

    Private Sub Place_Button(B As Button, Is_Visible As Boolean)
        B.Size = New Size(_My_Form_Header_Heigth - 2, _My_Form_Header_Heigth - 2)
        If Is_Visible Then
            Buttons_Left -= B.Width
            B.Location = New Point(Buttons_Left, 1)
        End If
    End Sub

    Private Sub Set_Button_Images()
        B_Pin.Image = IIf(L_Dock, My.Resources.Pinned_Transparent, My.Resources.PinnedUn_Transparent)
        B_TopMost.Image = IIf(Me.TopMost, My.Resources.New_TopMost_On_15x15, My.Resources.New_TopMost_Off_15x15)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Not _My_Form_Header_State Then Exit Sub
        e.Graphics.DrawRectangle(New Pen(_My_Form_Header_Color), 0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.FillRectangle(New SolidBrush(_My_Form_Header_Color), 0, 0, Me.Width, _My_Form_Header_Heigth)
        ' ContentAlignment holds the centre values in &H222 and the right values in &H444; the text
        ' is always centred in the header height, on one line (Mono would wrap it).
        Dim A As Integer = My_Form_Header_Text_Align
        Dim Flag As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or IIf((A And &H444) <> 0, TextFormatFlags.Right, IIf((A And &H222) <> 0, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
        TextRenderer.DrawText(e.Graphics, _My_Form_Header_Text, Me.Font, New Rectangle(4, 0, Buttons_Left - 8, _My_Form_Header_Heigth), Color.White, Flag)
    End Sub

    Private Sub MyForm_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Set_Header_Buttons()
    End Sub
#End Region

#Region "Show and Hide"
    ''' <summary>
    ''' Gives the window MyForm_Size, centres it on the cursor when At_Mouse is True, and shows it
    ''' through Handle_Show, where a window may place itself first.
    ''' </summary>
    Public Overloads Sub Show(At_Mouse As Boolean)
        Me.Size = MyForm_Size
        If At_Mouse Then MyDialog.CenterForm(Me, Nothing, True)
        Handle_Show()
    End Sub

    Public Overridable Sub Handle_Show()
        MyBase.Show()
    End Sub

    Public Overridable Sub HideMe()
        Me.Hide()
    End Sub

    Public Sub CloseForm()
        HideMe()
    End Sub

    Private Sub B_Close_Click(sender As Object, e As EventArgs) Handles B_Close.Click
        CloseForm()
    End Sub

    Private Sub B_TopMost_Click(sender As Object, e As EventArgs) Handles B_TopMost.Click
        Me.TopMost = Not Me.TopMost
        Set_Button_Images()
    End Sub

    ''' <summary>
    ''' The cursor is only watched while the window is shown.
    ''' </summary>
    Private Sub MyForm_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Timer1.Enabled = Me.Visible
        Set_Button_Images()
    End Sub
#End Region

#Region "Dock"
    ''' <summary>
    ''' The place given to the window. It is kept as distance to My_Dock_Form too, which
    ''' Position_Window restores when the dock form has moved.
    ''' </summary>
    Public Property MyForm_Location As Point
        Get
            Return _MyForm_Location
        End Get
        Set(value As Point)
            _MyForm_Location = value
            If Not IsNothing(My_Dock_Form) Then Dock_Offset = New Size(value.X - My_Dock_Form.Left, value.Y - My_Dock_Form.Top)
        End Set
    End Property

    Public Sub Position_Window()
        If L_Dock Then Me.Location = My_Dock_Form.Location + Dock_Offset
    End Sub

    ''' <summary>
    ''' Pinning keeps the current distance to My_Dock_Form.
    ''' </summary>
    Public Sub Set_Pin(Pin As Boolean)
        L_Dock = Pin
        If Pin Then MyForm_Location = Me.Location
        Set_Button_Images()
    End Sub

    Private Sub B_Pin_Click(sender As Object, e As EventArgs) Handles B_Pin.Click
        Set_Pin(Not L_Dock)
    End Sub

    ''' <summary>
    ''' The side of My_Dock_Form first, then the edge that lines up: Top_Left / Top_Right above it,
    ''' left or right edges aligned; Right_Top beside its right edge, tops aligned; Down_Left below
    ''' it, left edges aligned.
    ''' </summary>
    Public Sub Dock_Top_Left()
        Dock_at(My_Dock_Form.Left, My_Dock_Form.Top - Me.Height)
    End Sub

    Public Sub Dock_Top_Right()
        Dock_at(My_Dock_Form.Right - Me.Width, My_Dock_Form.Top - Me.Height)
    End Sub

    Public Sub Dock_Right_Top()
        Dock_at(My_Dock_Form.Right, My_Dock_Form.Top)
    End Sub

    Public Sub Dock_Down_Left()
        Dock_at(My_Dock_Form.Left, My_Dock_Form.Bottom)
    End Sub

    Private Sub Dock_at(X As Integer, Y As Integer)
        MyForm_Location = New Point(X, Y)
        Me.Location = MyForm_Location
    End Sub
#End Region

#Region "Mouse"
    Public Overridable Sub Mouse_entered_me()
    End Sub

    Public Overridable Sub Mouse_left_me()
    End Sub

    Public Overridable Sub MyMouseWheel(Direction As Integer)
    End Sub

    ''' <summary>
    ''' A child pop-up (SW_EQ_Types) open over this window keeps the mouse counted as inside.
    ''' </summary>
    Public Sub ChildIsOpen()
        Child_Open = True
    End Sub

    Public Sub ChildIsClosed()
        Child_Open = False
    End Sub

    ''' <summary>
    ''' Compares the cursor with the whole window, so moving over the controls inside does not
    ''' count as leaving.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim Is_In As Boolean = Child_Open Or Me.Bounds.Contains(MousePosition)
        If Is_In = Mouse_Is_In Then Exit Sub
        Mouse_Is_In = Is_In
        If Is_In Then Mouse_entered_me() Else Mouse_left_me()
    End Sub

    Private Sub MyForm_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        MyMouseWheel(Math.Sign(e.Delta) * W_RC1_Funktionen.G_Scroll_Direction)
    End Sub

    ''' <summary>
    ''' Only a press in the header drags the window. The new place is stored at mouse up, so a
    ''' pinned window keeps it.
    ''' </summary>
    Private Sub MyForm_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Header_Drag = e.Button = MouseButtons.Left And e.Y < _My_Form_Header_Heigth
        Drag_Offset = New Size(e.Location)
    End Sub

    Private Sub MyForm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If Header_Drag Then Me.Location = MousePosition - Drag_Offset
    End Sub

    Private Sub MyForm_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If Header_Drag Then MyForm_Location = Me.Location
        Header_Drag = False
    End Sub
#End Region

End Class
