' Draws a flat-style WinForms button itself, choosing one of several layouts in OnPaint from
' My_Style: a plain themed button, a gain readout with a phase marker, centred text, a delay bar,
' or a row of numbered filter slots. Colours come from the My_* properties. Set_Color pushes them
' into ForeColor, BackColor and FlatAppearance, but only while Is_Dark_Mode is set; otherwise
' Get_Special_Text_and_Rect_Colors picks fixed greys per pointer state. The mouse overrides keep
' the private state field as Normal, Hot or Pressed, and the painting code reads it. WndProc
' handles message &H20A itself and forwards the scaled result to RC1.UC_Overview1.B_MouseWheel_2.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles

Public Class MyButton
    Inherits Button

    ''' <summary>
    ''' Number of filter slots drawn in EQ style; slots are read as P_Class_Single_Filter(1) to
    ''' P_Class_Single_Filter(NrOfEQ), so the bound bank must hold at least this many.
    ''' </summary>
    Public NrOfEQ As Byte = 5

    Public Property Param_Visible() As Boolean
        Get
            Return _My_Visible
        End Get
        Set(ByVal value As Boolean)
            _My_Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Each member selects one branch of the Select Case in OnPaint; a member with no branch there
    ''' would leave the button unpainted.
    ''' </summary>
    Public Enum eMyButtonStyle
        MyDefault
        [Gain]
        [Standard]
        [EQ]
        Delay
    End Enum

    Public Property My_ForeColor As Color
        Get
            Return _My_ForeColor
        End Get
        Set(value As Color)
            ' Equal values return early, so Set_Color only runs on a real change.
            If _My_ForeColor = value Then Return
            _My_ForeColor = value
            Set_Color()

        End Set
    End Property

    Public Property My_BackColor As Color
        Get
            Return _My_BackColor
        End Get
        Set(value As Color)
            ' Unlike My_ForeColor, this setter does not call Set_Color, so a new value shows only
            ' after the next Set_Color call, such as a My_ForeColor or Enabled change.
            _My_BackColor = value
        End Set
    End Property

    Public Property My_BorderColor As Color
        Get
            Return _My_BorderColor
        End Get
        Set(value As Color)
            If _My_BorderColor = value Then Return
            _My_BorderColor = value
            ' Invalidate is needed because the MyDefault paint branch reads My_BorderColor
            ' directly for its border.
            Me.Invalidate()
        End Set
    End Property


    Public Property My_Disabled_ForeColor As Color
        Get
            Return _My_Disabled_ForeColor
        End Get
        Set(value As Color)
            _My_Disabled_ForeColor = value
        End Set
    End Property

    Public Property My_Disabled_BackColor As Color
        Get
            Return _My_Disabled_BackColor
        End Get
        Set(value As Color)
            _My_Disabled_BackColor = value
        End Set
    End Property

    Public Property My_Disabled_BorderColor As Color
        Get
            Return _My_Disabled_BorderColor
        End Get
        Set(value As Color)
            _My_Disabled_BorderColor = value
        End Set
    End Property

    Public Property My_Suppress_Wheel As Boolean
        Get
            Return _My_Suppress_Wheel
        End Get
        Set(value As Boolean)
            _My_Suppress_Wheel = value
        End Set
    End Property

    Public Property My_Check_PW As Boolean
        Get
            Return _My_Check_PW
        End Get
        Set(value As Boolean)
            _My_Check_PW = value
        End Set
    End Property


    Public Property My_Delay_Percent As Single
        Get
            Return _My_Delay_Percent
        End Get
        Set(value As Single)
            ' Holds a fraction of the width for the Delay bar, where 1 is full width; Refresh
            ' repaints at once instead of waiting for the next paint.
            _My_Delay_Percent = value
            Me.Refresh()
        End Set
    End Property


    ''' <summary>
    ''' Changing the style does not repaint; the new layout appears on the next paint.
    ''' </summary>
    Public Property My_Style As eMyButtonStyle
        Get
            Return _My_Style
        End Get
        Set(ByVal value As eMyButtonStyle)
            _My_Style = value
        End Set
    End Property

    Private _My_Style As eMyButtonStyle

    Public Property My_Text As String
        Get
            Return _My_Text
        End Get
        Set(ByVal value As String)
            ' A repeated value exits before Refresh, so repeated assignments cause no repaint.
            If _My_Text = value Then Exit Property
            _My_Text = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Filter banks read by the EQ style; if both are set, My_InputEQ is used and My_FilterAndEQ is
    ''' ignored.
    ''' </summary>
    Public Property My_FilterAndEQ As Class_PEQ_Bank = Nothing

    Public Property My_InputEQ As Class_PEQ_Bank = Nothing

    ''' <summary>
    ''' Supplies Phase___OnOff for the Gain style's "P" marker; when Nothing, the marker is not
    ''' drawn.
    ''' </summary>
    Public Property My_Channel As Class_Gain_Mute_Phase = Nothing


    Public Property My_Enabled As Boolean
        Get
            Return _My_Enabled
        End Get
        Set(value As Boolean)
            ' Returns early only when the value is unchanged and, in Use_Normal_Enabled mode, the
            ' base Enabled already matches; a mismatched base Enabled is thus resynced even for an
            ' equal value.
            If _My_Enabled = value AndAlso Not (_Use_Normal_Enabled AndAlso Me.Enabled <> value) Then Return
            If Me.Name.Contains("B_Add_M") Then
                Dim a As Integer = 1
            End If
            _My_Enabled = value
            ' Setting base Enabled raises OnEnabledChanged, which calls Set_Color, so both
            ' branches end up recolouring the button.
            If _Use_Normal_Enabled Then
                Me.Enabled = value
                Me.Refresh()
            Else
                Set_Color()
            End If
        End Set
    End Property

    Private _My_Visible As Boolean = True

    Private _My_Enabled As Boolean

    Private _My_Text As String

    Public Property MySpecialBrush As Brush
        Get
            Return _MySpecialBrush
        End Get
        Set(value As Brush)
            _MySpecialBrush = value
        End Set
    End Property

    Private _MySpecialTextColor As New Color

    Public Property MySpecialTextColor As Color
        Get
            Return _MySpecialTextColor
        End Get
        Set(value As Color)
            _MySpecialTextColor = value
        End Set
    End Property

    Private _MySpecialBrush As Brush = Brushes.OliveDrab

    Public Property MySpecialColor As Color
        Get
            Return _MySpecialColor
        End Get
        Set(value As Color)
            _MySpecialColor = value
        End Set
    End Property

    Private _MySpecialColor As Color = Color.OliveDrab

    Public Property MySpecialColorEQandP As Color
        Get
            Return _MySpecialColorEQandP
        End Get
        Set(value As Color)
            _MySpecialColorEQandP = value
        End Set
    End Property

    Private _MySpecialColorEQandP As Color = Color.OliveDrab

    Private _My_Suppress_Wheel As Boolean

    Private _My_Delay_Percent As Single

    Private _My_Check_PW As Boolean

    ''' <summary>
    ''' Default palette used until the My_* colour properties are assigned.
    ''' </summary>
    Private _My_ForeColor As Color = Dark_220_Button_Fore_Enabled
    Private _My_BackColor As Color = Dark_70
    Private _My_BorderColor As Color = Dark_169_BorderColor

    Private _My_Disabled_ForeColor As Color = Dark_150_Button_Fore_Disabled
    Private _My_Disabled_BackColor As Color = Dark_59_Button_Back_Enabled_Mouse_Over
    Private _My_Disabled_BorderColor As Color = Dark_80

    ''' <summary>
    ''' When True, My_Enabled also drives the base Enabled property; when False, it changes only
    ''' colours and the button keeps receiving input.
    ''' </summary>
    Public Property Use_Normal_Enabled As Boolean
        Get
            Return _Use_Normal_Enabled
        End Get
        Set(value As Boolean)
            _Use_Normal_Enabled = value
        End Set
    End Property

    Private _Use_Normal_Enabled As Boolean

#Region "Button Color"

    Public Overrides Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)

            If MyBase.ForeColor <> value Then
                If Me.Name = "B_Add_Member" Then

                    Dim xx As Integer = 1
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
            If MyBase.BackColor = value Then Return
            If Me.Name = "B_Type" And value.R <> 37 Then
                Dim s As String = Me.Parent.Name
                Dim xx As Integer = 1
            End If
            MyBase.BackColor = value

        End Set
    End Property

#End Region

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Returning False tells the framework not to show keyboard focus cues for this button.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowFocusCues As Boolean
        Get
            Return False
        End Get

    End Property

    Private NormalTextColor As Color

    ''' <summary>
    ''' Fills the shared fields Color_Back and Color_Text_Fore for the Gain, Standard and EQ paint
    ''' branches, so it must run before they fill or draw text. Dark mode takes the back colour from
    ''' BackColor or FlatAppearance according to state; light mode uses fixed grey brushes.
    ''' </summary>
    Private Sub Get_Special_Text_and_Rect_Colors(Optional ByVal OnOff As Boolean = False)

        Dim s As String
        s = Me.Name

        If Is_Dark_Mode Then

            'For Input...DSP...Ausgabe....
            'Bei Dark-Mode
            If Me.state = Windows.Forms.VisualStyles.PushButtonState.Normal Then
                ' Dark_Back_Brush is one brush per button whose colour is rewritten here, so no
                ' new brush is allocated on each paint.
                Dark_Back_Brush.Color = Me.BackColor
                Color_Back = Dark_Back_Brush
            ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Hot Then
                Dark_Back_Brush.Color = Me.FlatAppearance.MouseOverBackColor
                Color_Back = Dark_Back_Brush

            ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Pressed Then
                Dark_Back_Brush.Color = Me.FlatAppearance.MouseDownBackColor
                Color_Back = Dark_Back_Brush
            End If
            ' IIf evaluates both arguments and returns Object; the result is converted back to
            ' Color on assignment.
            Color_Text_Fore = IIf(_My_Enabled, _My_ForeColor, _My_Disabled_ForeColor)
        Else

            'Bei Bright-Mode, EQ_Buttons

            EQ_Back_Brush.Color = A_Colors.Get_Color_with_Factor(0.8, _MySpecialColorEQandP)
            Dim g_ As Brush = EQ_Back_Brush

            ' With OnOff False, enabled buttons get grey backs and white text, and disabled ones
            ' get white or silver backs with DimGray text; with OnOff True, enabled buttons get
            ' the EQ_Back_Brush tint.
            If OnOff = False Then

                If Me.state = Windows.Forms.VisualStyles.PushButtonState.Normal Then
                    Color_Back = IIf(_My_Enabled, Brushes.DarkGray, Brushes.White)

                    Color_Text_Fore = IIf(_My_Enabled, Color.White, Color.DimGray)

                ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Hot Then
                    Color_Back = IIf(_My_Enabled, Brushes.Silver, Brushes.Silver)
                    Color_Text_Fore = IIf(_My_Enabled, Color.White, Color.DimGray)
                ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Pressed Then
                    Color_Back = IIf(_My_Enabled, Brushes.LightGray, Brushes.LightGray)
                    Color_Text_Fore = IIf(_My_Enabled, Color.White, Color.DimGray)
                End If
            Else
                If Me.state = Windows.Forms.VisualStyles.PushButtonState.Normal Then
                    Color_Back = IIf(_My_Enabled, g_, Brushes.DarkGray)
                    Color_Text_Fore = IIf(_My_Enabled, Color.White, Color.White)
                ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Hot Then
                    Color_Back = IIf(_My_Enabled, g_, Brushes.Gray)
                    Color_Text_Fore = IIf(_My_Enabled, Color.White, Color.White)
                ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Pressed Then
                    Color_Back = IIf(_My_Enabled, g_, Brushes.DarkGray)
                    Color_Text_Fore = IIf(_My_Enabled, Color.White, Color.White)
                End If

            End If

        End If

    End Sub

    Dim MyOnPaint_ongoing As Boolean

    ''' <summary>
    ''' Only the mouse overrides change this; OnMouseUp leaves it as Pressed, so after a click the
    ''' button keeps its pressed colours until the pointer leaves.
    ''' </summary>
    Private state As Windows.Forms.VisualStyles.PushButtonState = Windows.Forms.VisualStyles.PushButtonState.Normal

    Private Sub MyOnPaint(e As PaintEventArgs)

        If Is_Dark_Mode Then

            NormalTextColor = Dark_220_Button_Fore_Enabled

            Dim rec As Rectangle = New Rectangle(0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
            Dim MyFillColor As Color = Me.BackColor

            Dim My_Line_Width As Single
            If -_My_Enabled And 3 Then
                My_Line_Width = 3.0
            Else
                My_Line_Width = 1.0
            End If

            e.Graphics.Clear(MyFillColor)
        Else

            If MyOnPaint_ongoing Then Exit Sub


            MyOnPaint_ongoing = True


            Dim Color_Back As Color

            Dim rec_Control As New Rectangle(0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)

            Dim My_Line_Width As Single

            Dim s As String = Me.Name

            If s.Contains("B_LPF_Ch_01") Then
                Dim a As Integer = 2

            End If

            If Me.state = Windows.Forms.VisualStyles.PushButtonState.Normal Then
                Color_Back = IIf(_My_Enabled, MySpecialColor, Color.White)
            ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Hot Then
                Color_Back = IIf(_My_Enabled, Color.Silver, Color.Silver)
            ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Pressed Then
                Color_Back = IIf(_My_Enabled, Color.LightGray, Color.LightGray)
            End If


            If Me.state = Windows.Forms.VisualStyles.PushButtonState.Normal Then
                NormalTextColor = IIf(_My_Enabled, Color.White, Color.DimGray)
            ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Hot Then
                NormalTextColor = IIf(_My_Enabled, Color.White, Color.DimGray)
            ElseIf Me.state = Windows.Forms.VisualStyles.PushButtonState.Pressed Then
                NormalTextColor = IIf(_My_Enabled, Color.White, Color.DimGray)
            End If

            If _MySpecialTextColor.Name <> "0" Then
                NormalTextColor = _MySpecialTextColor
            End If

            If -_My_Enabled And 3 Then
                My_Line_Width = 3.0
            Else
                My_Line_Width = 1.0
            End If


            e.Graphics.Clear(Color_Back)

            e.Graphics.DrawRectangle(New Pen(Me.FlatAppearance.BorderColor, My_Line_Width), rec_Control)

            MyOnPaint_ongoing = False
        End If
    End Sub
    ''' <summary>
    ''' Fields shared between Get_Special_Text_and_Rect_Colors and OnPaint; Color_Back and
    ''' Color_Text_Fore keep their values from the last call.
    ''' </summary>
    Dim Color_Back As Brush
    Dim Dark_Back_Brush As New SolidBrush(Color.Empty)
    Dim EQ_Back_Brush As New SolidBrush(Color.Empty)
    Dim Color_Text_Fore As Color
    Dim Color_Text_Back As Brush


    ''' <summary>
    ''' Replaces base painting entirely, since MyBase.OnPaint is never called; every style except
    ''' MyDefault clears Me.Text and draws _My_Text itself.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        ' The size of My_Text in the current font, used to centre the text in the Standard and
        ' Delay styles.
        Dim KanzName As Size = TextRenderer.MeasureText(My_Text, Me.Font)
        Dim rec As Rectangle
        Dim P As Point

        Dim x_rel As Integer
        Dim y_rel As Integer

        Dim s As String = Me.Name

        If s.Contains("B_Delay_In_01") Then
            Dim sasas As Integer = 1
        End If

        Select Case _My_Style
            Case eMyButtonStyle.Gain
                Me.Text = ""
                Get_Special_Text_and_Rect_Colors(False)
                e.Graphics.FillRectangle(Color_Back, Me.ClientRectangle)

                ' The marker box is 13 wide from X 4, so the gain box starts at 4 + 13 + 2 + 3 =
                ' 22; without a channel, rec is still all zeros, so the gain box starts at 0 + 0 +
                ' 2 + 3 = 5.
                y_rel = 6
                If Not IsNothing(My_Channel) Then
                    rec.X = 4
                    rec.Y = y_rel
                    rec.Height = 15
                    rec.Width = 13
                    P.X = rec.X
                    P.Y = rec.Y
                    Using Phase_Brush As New SolidBrush(Dark_Header_Color_DarkBlue)
                        ' The phase brush is disposed at End Using, after FillRectangle has used
                        ' it.
                        Color_Text_Back = IIf(My_Channel.Phase___OnOff, Phase_Brush, Color_Back)
                        e.Graphics.FillRectangle(Color_Text_Back, rec)
                    End Using
                    TextRenderer.DrawText(e.Graphics, "P", Me.Font, P, IIf(My_Channel.Phase___OnOff, Color.White, ForeColor))
                End If

                rec.X += rec.Width + 2
                rec.X += 3
                rec.Width = 49
                rec.Y = y_rel
                rec.Height = 15
                P.X = rec.X
                P.Y = rec.Y
                ' Any text other than exactly "0 dB" gets an OliveDrab highlight; the text is
                ' right-aligned in the 49-pixel box.
                If _My_Text <> "0 dB" Then
                    e.Graphics.FillRectangle(Brushes.OliveDrab, rec)
                End If
                TextRenderer.DrawText(e.Graphics, _My_Text, Me.Font, rec, _My_ForeColor, TextFormatFlags.Right)

            ' Colours come from the live pointer position and button state at paint time rather
            ' than from the state field, so this style follows FlatAppearance's hover and pressed
            ' colours.
            Case eMyButtonStyle.MyDefault
                If Me.Name.Contains("B_Add_Control") Then
                    Dim xx As Integer = 1
                End If

                Dim rec_Client As Rectangle = Me.ClientRectangle
                Dim Mouse_Over As Boolean = Me.ClientRectangle.Contains(Me.PointToClient(Control.MousePosition))
                Dim Fill_Color As Color = Me.BackColor

                If Control.MouseButtons = MouseButtons.Left And Mouse_Over Then
                    Fill_Color = Me.FlatAppearance.MouseDownBackColor
                ElseIf Mouse_Over Then
                    Fill_Color = Me.FlatAppearance.MouseOverBackColor
                End If

                ' For a translucent fill, the parent's back colour is painted first, so the fill
                ' blends over the parent's colour rather than over leftover pixels.
                If Fill_Color.A <> 255 Then
                    Using Parent_Brush As New SolidBrush(Me.Parent.BackColor)
                        e.Graphics.FillRectangle(Parent_Brush, rec_Client)
                    End Using
                End If
                Using Fill_Brush As New SolidBrush(Fill_Color)
                    e.Graphics.FillRectangle(Fill_Brush, rec_Client)
                End Using

                ' Only MiddleCenter sets flags; any other TextAlign leaves Text_Flags at zero,
                ' which TextRenderer treats as top-left.
                Dim Text_Flags As TextFormatFlags
                Select Case Me.TextAlign
                    Case Drawing.ContentAlignment.MiddleCenter
                        Text_Flags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                End Select
                TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, rec_Client, ForeColor, Text_Flags)

                ' The border follows base Enabled or _My_Enabled in the same way Set_Color chooses
                ' colours.
                Dim st As Boolean = IIf(_Use_Normal_Enabled, Me.Enabled, _My_Enabled)
                Dim Border_Color As Color = IIf(st, My_BorderColor, My_Disabled_BorderColor)
                Using Border_Pen As New Pen(Border_Color, Me.FlatAppearance.BorderSize)
                    ' DrawRectangle covers width + 1 by height + 1 pixels, so shrinking by one
                    ' keeps the right and bottom edges inside the client area.
                    rec_Client.Width -= 1
                    rec_Client.Height -= 1
                    If Me.FlatAppearance.BorderSize > 0 Then
                        e.Graphics.DrawRectangle(Border_Pen, rec_Client)
                    End If
                End Using

            Case eMyButtonStyle.Standard
                Me.Text = ""
                Get_Special_Text_and_Rect_Colors(False)
                e.Graphics.FillRectangle(Color_Back, Me.ClientRectangle)

                Dim MouseOver_Color As Color = Me.FlatAppearance.MouseOverBackColor
                Dim MouseDown_Color As Color = Me.FlatAppearance.MouseDownBackColor
                Dim Control_Fore_Color As Color = ForeColor
                Dim Control_Back_Color As Color = BackColor

                ' Centres the text; for Width 80 and a text width of 31, (80 - 31) / 2 = 24.5, and
                ' CInt rounds to the even value 24.
                P.X = CInt((Me.Width - KanzName.Width) / 2)
                P.Y = CInt((Me.Height - KanzName.Height) / 2)
                TextRenderer.DrawText(e.Graphics, _My_Text, Me.Font, P, ForeColor)

            ' Fills like MyDefault, then draws a 3-pixel bar along the bottom whose length shows
            ' My_Delay_Percent.
            Case eMyButtonStyle.Delay
                Me.Text = ""

                Dim rec_Delay As Rectangle = Me.ClientRectangle
                Dim Mouse_Over_Delay As Boolean = Me.ClientRectangle.Contains(Me.PointToClient(Control.MousePosition))
                Dim Fill_Color_Delay As Color = Me.BackColor

                If Control.MouseButtons = MouseButtons.Left And Mouse_Over_Delay Then
                    Fill_Color_Delay = Me.FlatAppearance.MouseDownBackColor
                ElseIf Mouse_Over_Delay Then
                    Fill_Color_Delay = Me.FlatAppearance.MouseOverBackColor
                End If

                If Fill_Color_Delay.A <> 255 Then
                    e.Graphics.FillRectangle(New SolidBrush(Me.Parent.BackColor), rec_Delay)
                End If
                e.Graphics.FillRectangle(New SolidBrush(Fill_Color_Delay), rec_Delay)

                P.X = CInt((Me.Width - KanzName.Width) / 2)
                P.Y = CInt((Me.Height - KanzName.Height) / 2)
                TextRenderer.DrawText(e.Graphics, _My_Text, Me.Font, P, ForeColor)

                rec.X = 1
                rec.Y = Me.Height - 3 - 1
                ' For Width 62 and 0.5, the bar is CInt(60 * 0.5) = 30 pixels; values above 1 draw
                ' red and reach past the right edge.
                rec.Width = CInt((Me.Width - 2) * _My_Delay_Percent)
                rec.Height = 3
                If _My_Delay_Percent > 1 Then
                    e.Graphics.FillRectangle(Brushes.Red, rec)
                Else
                    e.Graphics.FillRectangle(New SolidBrush(MySpecialColorEQandP), rec)
                End If

            ' Draws NrOfEQ numbered slots; a slot is filled with the tinted EQ brush when its
            ' filter's Filter_OnOff is set, and with the plain back brush otherwise.
            Case eMyButtonStyle.EQ
                Me.Text = ""
                Get_Special_Text_and_Rect_Colors(False)
                EQ_Back_Brush.Color = A_Colors.Get_Color_with_Factor(0.8, _MySpecialColorEQandP)
                Dim EQ_Brush As Brush = EQ_Back_Brush
                e.Graphics.FillRectangle(Color_Back, Me.ClientRectangle)

                If Not IsNothing(My_InputEQ) Or Not IsNothing(My_FilterAndEQ) Then
                    Dim Filter_On As Boolean
                    For i As Integer = 1 To NrOfEQ
                        If Not IsNothing(My_InputEQ) Then
                            Filter_On = My_InputEQ.P_Class_Single_Filter(i).Filter_OnOff
                        ElseIf Not IsNothing(My_FilterAndEQ) Then
                            Filter_On = My_FilterAndEQ.P_Class_Single_Filter(i).Filter_OnOff
                        End If

                        Color_Text_Back = IIf(Filter_On, EQ_Brush, Color_Back)

                        ' Slots are 10 pixels apart: for i = 3, x_rel = 25, so the box runs from X
                        ' 26 to 35 and the label is drawn at X 25.
                        x_rel = 5 + (i - 1) * 10
                        y_rel = 6
                        rec.X = x_rel + 1
                        rec.Y = y_rel
                        rec.Width = 10
                        rec.Height = 15
                        e.Graphics.FillRectangle(Color_Text_Back, rec)

                        P.X = x_rel
                        P.Y = y_rel
                        ' Chr(48 + i) gives the digits "1" to "9"; with NrOfEQ above 9, the labels
                        ' continue with the next ASCII characters.
                        TextRenderer.DrawText(e.Graphics, CStr(Chr(48 + i)), Me.Font, P, Color_Text_Fore)
                    Next
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The base handler runs before state changes, so events raised from it still see the previous
    ''' state.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        state = PushButtonState.Pressed

    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        state = PushButtonState.Hot
    End Sub

    ''' <summary>
    ''' Also called from OnMouseMove when a pressed pointer is dragged outside, which returns the
    ''' state to Normal.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        state = PushButtonState.Normal

    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)

    End Sub

    ''' <summary>
    ''' While the left button is held, leaving the client area drops a Pressed state to Normal, and
    ''' re-entering turns Normal back into Pressed and repaints.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)

        MyBase.OnMouseMove(e)
        If (e.Button And MouseButtons.Left) = MouseButtons.Left And Not Me.ClientRectangle.Contains(e.Location) And Me.state = PushButtonState.Pressed Then
            OnMouseLeave(e)
        ElseIf (e.Button And MouseButtons.Left) = MouseButtons.Left And Me.ClientRectangle.Contains(e.Location) And Me.state = PushButtonState.Normal Then
            Me.state = PushButtonState.Pressed
            Me.Invalidate()
        End If
    End Sub


    ''' <summary>
    ''' Running total of small scroll amounts between forwarded steps in WndProc.
    ''' </summary>
    Dim cnt As Integer
    ''' <summary>
    ''' Message &amp;H20A is handled here and never passed to MyBase.WndProc, even when
    ''' My_Suppress_Wheel is True; every other message goes to the base.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        Select Case m.Msg
            Case &H20A
                If _My_Suppress_Wheel = False Then
                    ' Shifting left 32 and then arithmetically right 48 keeps the upper 16 bits of
                    ' WParam's low 32 bits, with the sign extended: for &HFF880000 the result is
                    ' -120.
                    Dim tmp As Integer = CInt((m.WParam.ToInt64 << 32) >> 48)
                    tmp = tmp * G_Scroll_Direction
                    ' A magnitude of exactly &H78 (120) forwards one step at once with its sign,
                    ' for example -1 for -120.
                    If Math.Abs(tmp) = &H78 Then
                        RC1.UC_Overview1.B_MouseWheel_2(Me, Math.Sign(tmp))
                    Else
                        ' Other amounts accumulate: three messages of 4 give cnt = 12, which is
                        ' above 10, so cnt resets and one step is forwarded with the sign of the
                        ' last message.
                        cnt += tmp
                        If Math.Abs(cnt) > 10 Then
                            cnt = 0
                            RC1.UC_Overview1.B_MouseWheel_2(Me, Math.Sign(tmp))
                        End If
                    End If
                End If

            Case Else
                MyBase.WndProc(m)
        End Select

    End Sub

    ''' <summary>
    ''' Applies the enabled or disabled palette to the base colour properties and FlatAppearance;
    ''' outside dark mode it changes nothing.
    ''' </summary>
    Public Sub Set_Color()


        Dim My_Button As MyButton = Me
        With My_Button

            Dim s As String = Me.Name
            ' Enabled state comes from base Enabled in Use_Normal_Enabled mode and from
            ' _My_Enabled otherwise.
            Dim st As Boolean = IIf(_Use_Normal_Enabled, Me.Enabled, _My_Enabled)

            If s.Contains("B_Type") Then
                Dim x As Integer = 1
            End If

            If Is_Dark_Mode Then

                If st Then
                    .ForeColor = _My_ForeColor

                    .BackColor = _My_BackColor

                    ' Hover and pressed colours are derived from the back colour with
                    ' Get_Color_with_Adder, using 1.4 for hover and 0.7 for pressed.
                    .FlatAppearance.MouseOverBackColor = Get_Color_with_Adder(1.4, _My_BackColor)
                    .FlatAppearance.MouseDownBackColor = Get_Color_with_Adder(0.7, _My_BackColor)

                    .FlatAppearance.BorderColor = ._My_BorderColor 'set immer zu späterem Zeitpunkt!!!
                Else
                    .ForeColor = _My_Disabled_ForeColor
                    .BackColor = _My_Disabled_BackColor
                    .FlatAppearance.MouseOverBackColor = _My_Disabled_BackColor
                    .FlatAppearance.MouseDownBackColor = _My_Disabled_BackColor
                    .FlatAppearance.BorderColor = ._My_Disabled_BorderColor

                End If

            End If


        End With

    End Sub
    ''' <summary>
    ''' Any change to base Enabled, including through My_Enabled, recolours the button.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        Set_Color()
    End Sub

    ''' <summary>
    ''' The Handles clause runs this when base OnMouseEnter raises MouseEnter, which happens before
    ''' OnMouseEnter sets state to Hot.
    ''' </summary>
    Private Sub MyButton_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        Print_Object_Parameter(Me)

    End Sub

    Private Sub MyButton_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub


End Class
