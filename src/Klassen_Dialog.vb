''' <summary>
''' Provides a dialog base form that paints its own colored title header and one-pixel border,
''' carries its own close button and can be dragged with the mouse. NativeMethods wraps the Desktop
''' Window Manager calls the form uses: CreateParams checks composition through CheckAeroEnabled and
''' adds the CS_DROPSHADOW class style when it is off, while WndProc calls into DWM on WM_NCPAINT
''' when it is on. The aeroEnabled flag and the OffSet drag point are state shared by these
''' overrides. On load the form takes its header colors from A_Colors, places the close button and
''' positions itself through CenterForm. myDialog_CopyInCh adds Enter and Escape handling for its
''' fields, and MyStatusStrip lets hit tests pass through the strip.
''' </summary>
Public Class NativeMethods
    ' Aero effect (and some other stuff)
    <System.Runtime.InteropServices.DllImport("dwmapi")>
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As System.IntPtr, ByRef pMarInset As NativeStructs.MARGINS) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("dwmapi")>
    Friend Shared Function DwmSetWindowAttribute(ByVal hwnd As System.IntPtr, ByVal attr As Integer, ByRef attrValue As Integer, ByVal attrSize As Integer) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("dwmapi.dll")>
    Public Shared Function DwmIsCompositionEnabled(ByRef pfEnabled As Integer) As Integer
    End Function
End Class
Public Class NativeConstants
    Public Const CS_DROPSHADOW As Integer = &H20000, WM_NCPAINT As Integer = &H85
End Class

Public Class MyStatusStrip
    Inherits StatusStrip

    ''' <summary>
    ''' Answering the hit test with -1 makes the strip transparent to the mouse, so clicks on it
    ''' reach the window beneath instead of the strip.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case &H84    'WM_NCHTTEST
                m.Result = CType(-1, IntPtr)
                Return
        End Select
        MyBase.WndProc(m)
    End Sub
End Class

Public Class MyDialog

    Public Center_Dialog As Boolean = True
    ''' <summary>
    ''' Me_Load reads this field; setting it directly skips the CenterMouse setter, which also
    ''' clears Center_Dialog.
    ''' </summary>
    Public _CenterMouse As Boolean = False

    Private _Close_Button_State As Boolean = True ' Default is visable
    Private _Form_Header_State As Boolean = True ' Default is visable
    Private _Form_Header_Text As String
    Private _Form_Header_Color As Color = A_Colors.NotDark_Brown
    ''' <summary>
    ''' Header height in pixels, used for the header band, the vertical centering of the title and
    ''' the close button gap.
    ''' </summary>
    Private _Form_Header_Heigth As Integer = 25

    ''' <summary>
    ''' Set by CheckAeroEnabled when CreateParams is read, and decides between the class-style
    ''' shadow and the DWM calls in WndProc.
    ''' </summary>
    Private aeroEnabled As Boolean

    Public Property Close_Button_State() As Boolean
        Get
            Return _Close_Button_State
        End Get
        Set(ByVal value As Boolean)
            _Close_Button_State = value
        End Set
    End Property
    Public Property Form_Header_State() As Boolean
        Get
            Return _Form_Header_State
        End Get
        Set(ByVal value As Boolean)
            _Form_Header_State = value
        End Set
    End Property
    Public Property Form_Header_Text() As String
        Get
            Return _Form_Header_Text
        End Get
        Set(ByVal value As String)
            _Form_Header_Text = value
            Me.Invalidate()
        End Set
    End Property
    Public Property Form_Header_Color() As Color
        Get
            Return _Form_Header_Color
        End Get
        Set(ByVal value As Color)
            _Form_Header_Color = value
            ' The hover and pressed colors are derived from the new header color by fixed factors,
            ' so the close button follows the header.
            B_Close.FlatAppearance.MouseOverBackColor = A_Colors.Get_Color_with_Adder(A_Colors.Mouse_Over_Factor, _Form_Header_Color)
            B_Close.FlatAppearance.MouseDownBackColor = A_Colors.Get_Color_with_Adder(A_Colors.Mouse_Down_Factor, _Form_Header_Color)
        End Set
    End Property
    Public Property Form_Header_Heigth() As Integer
        Get
            Return _Form_Header_Heigth
        End Get
        Set(ByVal value As Integer)
            ' Neither repaints nor moves B_Close; the button is only placed again on Load and
            ' ResizeBegin.
            _Form_Header_Heigth = value
        End Set
    End Property
    Public Property CenterMouse As Boolean
        Get
            Return _CenterMouse
        End Get
        Set(value As Boolean)
            _CenterMouse = value
            If value = True Then
                Center_Dialog = False
            End If
        End Set
    End Property
    Public Sub Set_B_Close_Location()
        If _Close_Button_State Then
            ' The gap centers the button vertically in the header: height 25 with a 21-pixel
            ' button gives 2, and the same gap is kept from the right edge.
            Dim dist As Integer = (Form_Header_Heigth - B_Close.Height) / 2
            B_Close.Location = New Point(Me.Width - B_Close.Width - dist, dist)
        End If
    End Sub

    Private Sub B_Close_Click(sender As Object, e As EventArgs) Handles B_Close.Click
        ' Cancel is set before hiding so a caller reading DialogResult sees the close button as a
        ' cancel.
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub
    Private Sub Key_Down(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, B_Close.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape only hides the form and leaves DialogResult as it was.
            Me.Hide()
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)

        MyBase.OnPaintBackground(e)
        If _Form_Header_State Then
            ' One is taken off width and height because a one-pixel pen draws on the right and
            ' bottom coordinates, keeping the border inside the client area.
            Dim rec As New Rectangle(0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
            Using headerPen As New Pen(_Form_Header_Color)
                e.Graphics.DrawRectangle(headerPen, rec)
            End Using

            Dim sz As Size = TextRenderer.MeasureText(Me.Form_Header_Text, Me.Font)

            ' Inset by one pixel on the left, top and right so the filled header does not cover
            ' the border line.
            Dim MyTitleHeader As Rectangle = Me.ClientRectangle
            MyTitleHeader.X += 1
            MyTitleHeader.Y += 1
            MyTitleHeader.Width -= 2
            MyTitleHeader.Height = Me.Form_Header_Heigth
            Using headerBrush As New SolidBrush(_Form_Header_Color)
                e.Graphics.FillRectangle(headerBrush, MyTitleHeader)
            End Using

            sz.Width += 10
            Dim Fill_Ok As Rectangle
            ' The title is centered, then shifted 4 pixels right: display width 300 and text 80
            ' (90 after padding) give X 105, then 109; header 25 and text height 15 give Y 5.
            Fill_Ok.X = Me.DisplayRectangle.X + (Me.DisplayRectangle.Width - sz.Width) / 2
            Fill_Ok.Y = (Form_Header_Heigth - sz.Height) / 2
            Fill_Ok.Width = sz.Width
            Fill_Ok.Height = sz.Height
            Fill_Ok.X += 4
            TextRenderer.DrawText(e.Graphics, Me.Form_Header_Text, Me.Font, Fill_Ok, Color.White)
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Add the shadow
            Me.CheckAeroEnabled()
            Dim cp As CreateParams = MyBase.CreateParams

            ' With composition off the window class shadow is used; with it on the shadow comes
            ' from the DWM calls in WndProc.
            If Not Me.aeroEnabled Then
                cp.ClassStyle = cp.ClassStyle Or NativeConstants.CS_DROPSHADOW
                Return cp
            Else
                Return cp
            End If
        End Get
    End Property
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case &H85 ' WM_NCPAINT Message
                Dim val As Integer = 2

                If Me.aeroEnabled Then
                    ' Passes attribute 2 with value 2 as a 4-byte integer, then extends the DWM
                    ' frame one pixel into the client area at the bottom only.
                    NativeMethods.DwmSetWindowAttribute(Me.Handle, 2, val, 4)
                    Dim mar As NativeStructs.MARGINS = New NativeStructs.MARGINS()
                    mar.bottomHeight = 1
                    mar.leftWidth = 0
                    mar.rightWidth = 0
                    mar.topHeight = 0
                    NativeMethods.DwmExtendFrameIntoClientArea(Me.Handle, mar)
                End If
            Case &H201 ' WM_LBUTTONDOWN
                ' Stores the cursor position relative to the form's top-left corner at the moment
                ' the left button goes down.
                OffSet = New Point(MousePosition.X - Me.Location.X, MousePosition.Y - Me.Location.Y)
            ' When WParam is 1 the And expression yields &H200, so mouse moves with that flag keep
            ' the stored offset: press at (500,300) on a form at (400,250), move to (520,310),
            ' form goes to (420,260).
            Case &H200 And m.WParam.ToInt32 = 1 'VK_LBUTTON
                Me.Location = New Point(MousePosition.X - OffSet.X, MousePosition.Y - OffSet.Y)
        End Select
        ' Every message, including those handled above, still goes to the base form.
        MyBase.WndProc(m)
    End Sub

    Private Sub CheckAeroEnabled()
        ' DwmIsCompositionEnabled exists only on Windows from major version 6 on, so older and
        ' other systems skip the call.
        If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6 Then
            Dim enabled As Integer = 0
            ' The return code is ignored; only an output value of exactly 1 counts as composition
            ' enabled.
            Dim response As Integer = NativeMethods.DwmIsCompositionEnabled(enabled)
            Me.aeroEnabled = (enabled = 1)
        Else
            Me.aeroEnabled = False
        End If
    End Sub
    Private OffSet As Point = Point.Empty

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        Set_B_Close_Location()
        If A_Colors.Is_Dark_Mode Then
            Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled
        End If

        ' Assigns the field directly, so the Form_Header_Color setter's button colors are not
        ' recalculated here; the color is handed to Dark_Window_Button instead.
        Me._Form_Header_Color = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_Header_Color_Orange, A_Colors.NotDark_Brown)
        A_Colors.Dark_Window_Button(Me.B_Close, Me._Form_Header_Color)
        CenterForm(Me, Nothing, Me._CenterMouse)
        Me.BringToFront()
        TopMost = True
    End Sub
    Public Shared Sub CenterForm(ByVal frm As Form, Optional parent As Form = Nothing, Optional Center_Mouse As Boolean = False)
        ' Unless G_Main_Running is set, the form keeps whatever location it already has.
        If W_RC1_Funktionen.G_Main_Running Then
            If Center_Mouse = False Then
                Dim client As Rectangle = If(parent Is Nothing, Screen.FromPoint(frm.Location).WorkingArea, parent.RectangleToScreen(parent.ClientRectangle))
                Dim x As Integer = client.Left + (client.Width - frm.Width) \ 2
                ' The form is centered, then raised 100 pixels: a 1920x1040 working area at the
                ' origin and a 400x300 form give (760, 270).
                Dim y As Integer = client.Top + (client.Height - frm.Height) \ 2 - 100
                frm.Location = New Point(x, y)
            Else ' Center Mouse
                Dim InX As Boolean = True
                Dim Screen_W As Integer = Screen.PrimaryScreen.Bounds.Width
                Dim Screen_H As Integer = Screen.PrimaryScreen.Bounds.Height
                Dim Point As Point = MousePosition

                If InX Then
                    ' The form is centered horizontally on the cursor, with its top edge 3 pixels
                    ' above the cursor.
                    Point.X = Point.X - frm.Size.Width / 2
                Else ' In y
                    Point.X = Point.X - 3
                End If
                Point.Y = Point.Y - 3

                ' Only the right and bottom edges of the primary screen are clamped: cursor X 1900
                ' and width 400 give 1700, pulled back to 1520 on a 1920-wide screen.
                If Point.X + frm.Size.Width > Screen_W Then Point.X = Screen_W - frm.Size.Width
                If Point.Y + frm.Size.Height > Screen_H Then Point.Y = Screen_H - frm.Size.Height

                frm.Location = Point
            End If
        End If
    End Sub

    Private Sub MyDialog_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        Set_B_Close_Location()
    End Sub
End Class

Public Class myDialog_CopyInCh
    Inherits MyDialog
    ''' <summary>
    ''' Enter only assigns OK, which closes the dialog when shown modally; Escape assigns Cancel and
    ''' hides the form explicitly.
    ''' </summary>
    Private Sub Key(sender As Object, e As KeyEventArgs) Handles OK.KeyDown, Cancle.KeyDown, InChNrFrom.KeyDown, InChNrTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            DialogResult = DialogResult.OK
        End If

        If e.KeyCode = Keys.Escape Then
            DialogResult = DialogResult.Cancel
            Me.Hide()
        End If
    End Sub
End Class
