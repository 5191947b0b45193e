' Subclasses of standard Windows Forms controls that replace or adjust their painting, take
' colours from the shared A_Colors palette, and cut back some of the base behaviour. The track bar
' raises its own MeValueChanged_new event from scrolling, from mouse-wheel messages and, when
' asked, from Change_Value. It converts dB values to positions and back through the shared
' In_Volume_dB_Lookup table, indexed by Value. The check box keeps colour sets for the checked,
' unchecked and disabled states and copies them into ForeColor, BackColor and FlatAppearance
' through Set_Color whenever its checked or enabled state changes; OnPaint then reads those
' properties.
Imports System.Drawing.Drawing2D

Public Class MyTrackBar : Inherits TrackBar
    ''' <summary>Get a value from the TrackBar</summary>
    ''' <param name="sender">Reference to the TrackBar</param>
    Public Event MeValueChanged_new(ByVal sender As Object)

    Private _My_Own_Track As Boolean
    Private _My_is_Volume As Boolean
    Private _My_is_Mixer As Boolean
    Private _My_is_Custom As Boolean

    ''' <summary>
    ''' Holds the clamped target position that Change_Value computes before it is written to Value.
    ''' </summary>
    Private _My_Value As Int32
    Private _My_dB As Single

    ''' <summary>
    ''' Running sum of wheel deltas smaller than one full notch; WndProc steps once it passes 10 and
    ''' then resets it.
    ''' </summary>
    Private cnt As Integer

    Private Pointer As New Bitmap(20, 40)
    Private Rect As New Rectangle(10, 10, 20, 40)
    Private Moving As Boolean
    Private Offset As Integer


    ''' <summary>
    ''' Calling this turns on user painting, painting only during WM_PAINT and double buffering for
    ''' the control.
    ''' </summary>
    Public Sub MyTrackbar()
        SetStyle(ControlStyles.UserPaint _
        Or ControlStyles.AllPaintingInWmPaint _
        Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Public Property My_Is_Volume As Boolean
        Get
            Return _My_is_Volume
        End Get
        Set(value As Boolean)
            _My_is_Volume = value
        End Set
    End Property

    Public Property My_Is_Mixer As Boolean
        Get
            Return _My_is_Mixer
        End Get
        Set(value As Boolean)
            _My_is_Mixer = value
        End Set
    End Property
    Public Property My_is_Custom As Boolean
        Get
            Return _My_is_Custom
        End Get
        Set(value As Boolean)
            _My_is_Custom = value
        End Set
    End Property

    ''' <summary>
    ''' Linear scan that returns the first index whose table entry is greater than or equal to
    ''' value; with a table of -60, -40, -20, 0 and value -30 it stops at 2. If no entry qualifies,
    ''' the loop runs to completion and the result is the table length.
    ''' </summary>
    Function Get_Index_from_dB(ByVal value As Single) As Integer
        Dim idx As Integer
        For idx = 0 To In_Volume_dB_Lookup.Length - 1
            If In_Volume_dB_Lookup(idx) >= value Then
                Exit For
            End If
        Next
        Return idx
    End Function



    Public Property My_dB() As Single
        Get
            Dim temp As Single
            ' Outside the table range, temp keeps its default of 0, so the getter returns 0 dB
            ' instead of throwing.
            If (Value >= 0 And Value < In_Volume_dB_Lookup.Length) Then
                temp = In_Volume_dB_Lookup(Value)
            End If
            Return (temp)
        End Get
        Set(value As Single)
            ' The setter stores the index of the first table entry at or above the requested dB,
            ' so the getter may return a slightly higher value than the one that was set.
            Me.Value = Get_Index_from_dB(value)
        End Set
    End Property

    Private Sub MyTrackBar_Scroll(sender As Object, e As EventArgs) Handles Me.Scroll
        ' Only user scrolling arrives here; code that sets Value directly raises nothing unless it
        ' goes through Change_Value with with_event set to True.
        RaiseEvent MeValueChanged_new(Me)
    End Sub

    Public Sub Change_Value(ByVal direction As Int32, with_event As Boolean)
        ' Clamps Value plus direction into Minimum..Maximum. For example, Value 98, Maximum 100
        ' and direction +5 gives 100, so Value never goes out of range.
        _My_Value = Value + direction
        If _My_Value < Minimum Then _My_Value = Minimum
        If _My_Value > Maximum Then _My_Value = Maximum
        Value = _My_Value
        ' Callers that raise the event themselves, such as WndProc, pass False so that listeners
        ' are notified only once.
        If with_event Then
            RaiseEvent MeValueChanged_new(Me)
        End If
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        If _My_Own_Track Then
            e.Graphics.Clear(Parent.BackColor)
            Dim Min As Integer = Minimum
            Dim Max As Integer = Maximum
            ' Pixel row for the current value, scaled over the height minus 10. With Height 110,
            ' Maximum 100 and Value 50, the line is drawn at y = 50.
            Dim Wert_Pixel As Single = (Me.Height - 10) / Maximum * Value
            Dim Rect As Rectangle

            Rect.X = 0
            Rect.Y = 0
            Rect.Width = Width                 'Background Color
            Rect.Height = Height
            e.Graphics.FillRectangle(Brushes.Blue, Rect)
            e.Graphics.DrawLine(Pens.Gainsboro, 0, Wert_Pixel, CSng(Width), Wert_Pixel)

            ' A 5 by 5 red marker placed at x 5, with its top edge 5 pixels above the bottom of
            ' the control.
            Rect.X = 5
            Rect.Y = Height - 5
            Rect.Width = 5
            Rect.Height = 5
            e.Graphics.FillRectangle(Brushes.Red, Rect)

        Else
            ' The volume style and the default style both use the base painting; the custom style
            ' adds nothing of its own here.
            If _My_is_Volume = True Then
                MyBase.OnPaint(e)
            ElseIf _My_is_Custom = True Then
            Else
                MyBase.OnPaint(e)
            End If
        End If  'OwnTrack
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            ' 522 is WM_MOUSEWHEEL. Handling it here without calling the base keeps the standard
            ' TrackBar from applying its own wheel step as well.
            Case 522
                ' The wheel delta is the signed high word of WParam. Shifting left 32 and then
                ' arithmetically right 48 sign-extends bits 16 to 31, so a high word of 0xFF88
                ' becomes -120. It is then multiplied by the shared direction factor.
                Dim direction As Integer = CInt((m.WParam.ToInt64 << 32) >> 48)
                direction *= W_RC1_Funktionen.G_Scroll_Direction

                ' A delta of exactly 120 is one full wheel notch and moves one step. Smaller
                ' deltas, as some touchpads send, are added up: 4, 8, 12 passes 10 and steps once
                ' in the direction of the latest delta.
                If Math.Abs(direction) = 120 Then
                    Change_Value(Math.Sign(direction), False)
                Else
                    cnt += direction

                    If Math.Abs(cnt) > 10 Then
                        cnt = 0
                        Change_Value(Math.Sign(direction), False)
                    End If
                End If
                ' The event is raised for every wheel message, even one that did not move the
                ' value.
                RaiseEvent MeValueChanged_new(Me)
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' The base handlers are not called, so MouseDown, MouseUp and MouseMove are never raised to
    ''' handlers of this control. Mono's TrackBar moves its thumb in those handlers (Windows' control
    ''' does it natively), so there the base runs.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then MyBase.OnMouseDown(e)
    End Sub

    Protected Overloads Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then MyBase.OnMouseUp(e)
    End Sub

    Protected Overloads Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then MyBase.OnMouseMove(e)
    End Sub
End Class

Public Class MyProgressBar : Inherits ProgressBar

    Public Sub NewProgressBar()
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim rec As Rectangle = e.ClipRectangle
        ' The bar width is the clip width scaled by Value/Maximum, minus 4 for the frame. A clip
        ' 204 wide with Value 50 of 100 fills 98 pixels.
        rec.Width = CInt(rec.Width * (CDbl(Value) / Maximum) - 4)
        If ProgressBarRenderer.IsSupported Then
            ProgressBarRenderer.DrawHorizontalBar(e.Graphics, e.ClipRectangle)
        End If
        rec.Height = rec.Height - 4             'Background Color
        ' The fill starts at (2, 2) so that the 2-pixel frame drawn by the renderer stays visible
        ' around it.
        e.Graphics.FillRectangle(New SolidBrush(A_Colors.Dark_37_Background), 2, 2, rec.Width, rec.Height)
    End Sub

End Class


Public Class MyLabel : Inherits Label
    Private _My_BorderColor As Color
    Private _My_Disabled_ForeColor As Color = A_Colors.Dark_150_Button_Fore_Disabled
    Private _My_Disabled_BackColor As Color
    Private _My_H_TextFormatFlag As TextFormatFlags
    Private _My_V_TextFormatFlag As TextFormatFlags

    Public Property My_Disabled_ForeColor() As Color
        Get
            Return _My_Disabled_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_ForeColor = value
        End Set
    End Property
    Public Property My_Disabled_BackColor() As Color
        Get
            Return _My_Disabled_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_BackColor = value
        End Set
    End Property

    Public Property My_BorderColor() As Color
        Get
            Return _My_BorderColor
        End Get
        Set(value As Color)
            _My_BorderColor = value
        End Set
    End Property


    Public Property My_V_TextFormatFlag() As TextFormatFlags
        Get
            Return _My_V_TextFormatFlag
        End Get
        Set(value As TextFormatFlags)
            _My_V_TextFormatFlag = value
        End Set
    End Property

    Public Property My_H_TextFormatFlag() As TextFormatFlags
        Get
            Return _My_H_TextFormatFlag
        End Get
        Set(value As TextFormatFlags)
            _My_H_TextFormatFlag = value
        End Set
    End Property

    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            ' Only a real change reaches the base, so assigning the same colour again triggers no
            ' BackColorChanged and no repaint.
            If MyBase.BackColor <> value Then  'Prevent recursion
                If Me.Name = "LB_HPF_1_00" Then
                    Dim I As Integer = 1
                End If
                MyBase.BackColor = value
            End If
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim temp As String = Me.Name
        Dim textSize As Size = TextRenderer.MeasureText(Text, Font)

        Dim borderRect As Rectangle = Me.DisplayRectangle

        ' Disabled labels draw their text in My_Disabled_ForeColor; the base disabled greying is
        ' not used because TextRenderer draws the text directly.
        Dim txtForeColor As Color = IIf(Me.Enabled, Me.ForeColor, _My_Disabled_ForeColor)

        Dim txtFlag As TextFormatFlags
        e.Graphics.FillRectangle(New SolidBrush(BackColor), Me.ClientRectangle)
        ControlPaint.DrawBorder(e.Graphics, borderRect, My_BorderColor, ButtonBorderStyle.Solid)

        Select Case TextAlign
            Case ContentAlignment.MiddleCenter
        End Select

        ' TextFormatFlags.Left and Top are both 0, so setting only those two leaves both fields at
        ' 0 and falls through to centring both ways.
        If _My_H_TextFormatFlag > 0 Or _My_V_TextFormatFlag > 0 Then
            txtFlag = _My_H_TextFormatFlag Or _My_V_TextFormatFlag
        Else
            txtFlag = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
        End If

        TextRenderer.DrawText(e.Graphics, Text, Font, borderRect, txtForeColor, txtFlag)
    End Sub

End Class


Public Class MyComboBox : Inherits ComboBox
    Private buttonWidth As Integer = SystemInformation.HorizontalScrollBarArrowWidth
    Private _My_BorderColor As Color = Color.Blue
    Public Property My_BorderColor() As Color
        Get
            Return _My_BorderColor
        End Get
        Set(value As Color)
            _My_BorderColor = value
            ' Invalidating makes the new border colour appear at once; the colour setters on the
            ' other controls do not repaint.
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

        e.Graphics.DrawRectangle(New Pen(_My_BorderColor), 0, 0, Width - 1, Height - 1)
        ' Fills a block that starts 18 pixels from the right edge in the border colour, over the
        ' drop-down button area.
        e.Graphics.FillRectangle(New SolidBrush(_My_BorderColor), Width - 17 - 1, 0, Width - 1, Height - 1)

    End Sub


End Class


Public Class MyCheckBox_std : Inherits CheckBox

    Private _My_Text As String
    Property My_Enabled As Boolean
    Public Property My_Text As String
        Get
            Return _My_Text
        End Get
        Set(value As String)
            ' A repaint is forced only when the text actually changes.
            If _My_Text <> value Then
                _My_Text = value
                Refresh()
            End If
        End Set
    End Property

    Private _My_Check_PW As Boolean

    Private _My_Checked_ForeColor As Color = A_Colors.Dark_220_Button_Fore_Enabled
    Public Property My_Checked_ForeColor As Color
        Get
            Return _My_Checked_ForeColor
        End Get
        Set(value As Color)
            _My_Checked_ForeColor = value
        End Set
    End Property
    Public Overrides Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)
            If MyBase.ForeColor <> value Then 'Prevent recursion
                If Me.Name.Contains("RC_OnOff") Then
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
        Set(value As Color)
            If MyBase.BackColor <> value Then 'Prevent recursion
                If Me.Name = "RC_OnOff" Then
                    Dim i As Integer = 1
                End If
                MyBase.BackColor = value
            End If
        End Set
    End Property

    Private _My_Checked_BackColor As Color = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
    Public Property My_Checked_BackColor As Color
        Get
            Return _My_Checked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Checked_BackColor = value
        End Set
    End Property

    Private _My_Checked_BorderColor As Color = A_Colors.Dark_169_BorderColor
    Public Property My_Checked_BorderColor As Color
        Get
            Return _My_Checked_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_Checked_BorderColor = value
        End Set
    End Property

    Private _My_UnChecked_ForeColor As Color = A_Colors.Dark_220_Button_Fore_Enabled
    Public Property My_UnChecked_ForeColor As Color
        Get
            Return _My_UnChecked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_UnChecked_ForeColor = value
        End Set
    End Property

    Private _My_UnChecked_BackColor As Color = A_Colors.Dark_48_Button_Back_Enabled
    Public Property My_UnChecked_BackColor As Color
        Get
            Return _My_UnChecked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_UnChecked_BackColor = value
        End Set
    End Property

    Private _My_UnChecked_BorderColor As Color = A_Colors.Dark_169_BorderColor
    Public Property My_UnChecked_BorderColor As Color
        Get
            Return _My_UnChecked_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_UnChecked_BorderColor = value
        End Set
    End Property

    Private _My_Disabled_Checked_ForeColor As Color = A_Colors.Dark_150_Button_Fore_Disabled
    Public Property My_Disabled_Checked_ForeColor As Color
        Get
            Return _My_Disabled_Checked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Checked_ForeColor = value
        End Set
    End Property

    Private _My_Disabled_Checked_BackColor As Color = A_Colors.Dark_37_Button_Back_Disabled
    Public Property My_Disabled_Checked_BackColor As Color
        Get
            Return _My_Disabled_Checked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Checked_BackColor = value
        End Set
    End Property

    Private _My_Disabled_Checked_BorderColor As Color = A_Colors.Dark_80
    Public Property My_Disabled_Checked_BorderColor As Color
        Get
            Return _My_Disabled_Checked_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Checked_BorderColor = value
        End Set
    End Property

    Private _My_Disabled_Unchecked_ForeColor As Color = A_Colors.Dark_150_Button_Fore_Disabled
    Public Property My_Disabled_Unchecked_ForeColor As Color
        Get
            Return _My_Disabled_Unchecked_ForeColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Unchecked_ForeColor = value
        End Set
    End Property

    Private _My_Disabled_Unchecked_BackColor As Color = A_Colors.Dark_37_Button_Back_Disabled
    Public Property My_Disabled_Unchecked_BackColor As Color
        Get
            Return _My_Disabled_Unchecked_BackColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Unchecked_BackColor = value
        End Set
    End Property

    Private _My_Disabled_Unchecked_BorderColor As Color = A_Colors.Dark_80
    Public Property My_Disabled_Unchecked_BorderColor As Color
        Get
            Return _My_Disabled_Unchecked_BorderColor
        End Get
        Set(ByVal value As Color)
            _My_Disabled_Unchecked_BorderColor = value
        End Set
    End Property


    ''' <summary>
    ''' Returning False keeps focus cues off for this check box.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowFocusCues As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        If Name.Contains("CB_std_OpenAll") Then
            Dim i As Integer = 1
        End If

        Dim bgrRect As Rectangle
        bgrRect = ClientRectangle
        Dim tmp As Boolean = ClientRectangle.Contains(PointToClient(MousePosition))
        ' The background is chosen in order: checked or normal colour, then hover colour when the
        ' cursor is inside, then the pressed colour when the left button is also down.
        Dim nBackColor As Color = IIf(Checked, FlatAppearance.CheckedBackColor, BackColor)
        If MouseButtons = Windows.Forms.MouseButtons.Left And tmp Then
            nBackColor = FlatAppearance.MouseDownBackColor
        ElseIf tmp Then
            nBackColor = FlatAppearance.MouseOverBackColor
        End If

        ' A colour that is not fully opaque is drawn over the parent's back colour, so it blends
        ' with the parent and not with stale pixels.
        If nBackColor.A <> 255 Then e.Graphics.FillRectangle(New SolidBrush(Parent.BackColor), bgrRect)
        e.Graphics.FillRectangle(New SolidBrush(nBackColor), bgrRect)


        Dim txtFlag As TextFormatFlags
        ' Text is centred only for MiddleCenter; any other alignment leaves the flags at 0, which
        ' draws the text top-left.
        Select Case TextAlign
            Case ContentAlignment.MiddleCenter
                txtFlag = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
        End Select
        TextRenderer.DrawText(e.Graphics, Text, Font, bgrRect, ForeColor, txtFlag)

        'BORDER
        bgrRect.Width = bgrRect.Width - 1
        ' The border rectangle is shrunk by 1 pixel so that DrawRectangle's right and bottom edges
        ' fall inside the client area.
        bgrRect.Height = bgrRect.Height - 1
        If FlatAppearance.BorderSize > 0 Then
            e.Graphics.DrawRectangle(New Pen(FlatAppearance.BorderColor, FlatAppearance.BorderSize), bgrRect)
        End If

        If Name = "CB_std_GC_OnOff" Then
            'Ellipse
            Dim ellipseRectangle As New Rectangle(3, 3, 15, 15)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            With e.Graphics
                ' A 15-pixel status dot at (3, 3), green while
                ' G_GC_Presets_Potential_not_up_to_Date is True and orange otherwise.
                .FillEllipse(IIf(G_GC_Presets_Potential_not_up_to_Date, Brushes.Green, Brushes.Orange), ellipseRectangle)
            End With
        End If
    End Sub

    Public Sub Set_Color()
        With Me
            Dim temp As String = Me.Name
            ' Outside dark mode the control keeps whatever colours it already has; nothing here
            ' resets them.
            If A_Colors.Is_Dark_Mode Then
                If .Enabled Then
                    .BackColor = _My_UnChecked_BackColor
                    .FlatAppearance.CheckedBackColor = _My_Checked_BackColor

                    If .Checked Then
                        .ForeColor = _My_Checked_ForeColor
                        .FlatAppearance.BorderColor = _My_Checked_BorderColor
                        ' Hover and pressed colours come from the state's back colour through
                        ' Get_Color_with_Adder, with factors 1.3 for hover and 1.15 for pressed.
                        .FlatAppearance.MouseOverBackColor = A_Colors.Get_Color_with_Adder(1.3, _My_Checked_BackColor)
                        .FlatAppearance.MouseDownBackColor = A_Colors.Get_Color_with_Adder(1.15, _My_Checked_BackColor)
                    Else
                        .ForeColor = _My_UnChecked_ForeColor
                        .FlatAppearance.BorderColor = _My_UnChecked_BorderColor
                        .FlatAppearance.MouseOverBackColor = A_Colors.Get_Color_with_Adder(1.3, _My_UnChecked_BackColor)
                        .FlatAppearance.MouseDownBackColor = A_Colors.Get_Color_with_Adder(1.15, _My_UnChecked_BackColor)
                    End If
                Else
                    ' A disabled box always gets the disabled-unchecked back colour as BackColor;
                    ' the checked variant reaches OnPaint through FlatAppearance.CheckedBackColor.
                    .BackColor = _My_Disabled_Unchecked_BackColor
                    .FlatAppearance.CheckedBackColor = _My_Disabled_Checked_BackColor
                    If .Checked Then
                        .ForeColor = _My_Disabled_Checked_ForeColor

                        .FlatAppearance.BorderColor = _My_Disabled_Checked_BorderColor
                        .FlatAppearance.MouseOverBackColor = A_Colors.Get_Color_with_Adder(1.3, _My_Disabled_Checked_BackColor)
                        .FlatAppearance.MouseDownBackColor = A_Colors.Get_Color_with_Adder(1.15, _My_Disabled_Checked_BackColor)
                    Else
                        .ForeColor = _My_Disabled_Unchecked_ForeColor
                        .FlatAppearance.BorderColor = _My_Disabled_Unchecked_BorderColor

                        .FlatAppearance.MouseOverBackColor = A_Colors.Get_Color_with_Adder(1.3, _My_Disabled_Unchecked_BackColor)
                        .FlatAppearance.MouseDownBackColor = A_Colors.Get_Color_with_Adder(1.15, _My_Disabled_Unchecked_BackColor)
                    End If
                End If
            End If
        End With
    End Sub

    Protected Overrides Sub OnCheckedChanged(e As EventArgs)
        ' The base OnCheckedChanged is not called, so CheckedChanged handlers attached to this
        ' control are not raised; only the recolouring runs.
        Set_Color()
    End Sub

    Private Sub MyCheckBox_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        Set_Color()
    End Sub
End Class

Public Class MyRadioButton_cross : Inherits RadioButton

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The whole control is repainted from the parent's colours on every paint, so the radio
        ' button has no back colour of its own.
        e.Graphics.Clear(Parent.BackColor)
        Dim rec As Rectangle = ClientRectangle
        e.Graphics.FillEllipse(New SolidBrush(Parent.BackColor), rec)

        rec.X = rec.X + 20              'Text
        ' The text starts 20 pixels in, to the right of the 15-pixel circle drawn below.
        TextRenderer.DrawText(e.Graphics, Text, Font, rec, CType(IIf(Enabled, Parent.ForeColor, A_Colors.Dark_100), Color), TextFormatFlags.Left)

        rec = ClientRectangle
        rec.Width = 15
        rec.Height = 15

        ' The hover test covers only the 15 by 15 circle, not the text, and picks Dark_100 over
        ' Dark_70 while the cursor is on it.
        Dim tmp As Boolean = rec.Contains(PointToClient(MousePosition))
        Dim nFromColor As Color = IIf(tmp, A_Colors.Dark_100, A_Colors.Dark_70)

        e.Graphics.FillEllipse(New SolidBrush(nFromColor), rec)

        Dim rectanglePen As New Pen(Parent.ForeColor, 2.0F)
        ' Inset by 4 on each side, the checked dot is 7 by 7 and centred in the 15-pixel circle.
        rec.X += 4
        rec.Y += 4
        rec.Width -= 8
        rec.Height -= 8

        If Checked Then
            Dim rectangleBrush As New SolidBrush(Parent.ForeColor)
            If Not Enabled Then
                rectangleBrush = New SolidBrush(A_Colors.Dark_100)
            End If
            e.Graphics.FillEllipse(rectangleBrush, rec)
        End If
    End Sub

End Class
