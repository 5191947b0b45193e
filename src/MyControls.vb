' Custom Windows Forms controls that take over painting from their base classes, mostly to apply a
' dark colour scheme. The check box and radio buttons clear their Text on every paint, let the
' base class draw the box or button face, and then draw their own My_Text on top. MyCheckBox keeps
' separate colour sets for the checked, unchecked and disabled states, and Set_Color copies the
' matching set into BackColor, ForeColor and FlatAppearance whenever Checked, Enabled or
' My_Enabled changes, so its OnPaint only reads those colours. The shared module repaints the
' button face on non-Windows platforms, after the base paint and before any text.
Imports System.ComponentModel
Imports LANREVIO.A_Colors
<ToolboxBitmap(GetType(CheckBox))>
Friend Module Mono_Button_Paint
    ''' <summary>
    ''' Mono does not paint a button-style box in its checked state (it keys the colour to other states);
    ''' as Windows does, the box shows CheckedBackColor or BackColor unless the mouse is over it.
    ''' </summary>
    Sub Paint_Checked_State_on_Mono(Box As ButtonBase, Is_Button As Boolean, Checked As Boolean, e As PaintEventArgs)
        ' All three conditions must hold: the control has button appearance, the platform is not
        ' Win32NT, and the pointer is outside the control. While the mouse is over it, the base
        ' paint's hover and press colours are left untouched.
        If Is_Button And Environment.OSVersion.Platform <> PlatformID.Win32NT And Not Box.ClientRectangle.Contains(Box.PointToClient(Control.MousePosition)) Then
            ' The fill is inset by the flat border width so that the border already drawn by the
            ' base paint stays visible. For example, a BorderSize of 1 on a 40x20 box fills 38x18
            ' starting at (1,1).
            Dim B As Integer = Box.FlatAppearance.BorderSize
            Using Br As New SolidBrush(If(Checked, Box.FlatAppearance.CheckedBackColor, Box.BackColor)) : e.Graphics.FillRectangle(Br, B, B, Box.Width - 2 * B, Box.Height - 2 * B) : End Using
        End If
    End Sub
End Module

''' <summary>
''' A check box drawn entirely by hand: a 15-pixel square at the top-left corner, a two-stroke tick
''' when checked, and the text starting 20 pixels to the right. It reads Parent's colours, so it
''' must be placed on a container before it paints.
''' </summary>
Public Class MyCheckBox_cross : Inherits CheckBox

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim rec As Rectangle = Me.ClientRectangle
        ' The whole client area is first filled with the parent's back colour, so the control has
        ' no background of its own.
        Using bParent As New SolidBrush(Me.Parent.BackColor)
            e.Graphics.FillRectangle(bParent, rec)
        End Using

        ' The text origin moves 20 pixels right, clearing the 15-pixel box with a 5-pixel gap.
        rec.X += 20

        TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, rec, IIf(Me.Enabled, Me.Parent.ForeColor, A_Colors.Dark_100))
        ' The box colour is picked in steps. Unchecked, it is Dark_100 under the mouse and Dark_70
        ' otherwise. Checked, it is Dark_70 under the mouse; away from the mouse it is Dark_70
        ' when Text is empty and the parent's back colour otherwise, so a captioned checked box
        ' shows only the tick.
        Dim hovered As Boolean = Me.ClientRectangle.Contains(Me.PointToClient(MousePosition))
        Dim col1 As Color = IIf(hovered, A_Colors.Dark_100, A_Colors.Dark_70)
        Dim col2 As Color = IIf(Me.Text = "", A_Colors.Dark_70, Me.Parent.BackColor)
        col1 = IIf(Me.Checked, IIf(hovered, A_Colors.Dark_70, col2), col1)

        ' The rectangle is reset from the shifted text area, so the box starts at (0,0).
        rec = Me.ClientRectangle
        rec.Width = 15
        rec.Height = 15

        Using b As New SolidBrush(col1)
            e.Graphics.FillRectangle(b, rec)
        End Using

        ' The tick uses the parent's fore colour while enabled and Dark_130 while disabled.
        col1 = IIf(Me.Enabled, Me.Parent.ForeColor, A_Colors.Dark_130)
        Dim p As New Pen(col1, 2)
        If Checked Then
            ' With a 15-pixel box, the short stroke runs from (0,7) to (5,12) and the long one
            ' from (4,12) to (14,2). The strokes overlap between x 4 and 5, so they join at the
            ' bottom of the tick.
            e.Graphics.DrawLine(p, 0, 7, 5, 12)
            e.Graphics.DrawLine(p, 4, 12, rec.Width - 1, 2)
        End If
        p.Dispose()

    End Sub

End Class


''' <summary>
''' A check box whose colours for each state live in its own properties and are applied by
''' Set_Color. Its visible caption is My_Text, because OnPaint clears Text before every paint.
''' </summary>
<Designer(GetType(MyCheckBox_Designer))>
Public Class MyCheckBox : Inherits CheckBox

#Region "MySubs"

    Private _My_Visible As Boolean = True
    Public Property Param_Visible() As Boolean
        Get
            Return _My_Visible
        End Get
        Set(value As Boolean)
            _My_Visible = value
        End Set
    End Property

    Private _My_Check_PW As Boolean
    Public Property My_Check_PW() As Boolean
        Get
            Return _My_Check_PW
        End Get
        Set(ByVal value As Boolean)
            _My_Check_PW = value
        End Set
    End Property

    ''' <summary>
    ''' Read only by Set_Color, in the enabled unchecked state. When True, the hover and press
    ''' colours come from the checked back colour with factors 0.6 and 0.8 instead of from
    ''' BackColor. Changing it shows only after the next Set_Color.
    ''' </summary>
    Private _Use_Checked_for_Not_Cheched_BackColor As Boolean
    Public Property Use_Checked_for_Not_Cheched_BackColor() As Boolean
        Get
            Return _Use_Checked_for_Not_Cheched_BackColor
        End Get
        Set(value As Boolean)
            _Use_Checked_for_Not_Cheched_BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' When True, OnPaint draws a one-pixel vertical line on the right edge.
    ''' </summary>
    Private _Use_Separator As Boolean
    Public Property Use_Separator() As Boolean
        Get
            Return _Use_Separator
        End Get
        Set(value As Boolean)
            _Use_Separator = value
        End Set
    End Property

    ''' <summary>
    ''' Decides whether My_Enabled drives the real Enabled property, or only the colours while the
    ''' control stays clickable.
    ''' </summary>
    Private _Use_Normal_Enabled As Boolean
    Public Property Use_Normal_Enabled() As Boolean
        Get
            Return _Use_Normal_Enabled
        End Get
        Set(value As Boolean)
            _Use_Normal_Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as False. With Use_Normal_Enabled off and dark mode on, a new control is therefore
    ''' coloured as disabled until My_Enabled is set to True. Setting it to False on a new control
    ''' does nothing unless Use_Normal_Enabled is on and Enabled is still True.
    ''' </summary>
    Private _My_Enabled As Boolean
    Public Property My_Enabled() As Boolean
        Get
            Return _My_Enabled
        End Get
        Set(ByVal value As Boolean)
            ' This acts on a change of the value, or with Use_Normal_Enabled when Enabled differs. With
            ' Use_Normal_Enabled the value goes to Enabled, and OnEnabledChanged then recolours.
            ' Otherwise the control stays enabled and clickable, and only Set_Color switches it to
            ' the disabled colours.
            If _My_Enabled <> value OrElse (_Use_Normal_Enabled AndAlso Me.Enabled <> value) Then
                If Me.Name.Contains("B_MuteOnOff_In_02") Then
                    Dim i As Integer = 1
                End If
                _My_Enabled = value
                If _Use_Normal_Enabled Then
                    Me.Enabled = value
                Else
                    Set_Color()
                End If
            End If
        End Set
    End Property

    Enum eMyCheckBoxStyle
        Standard
        OK
    End Enum
    Private _My_Style As eMyCheckBoxStyle
    Public Property My_Style() As eMyCheckBoxStyle
        Get
            Return _My_Style
        End Get
        Set(ByVal value As eMyCheckBoxStyle)
            _My_Style = value
        End Set
    End Property


    Private _My_Text As String
    Public Property My_Text() As String
        Get
            Return _My_Text
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so setting "" on a fresh
            ' control causes no repaint. Refresh repaints at once rather than waiting for the
            ' message queue.
            If _My_Text <> value Then
                _My_Text = value
                Me.Refresh()
            End If
        End Set
    End Property

#Region "Color"
    ''' <summary>
    ''' These colour setters only store the value. A change becomes visible after the next
    ''' Set_Color, which runs on a Checked or Enabled change, on a My_Enabled change, or when called
    ''' directly.
    ''' </summary>
    Private _My_Checked_ForeColor As Color = A_Colors.Dark_220_Button_Fore_Enabled
    Public Property My_Checked_ForeColor() As Color
        Get
            Return _My_Checked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_Checked_ForeColor = value
        End Set
    End Property

    Private _My_Checked_BackColor As Color = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
    Public Property My_Checked_BackColor() As Color
        Get
            Return _My_Checked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Checked_BackColor = value
        End Set
    End Property

    Private _My_Checked_BorderColor As Color = A_Colors.Dark_169_BorderColor
    Public Property My_Checked_BorderColor() As Color
        Get
            Return _My_Checked_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_Checked_BorderColor = value
        End Set
    End Property

    Private _My_UnChecked_ForeColor As Color = A_Colors.Dark_220_Button_Fore_Enabled
    Public Property My_UnChecked_ForeColor() As Color
        Get
            Return _My_UnChecked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_UnChecked_ForeColor = value
        End Set
    End Property

    Private _My_UnChecked_BackColor As Color = A_Colors.Dark_48_Button_Back_Enabled
    Public Property My_UnChecked_BackColor() As Color
        Get
            Return _My_UnChecked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_UnChecked_BackColor = value
        End Set
    End Property

    Private _My_UnChecked_BorderColor As Color = A_Colors.Dark_169_BorderColor
    Public Property My_UnChecked_BorderColor() As Color
        Get
            Return _My_UnChecked_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_UnChecked_BorderColor = value
        End Set
    End Property

    Private _My_Disabled_Checked_ForeColor As Color = A_Colors.Dark_150_Button_Fore_Disabled
    Public Property My_Disabled_Checked_ForeColor() As Color
        Get
            Return _My_Disabled_Checked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Checked_ForeColor = value
        End Set
    End Property

    Private _My_Disabled_Checked_BackColor As Color = A_Colors.Dark_37_Button_Back_Disabled
    Public Property My_Disabled_Checked_BackColor() As Color
        Get
            Return _My_Disabled_Checked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Checked_BackColor = value
            If Me.Name.Contains("B_HPFOnOff_Ch_01") Then
                Dim i As Integer = 1
            End If
        End Set
    End Property

    Private _My_Disabled_Unchecked_ForeColor As Color = A_Colors.Dark_150_Button_Fore_Disabled
    Public Property My_Disabled_Unchecked_ForeColor() As Color
        Get
            Return _My_Disabled_Unchecked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Unchecked_ForeColor = value
        End Set
    End Property

    Private _My_Disabled_Unchecked_BackColor As Color = A_Colors.Dark_37_Button_Back_Disabled
    Public Property My_Disabled_Unchecked_BackColor() As Color
        Get
            Return _My_Disabled_Unchecked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Unchecked_BackColor = value
        End Set
    End Property


    ''' <summary>
    ''' The base property is assigned only when the colour really differs, so Set_Color can reassign
    ''' an unchanged colour on every state change without touching the base.
    ''' </summary>
    Public Overrides Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As Color)
            If MyBase.ForeColor <> value Then
                If Me.Name = "B_MuteOnOff_In_02" Then
                    Dim i As Integer = 1
                End If
                MyBase.ForeColor = value
            End If
        End Set
    End Property

    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            If MyBase.BackColor <> value Then
                If Me.Name = "B_FxLink_Ch_08" Then
                    Dim i As Integer = 1
                End If
                MyBase.BackColor = value
            End If
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Returning False stops the dotted focus rectangle from being drawn.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowFocusCues As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Paints in a fixed order: the base box or face, then the non-Windows fill, then the
    ''' separator, then My_Text. Each layer lies on top of the one before it.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim Name As String = Me.Name
        Dim col_back As Color = BackColor
        Dim col_checked_back As Color = Me.FlatAppearance.CheckedBackColor
        Dim col_checked_MouseDownBackColor As Color = Me.FlatAppearance.MouseDownBackColor
        Dim col_checked_MouseOverBackColor As Color = Me.FlatAppearance.MouseOverBackColor
        Dim col_ForeColor As Color = ForeColor
        If Name.Contains("CB_Mono12") Then
            Dim i = 1
        End If

        Dim mySize As New Size
        ' My_Text is measured here to position it later; Text is not used because it is cleared
        ' below.
        mySize = TextRenderer.MeasureText(My_Text, Me.Font)
        Dim BackColor_quer As Brush = Brushes.Green

        Dim myCol_Fore As Color = Me.ForeColor
        Dim myCol_BackColor As Color = Me.FlatAppearance.CheckedBackColor
        Dim myCol_Check As Color = Me.My_Disabled_Checked_BackColor
        Dim myLocation As New Point

        ' Text is cleared so the base paint draws no caption. Any Text set in the designer is lost
        ' after the first paint.
        Me.Text = ""

        MyBase.OnPaint(e)
        Paint_Checked_State_on_Mono(Me, Appearance = Appearance.Button, Checked, e)

        ' With MiddleLeft, X stays 0 and only Y is centred; every other alignment centres on both
        ' axes. For example, Width 60 and text width 30 give X = 15; Height 24 and text height 15
        ' give 4.5, which CInt rounds to even, giving Y = 4.
        If TextAlign = ContentAlignment.MiddleLeft Then
            myLocation.Y = CInt((Me.Height - mySize.Height) / 2)
        Else
            myLocation.X = CInt((Me.Width - mySize.Width) / 2)
            myLocation.Y = CInt((Me.Height - mySize.Height) / 2)
        End If

        If Use_Separator Then
            Dim Rec As Rectangle = Me.ClientRectangle
            Dim p As New Pen(My_Checked_BorderColor)
            ' The separator uses the checked border colour, except when both Checked and
            ' My_Enabled are True, when it switches to Dark_48. The real Enabled property plays no
            ' part here.
            If Me.Checked And My_Enabled Then p.Color = A_Colors.Dark_48_Button_Back_Enabled
            If My_Enabled = False Then
                Dim i As Integer = 1
            End If
            ' The line sits at x = Width - 1, the last visible column, and runs the full height.
            e.Graphics.DrawLine(p, Rec.Width - 1, 0, Rec.Width - 1, Rec.Height)
            p.Dispose()
        End If

        ' This uses the point overload with the ForeColor that Set_Color chose, so the text
        ' neither wraps nor clips to a rectangle.
        TextRenderer.DrawText(e.Graphics, _My_Text, Me.Font, myLocation, myCol_Fore)
        Select Case My_Style
            Case eMyCheckBoxStyle.Standard
            Case eMyCheckBoxStyle.OK
        End Select

    End Sub

    ''' <summary>
    ''' Copies the stored colour set that matches the enabled state and Checked into the control,
    ''' and only when Is_Dark_Mode is True; otherwise it changes nothing. For example, when enabled
    ''' and checked, BackColor gets the unchecked back colour and CheckedBackColor the checked one.
    ''' ForeColor and BorderColor take the checked values, and the hover and press colours come from
    ''' the checked back colour via Get_Color_with_Adder with 1.3 and 0.7.
    ''' </summary>
    Public Sub Set_Color()

        With Me
            Dim Name As String = Me.Name

            ' With Use_Normal_Enabled the real Enabled decides; otherwise My_Enabled does,
            ' whatever Enabled says.
            Dim col_on As Boolean = IIf(_Use_Normal_Enabled, Me.Enabled, _My_Enabled)
            If Is_Dark_Mode Then
                If col_on Then
                    ' BackColor and CheckedBackColor are both set whatever the Checked state,
                    ' because a button-style check box shows CheckedBackColor while checked and
                    ' BackColor otherwise.
                    .BackColor = _My_UnChecked_BackColor
                    .FlatAppearance.CheckedBackColor = _My_Checked_BackColor

                    If .Checked Then
                        .ForeColor = _My_Checked_ForeColor
                        .FlatAppearance.BorderColor = _My_Checked_BorderColor
                        .FlatAppearance.MouseOverBackColor = Get_Color_with_Adder(1.3, _My_Checked_BackColor)
                        .FlatAppearance.MouseDownBackColor = Get_Color_with_Adder(0.7, _My_Checked_BackColor)

                    Else
                        .ForeColor = _My_UnChecked_ForeColor
                        .FlatAppearance.BorderColor = _My_UnChecked_BorderColor
                        If _Use_Checked_for_Not_Cheched_BackColor Then
                            ' CheckedBackColor was assigned just above, so these colours derive
                            ' from _My_Checked_BackColor.
                            .FlatAppearance.MouseOverBackColor = Get_Color_with_Factor(0.6, .FlatAppearance.CheckedBackColor)
                            .FlatAppearance.MouseDownBackColor = Get_Color_with_Factor(0.8, .FlatAppearance.CheckedBackColor)
                        Else
                            .FlatAppearance.MouseOverBackColor = Get_Color_with_Adder(1.3, .BackColor)
                            .FlatAppearance.MouseDownBackColor = Get_Color_with_Adder(1.15, .BackColor)
                        End If
                    End If
                Else
                    ' Disabled branch: the two back colours switch to their disabled values before
                    ' the hover and press colours are chosen.
                    .BackColor = _My_Disabled_Unchecked_BackColor
                    .FlatAppearance.CheckedBackColor = _My_Disabled_Checked_BackColor
                    If Name.Contains("B_HPFOnOff_Ch_01") Then
                        Dim i As Integer = 1
                    End If
                    ' Here the control really is disabled, so hover and press equal the plain
                    ' disabled back colour and the mouse gives no visual feedback.
                    If _Use_Normal_Enabled Then
                        If .Checked Then
                            .ForeColor = _My_Disabled_Checked_ForeColor
                            .FlatAppearance.MouseOverBackColor = _My_Disabled_Checked_BackColor
                            .FlatAppearance.MouseDownBackColor = _My_Disabled_Checked_BackColor
                        Else
                            .ForeColor = _My_Disabled_Unchecked_ForeColor
                            .FlatAppearance.MouseOverBackColor = _My_Disabled_Unchecked_BackColor
                            .FlatAppearance.MouseDownBackColor = _My_Disabled_Unchecked_BackColor
                        End If
                    Else
                        ' Without Use_Normal_Enabled, the control can still be Enabled while
                        ' My_Enabled is False. It then keeps mouse feedback derived from the
                        ' disabled back colours with 1.3 and 1.15, and only falls back to flat
                        ' colours when Enabled is also False.
                        If .Checked Then
                            If Me.Enabled Then
                                .ForeColor = _My_Disabled_Checked_ForeColor
                                .FlatAppearance.MouseOverBackColor = Get_Color_with_Adder(1.3, .FlatAppearance.CheckedBackColor)
                                .FlatAppearance.MouseDownBackColor = Get_Color_with_Adder(1.15, .FlatAppearance.CheckedBackColor)
                            Else
                                .ForeColor = _My_Disabled_Checked_ForeColor
                                .FlatAppearance.MouseOverBackColor = _My_Disabled_Checked_BackColor
                                .FlatAppearance.MouseDownBackColor = _My_Disabled_Checked_BackColor
                            End If
                        Else
                            If Me.Enabled Then
                                .ForeColor = _My_Disabled_Unchecked_ForeColor
                                .FlatAppearance.MouseOverBackColor = Get_Color_with_Adder(1.3, .BackColor)
                                .FlatAppearance.MouseDownBackColor = Get_Color_with_Adder(1.15, .BackColor)
                            Else
                                .ForeColor = _My_Disabled_Unchecked_ForeColor
                                .FlatAppearance.MouseOverBackColor = _My_Disabled_Unchecked_BackColor
                                .FlatAppearance.MouseDownBackColor = _My_Disabled_Unchecked_BackColor
                            End If
                        End If
                    End If
                End If
            End If

        End With

    End Sub

    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
        ' Colours are applied before the base raises CheckedChanged, so handlers of that event
        ' already see the new colours.
        Me.Set_Color()
        MyBase.OnCheckedChanged(e)
    End Sub


    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        If Me.Name.Contains("B_MuteOnOff_In_02") Then
            Dim i As Integer = 1
        End If
        ' The My_Enabled setter relies on this when Use_Normal_Enabled is on: it sets Enabled, and
        ' this override recolours.
        Me.Set_Color()
        MyBase.OnEnabledChanged(e)
    End Sub

    Private Sub MyCheckBox_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        LANREVIO.W_RC1_Funktionen.Print_Object_Parameter(Me)

    End Sub
End Class

''' <summary>
''' A label that paints its own centred text and changes its background when the mouse enters or
''' leaves.
''' </summary>
Public Class MyLabel_PU_Kontext : Inherits Label

    Private _My_Text As String
    Public Property My_Text() As String
        Get
            Return _My_Text
        End Get
        Set(ByVal value As String)
            _My_Text = value
        End Set
    End Property

    Private _My_BorderColor As Color = Color.DarkGray
    Public Property My_BorderColor() As Color
        Get
            Return _My_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_BorderColor = value
        End Set
    End Property

    Private MouseInForm As Boolean
    Private MouseButtonPressed As Boolean

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Dim mySize As New Size
        ' The measured size centres the text. For example, Width 101 and text width 40 give 30.5 +
        ' 1 = 31.5, and the implicit conversion rounds that to even, giving X = 32.
        mySize = TextRenderer.MeasureText(Text, Me.Font)

        Dim Rec1 As Rectangle = Me.ClientRectangle 'englische Bez. "Rechteck".
        Using b As New SolidBrush(Me.BackColor)
            e.Graphics.FillRectangle(b, Rec1)
        End Using


        ' The clip rectangle is only a starting value: all four fields are overwritten, so the
        ' area being repainted does not affect where the text goes.
        Dim myRectangle1 As Rectangle = e.ClipRectangle
        myRectangle1.X = (Me.Width - mySize.Width) / 2 + 1
        myRectangle1.Y = (Me.Height - mySize.Height) / 2 - 1
        myRectangle1.Width = mySize.Width
        ' The text rectangle is made one pixel taller than the measured text, and Y is raised by
        ' one pixel.
        myRectangle1.Height = mySize.Height + 1
        ' With MiddleLeft, the text starts 3 pixels from the left while staying vertically
        ' centred.
        If TextAlign = ContentAlignment.MiddleLeft Then
            myRectangle1.X = 3
        End If
        If Me.Enabled Then
            TextRenderer.DrawText(e.Graphics, Text, Me.Font, myRectangle1, Me.ForeColor)
        Else
            ' Disabled text is Dark_150 in dark mode and Gray otherwise; ForeColor is ignored.
            TextRenderer.DrawText(e.Graphics, Text, Me.Font, myRectangle1, IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_150_Button_Fore_Disabled, Color.Gray))

        End If

    End Sub

    Private Sub Me_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        MouseInForm = True
        With Me
            ' On entry the background becomes Dark_70 in dark mode or Gainsboro otherwise.
            .BackColor = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_70, Color.Gainsboro)
        End With
        Me.Invalidate()
    End Sub

    Private Sub Me_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        MouseInForm = False
        With Me
            ' On leaving, the background is set to a fixed colour rather than restored, so any
            ' BackColor set earlier is lost after the first hover.
            .BackColor = IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_48_Button_Back_Enabled, Color.White)
        End With
        Me.Invalidate()
    End Sub

    Private Sub Me_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        MouseButtonPressed = True
        Me.Invalidate()
    End Sub

    Private Sub Me_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        MouseButtonPressed = False
        Me.Invalidate()
    End Sub

End Class

''' <summary>
''' A group box painted as a header band holding the centred caption, a body band below it, and an
''' optional one-pixel outer border.
''' </summary>
Public Class MyGroupBox : Inherits GroupBox
#Region "MySubs"


#Region "Border"

    Private _My_Border_Enable As Boolean
    Public Property My_Border_Enable() As Boolean
        Get
            Return _My_Border_Enable
        End Get
        Set(ByVal value As Boolean)
            _My_Border_Enable = value
        End Set
    End Property

    ''' <summary>
    ''' Only tested for being above zero. A value of 0 or less suppresses the border, and any
    ''' positive value still gives a one-pixel line.
    ''' </summary>
    Private _My_Border_Size As Integer = 1

    Private _My_Border_Color As Color = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
    Public Property My_Border_Size() As Integer
        Get
            Return _My_Border_Size
        End Get
        Set(ByVal value As Integer)
            _My_Border_Size = value
        End Set
    End Property
    ''' <summary>
    ''' The colour setters repaint only when the value changes.
    ''' </summary>
    Public Property My_Border_Color() As Color
        Get
            Return _My_Border_Color
        End Get
        Set(ByVal value As Color)
            If _My_Border_Color <> value Then
                _My_Border_Color = value
                Me.Invalidate()
            End If
        End Set
    End Property

#End Region
    Private _My_Header_Color As Color = A_Colors.Dark_70
    Public Property My_Header_Color() As Color
        Get
            Return _My_Header_Color
        End Get
        Set(ByVal value As Color)
            If _My_Header_Color <> value Then
                _My_Header_Color = value
                Me.Invalidate()
            End If
        End Set
    End Property

    Private _My_Body_Color As Color = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
    Public Property My_Body_Color() As Color
        Get
            Return _My_Body_Color
        End Get
        Set(ByVal value As Color)
            If _My_Body_Color <> value Then
                _My_Body_Color = value
                Me.Invalidate()
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' This overrides the field's initial value, so a new group box starts with a Gainsboro border.
    ''' </summary>
    Public Sub New()
        _My_Border_Color = Color.Gainsboro
    End Sub


    ''' <summary>
    ''' With empty Text nothing is drawn here and the base paint is not called, so neither a header
    ''' nor a frame appears.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        If Me.Text <> "" Then
            Dim S_Height As Size = TextRenderer.MeasureText(Me.Text, Me.Font)
            ' The header height is the text height plus 4, then plus 4 more below. For example,
            ' text 15 pixels high gives a 23-pixel header.
            Dim Header_Height As Integer = S_Height.Height + 4
            Dim Header_Width As Integer = S_Height.Width + 6
            Dim Name As String = Me.Name

            Header_Height = Header_Height + 4

            Dim Rec_Header As Rectangle
            Rec_Header.X = 0
            Rec_Header.Y = 0
            Rec_Header.Height = Header_Height
            Rec_Header.Width = Me.Width

            Using bHeader As New SolidBrush(_My_Header_Color)
                e.Graphics.FillRectangle(bHeader, Rec_Header)
            End Using

            Dim Rec_Body As Rectangle
            Rec_Body.X = 0
            ' The body starts directly under the header and fills the rest of the height.
            Rec_Body.Y = Header_Height
            Rec_Body.Height = Me.Height - Header_Height
            Rec_Body.Width = Me.Width
            Using bBody As New SolidBrush(_My_Body_Color)
                e.Graphics.FillRectangle(bBody, Rec_Body)
            End Using

            Dim myRectangle As Rectangle = Me.ClientRectangle
            myRectangle.Height = Header_Height
            ' The caption is centred both ways inside the header band, across the full width.
            Dim flags As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter

            TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, myRectangle, Me.ForeColor, flags)
            ' The border is drawn only when its colour is not Transparent and its size is
            ' positive.
            If _My_Border_Color <> Color.Transparent And _My_Border_Size > 0 Then
                Dim rectborder As Rectangle
                rectborder.X = 0
                rectborder.Y = 0
                rectborder.Height = Me.Height
                rectborder.Width = Me.Width
                ' DrawBorder with the full client size puts a one-pixel solid line on the
                ' outermost pixels, over the header and body fills.
                ControlPaint.DrawBorder(e.Graphics, rectborder, _My_Border_Color, ButtonBorderStyle.Solid)

            End If


        End If


    End Sub

End Class

''' <summary>
''' A radio button that clears Text and draws My_Text centred over whatever the base paint produces.
''' </summary>
Public Class MyRadioButton_std : Inherits RadioButton

    Enum eMyCheckBoxStyle
        Standard
        OK
    End Enum
    Private _My_Style As eMyCheckBoxStyle
    Public Property My_Style() As eMyCheckBoxStyle
        Get
            Return _My_Style
        End Get
        Set(ByVal value As eMyCheckBoxStyle)
            _My_Style = value
        End Set
    End Property


    Private _My_Text As String
    Public Property My_Text() As String
        Get
            Return _My_Text
        End Get
        Set(ByVal value As String)
            ' Unlike MyCheckBox.My_Text, this invalidates on every assignment, even when the value
            ' is unchanged.
            _My_Text = value
            Me.Invalidate()
        End Set
    End Property


    Private _My_Check_PW As Boolean
    Public Property My_Check_PW() As Boolean
        Get
            Return _My_Check_PW
        End Get
        Set(ByVal value As Boolean)
            _My_Check_PW = value
        End Set
    End Property


    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Dim mySize As New Size
        Dim Col_Back As Brush = Brushes.Green
        Dim Col_Fore As Color

        mySize = TextRenderer.MeasureText(_My_Text, Me.Font)

        If Is_Dark_Mode Then
            If Me.Enabled Then
                Col_Fore = IIf(Checked, A_Colors.Dark_220_Button_Fore_Enabled, A_Colors.Dark_220_Button_Fore_Enabled)
            Else
                Col_Fore = A_Colors.Dark_150_Button_Fore_Disabled
            End If
        Else
            If Me.Enabled Then
                Col_Fore = IIf(Checked, Color.White, Color.Black)
            Else
                Col_Fore = Color.DimGray
            End If

        End If

        ' Text is cleared so the base paint draws no caption of its own.
        Me.Text = ""

        MyBase.OnPaint(e)

        ' The text is centred both ways in DisplayRectangle and drawn in ForeColor.
        TextRenderer.DrawText(e.Graphics, _My_Text, Me.Font, Me.DisplayRectangle, Me.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)

    End Sub

End Class

''' <summary>
''' A radio button that draws My_Text in state-dependent colours and, through Set_Color, keeps its
''' hover and press colours in step with Checked.
''' </summary>
Public Class MyRadioButton : Inherits RadioButton

    Enum eMyCheckBoxStyle
        Standard
        OK
    End Enum
    Private _My_Style As eMyCheckBoxStyle
    Public Property My_Style() As eMyCheckBoxStyle
        Get
            Return _My_Style
        End Get
        Set(ByVal value As eMyCheckBoxStyle)
            _My_Style = value
        End Set
    End Property

    Private _My_Text As String
    Public Property My_Text() As String
        Get
            Return _My_Text
        End Get
        Set(ByVal value As String)
            _My_Text = value
            Me.Invalidate()
        End Set
    End Property

    Private _My_Check_PW As Boolean
    Public Property My_Check_PW() As Boolean
        Get
            Return _My_Check_PW
        End Get
        Set(ByVal value As Boolean)
            _My_Check_PW = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Color.Empty and is only assigned when the property is set.
    ''' </summary>
    Private _My_Checked_BackColor As Color
    Public Property My_Checked_BackColor() As Color
        Get
            Return _My_Checked_BackColor
        End Get
        Set(value As Color)
            _My_Checked_BackColor = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Dim mySize As New Size
        Dim Col_Back As Brush = Brushes.Green
        Dim Col_Fore As Color
        mySize = TextRenderer.MeasureText(_My_Text, Me.Font)

        ' The text is white when checked, Dark_220 when enabled and unchecked, and Dark_150
        ' whenever disabled.
        If Me.Enabled Then
            If Checked Then
                Col_Fore = Color.White
            Else
                Col_Fore = A_Colors.Dark_220_Button_Fore_Enabled
            End If
        Else
            Col_Fore = A_Colors.Dark_150_Button_Fore_Disabled
        End If

        Me.Text = ""

        MyBase.OnPaint(e)
        ' The non-Windows fill comes after the base paint and before the text, so the text stays
        ' on top.
        Paint_Checked_State_on_Mono(Me, Appearance = Appearance.Button, Checked, e)
        If _My_Text = "BS" Then
            Dim i = 1
        End If
        TextRenderer.DrawText(e.Graphics, _My_Text, Me.Font, Me.DisplayRectangle, Col_Fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)

    End Sub

    ''' <summary>
    ''' When checked, all three flat colours become My_Checked_BackColor, so hovering or pressing
    ''' does not change the look. When unchecked, the hover and press colours come from BackColor
    ''' with factors 1.2 and 1.4, and CheckedBackColor keeps its last value.
    ''' </summary>
    Public Sub Set_Color()
        If Me.Checked Then
            Dim myCol_BackColor As Color = Me.My_Checked_BackColor
            Me.FlatAppearance.CheckedBackColor = myCol_BackColor
            Me.FlatAppearance.MouseOverBackColor = myCol_BackColor
            Me.FlatAppearance.MouseDownBackColor = myCol_BackColor
        Else
            Me.FlatAppearance.MouseOverBackColor = A_Colors.Get_Color_with_Factor(1.2, Me.BackColor)
            Me.FlatAppearance.MouseDownBackColor = A_Colors.Get_Color_with_Factor(1.4, Me.BackColor)
        End If

    End Sub

    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
        ' Colours are updated before the base raises CheckedChanged, so handlers see the final
        ' colours.
        Me.Set_Color()
        MyBase.OnCheckedChanged(e)
    End Sub

End Class

''' <summary>
''' Behaves as a plain PictureBox; it only sets the toolbox icon.
''' </summary>
<ToolboxBitmap(GetType(PictureBox))>
Public Class MyPictureBox_focus : Inherits PictureBox
End Class

''' <summary>
''' A button that never draws focus cues; its painting is the base paint.
''' </summary>
<ToolboxBitmap(GetType(Button))>
Public Class MyButton_focus : Inherits Button

    Protected Overrides ReadOnly Property ShowFocusCues As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        MyBase.OnPaint(e)

    End Sub


End Class


''' <summary>
''' A button that keeps the normal look while enabled. When disabled it paints its own background
''' fill, a gray one-pixel border and centred text in ForeColor, instead of the system's greyed
''' appearance.
''' </summary>
<ToolboxBitmap(GetType(Button))>
Public Class MyButton2 : Inherits Button
#Region "MySubs"

#End Region

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If Me.Enabled Then
            MyBase.OnPaint(e)
        Else
            Dim myRec As Rectangle = Me.DisplayRectangle

            Using b As New SolidBrush(Me.BackColor)
                e.Graphics.FillRectangle(b, myRec)
            End Using
            ControlPaint.DrawBorder(e.Graphics, myRec, Color.Gray, ButtonBorderStyle.Solid)

            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Center 'für die Textausrichtung von links nach rechts
            sf.LineAlignment = StringAlignment.Center 'für die vertikale Ausrichtung 
            ' The text keeps ForeColor even while disabled; the gray border alone marks the state.
            TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, myRec, Me.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            sf.Dispose()

        End If

    End Sub


End Class
