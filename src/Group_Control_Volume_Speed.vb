''' <summary>
''' Holds and edits a per-preset fading time in whole seconds, shown as one large digit under a
''' "Sec" label. The digit can be typed (one digit character) or stepped through MyMouseWheel,
''' clamped to 0–9, while the control's own mouse wheel and its plus and minus buttons change the
''' font size instead. On broadcast commands it stores the digit into Volume_Speed for the current
''' preset, restores it and sets G_Volume_Speed_ms on load, and hands itself out through G_Object so
''' other controls can read Volume_Speed. Size_Changed re-measures the digit after each font or text
''' change and resizes the whole control to fit it.
''' </summary>
Public Class Group_Control_Volume_Speed
    Inherits Group_Control_Base
    ''' <summary>
    ''' Characters accepted by TB_KeyPress when typing into the speed box.
    ''' </summary>
    Const Vorgabe As String = "1234567890"
    Friend WithEvents L_Volume_Speed As TextBox
    Private L_Unit As Label
    ''' <summary>
    ''' Slots 0 to 20, indexed by the 1-based preset number; slot 0 is read when no preset is
    ''' active.
    ''' </summary>
    Public Volume_Speed(20) As Single
    Public Label_Text_before_Load As String = "1"
    Public Size_before_Load As Integer = 20
    Private Wheel_Value As Integer

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try

            Volumina_ID = Volumina_ID_e.Fading_Speed

            Min_Width = 155
            Min_Height = 40

            Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled


            L_Unit = New Label With {
           .Text = "Sec",
           .TextAlign = ContentAlignment.BottomLeft,
           .ForeColor = A_Colors.Dark_220_Button_Fore_Enabled,
           .BackColor = Me.BackColor,
           .BorderStyle = BorderStyle.None,
           .Cursor = Cursors.SizeNS,
           .AutoSize = True
           }
            Me.Controls.Add(L_Unit)

            ' MaxLength 1 together with the key filter limits input to a single digit, so the
            ' speed ranges from 0 to 9 seconds.
            L_Volume_Speed = New TextBox With {
           .Text = Label_Text_before_Load,
           .TextAlign = HorizontalAlignment.Center,
           .ForeColor = A_Colors.Dark_220_Button_Fore_Enabled,
           .BackColor = Me.BackColor,
           .BorderStyle = BorderStyle.None,
           .Multiline = False,
           .MaxLength = 1,
           .Cursor = Cursors.SizeNS
           }

            Me.Controls.Add(L_Volume_Speed)
            L_Volume_Speed.ForeColor = A_Colors.Dark_220_Button_Fore_Enabled

            Size_Type = Size_Type_e.horizontal
            Me.Cursor = Cursors.SizeNS
        Catch ex As Exception

        End Try

    End Sub

    Private Sub L_Volume_Speed_LostFocus(sender As Object, e As EventArgs) Handles L_Volume_Speed.LostFocus
        ' An empty box would make the later conversions to Single and Integer throw, so leaving
        ' focus turns "" into "0".
        If L_Volume_Speed.Text = "" Then L_Volume_Speed.Text = "0"
    End Sub


    Private Sub TB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles L_Volume_Speed.KeyPress

        ' Any key that is not a digit or backspace is swallowed, so it never reaches the text box.
        If Not Vorgabe.Contains(e.KeyChar) And e.KeyChar <> vbBack Then e.Handled = True

    End Sub

    Public Overrides Sub Execute_Controls_Command()

        MyBase.Execute_Controls_Command()

        Select Case G_Controls_Command
            Case G_Controls_Command_e.e_Handle_Protect
                Me.Enabled = Not G_Protected

            Case G_Controls_Command_e.e_Store_Preset
                ' The text is converted implicitly to Single and stored in the slot of the current
                ' preset.
                Volume_Speed(G_Group_Volumina_Nr) = L_Volume_Speed.Text
            Case G_Controls_Command_e.e_Load_Preset
                If G_Group_Volumina_Nr > 0 Then
                    L_Volume_Speed.Text = Volume_Speed(G_Group_Volumina_Nr)
                    ' Seconds are converted to milliseconds, so a stored 3 gives a
                    ' G_Volume_Speed_ms of 3000.
                    G_Volume_Speed_ms = Volume_Speed(G_Group_Volumina_Nr) * 1000
                End If

            Case G_Controls_Command_e.e_Handle_Mute_after_Click

            Case G_Controls_Command_e.e_Get_Volume_Speed_Object
                ' Answers a lookup request by publishing this instance, which gives others access
                ' to Volume_Speed.
                G_Object = Me
            Case G_Controls_Command_e.e_Something_Changed

            Case G_Controls_Command_e.e_Handle_Volume_after_Scroll
        End Select


    End Sub

    Public Overrides Sub GC_On_activated()

    End Sub

    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()
    End Sub
    Private Sub Calc_Font_Size()

        Dim FO As Font = L_Volume_Speed.Font

        Dim Old_Font As Font = FO
        ' The font size is Last_Font_Size × 10 in pixels, so the default range of 2–8 gives 20–80
        ' px digits.
        FO = New Font("Segoe UI", Last_Font_Size * 10, FontStyle.Regular, GraphicsUnit.Pixel)
        L_Volume_Speed.Font = FO
        ' The text box starts out sharing its parent's Font object, which must not be disposed
        ' while the parent still uses it.
        If Old_Font IsNot Me.Font Then Old_Font.Dispose()

    End Sub

    Private Sub Wheel(ByVal val As Integer)

        ' Only the direction counts, so a wheel delta of ±120 steps the size by one.
        Dim M_wheel As Integer = Math.Sign(val)
        ' Keeps Last_Font_Size within 2..8: at 2 a downward step is ignored, and at 8 an upward
        ' step is ignored.
        If (Last_Font_Size > 2 Or M_wheel > 0) And (Last_Font_Size < 8 Or M_wheel < 0) Then
            Last_Font_Size = Last_Font_Size + M_wheel
            Size_Changed(Me.Size)
        End If

        ' The plus and minus buttons are greyed out at the matching limit.
        B_Minus.Enabled = Not Last_Font_Size = 2
        B_Plus.Enabled = Not Last_Font_Size = 8

    End Sub

    Private Sub Me_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        Wheel(e.Delta)
    End Sub

    Public Overrides Sub MyMouseWheel(Direction As Integer)

        Dim T As Integer = L_Volume_Speed.Text
        T += Direction

        ' Clamps to one digit, for example text "9" with Direction +1 gives 10, which is reset to
        ' 9.
        If T < 0 Then T = 0
        If T > 9 Then T = 9
        L_Volume_Speed.Text = T
        ' Flags the group presets as modified, naming this control as the source of the change.
        W_Group_Control_Presets.Set_G_Modified_Group_Volumina(True, Me)

    End Sub

    Private Sub PB_Move_MouseDown(sender As Object, e As MouseEventArgs) Handles L_Volume_Speed.MouseWheel

    End Sub

    Private Sub L_User_Label_KeyDown(sender As Object, e As KeyEventArgs) Handles L_Volume_Speed.KeyDown

    End Sub

    Private Sub L_User_Label_KeyPress(sender As Object, e As KeyPressEventArgs) Handles L_Volume_Speed.KeyPress

    End Sub

    Private Sub L_User_Label_KeyUp(sender As Object, e As KeyEventArgs) Handles L_Volume_Speed.KeyUp

    End Sub

    Private Sub L_Volume_Speed_Leave(sender As Object, e As EventArgs) Handles L_Volume_Speed.Leave
        ' Moves focus back to the control itself when the text box is left.
        Me.Focus()
    End Sub
    Private Sub L_Volume_Speed_TextChanged(sender As Object, e As EventArgs) Handles L_Volume_Speed.TextChanged
        ' The box width depends on the digit's width, so every text change triggers a new layout.
        Size_Changed(Me.Size)

    End Sub

    Public Overrides Sub Refresh_Group_Nr()
        MyBase.Refresh_Group_Nr()

    End Sub

    Private Sub B_View_MouseClick(sender As Object, e As MouseEventArgs) Handles B_View.MouseClick, B_Plus.MouseClick, B_Minus.MouseClick

        ' One handler serves all three buttons; clicks on B_View fall through both branches and do
        ' nothing.
        If sender Is B_Plus Then
            Wheel(+1)
        ElseIf sender Is B_Minus Then
            Wheel(-1)
        End If


    End Sub

    Public Overrides Sub Size_Changed(S As Size)

        Dim Temp As New Size

        Temp = S
        Calc_Font_Size()
        Dim Label_Size As Size = TextRenderer.MeasureText(L_Volume_Speed.Text, L_Volume_Speed.Font)
        Dim Num As Single = L_Volume_Speed.Font.Size / 3
        L_Volume_Speed.Top = 25
        L_Volume_Speed.Width = Label_Size.Width
        L_Volume_Speed.Height = Label_Size.Height
        ' Centres the digit horizontally, for example a width of 155 and a text width of 30 gives
        ' a Left of 62.
        L_Volume_Speed.Left = (S.Width - Label_Size.Width) / 2
        ' Places the unit label above and to the left of the digit, offset by a quarter of the
        ' font's pixel size (10 px at size 4).
        L_Unit.Location = New Point(A_Colors.Get_X(L_Volume_Speed) - Last_Font_Size * 10 / 4, A_Colors.Get_Y(L_Volume_Speed) - L_Unit.Height - Last_Font_Size * 10 / 4 + 4)
        L_Unit.Size = TextRenderer.MeasureText(L_Unit.Text, L_Unit.Font)

        L_Unit.BringToFront()
        Temp.Height = 25 + L_Volume_Speed.Height + 15
        ' Rounds the needed height down to a multiple of 10, for example 25 + 53 + 15 = 93 becomes
        ' 90.
        Temp.Height = Math.Truncate(Temp.Height / 10) * 10
        ' Resizes only when the size actually differs, which avoids a needless call to
        ' Set_Root_Size.
        If Me.Size <> Temp Then Set_Root_Size(Temp)

        If Me.Width < 105 Then
            L_Header = "Speed"
        ElseIf Me.Width < 180 Then
            L_Header = "Speed"
        Else
            L_Header = "Fading Speed"
        End If

        ' Passes Me.Size rather than S, so the base class sees any size just applied by
        ' Set_Root_Size.
        MyBase.Size_Changed(Me.Size)

    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        MyBase.OnPaint(e)


    End Sub

    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()
        Refresh_Group_Nr()
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        B_Minus_Visible = True
        ' The minus and plus buttons sit side by side at the top left, 25 px apart.
        B_Minus.Location = New Point(0, 0)
        B_Plus_Visible = True
        B_Plus.Location = New Point(25, 0)
        ' This header lasts only until the next Size_Changed, which sets it to "Speed" or "Fading
        ' Speed" by width.
        L_Header = "Fader Speed [Seconds]"
        L_Volume_Speed.BringToFront()
        ' Shows the stored speed for the current preset, and the text change also triggers a
        ' layout pass.
        L_Volume_Speed.Text = Volume_Speed(G_Group_Volumina_Nr)
        L_Group_Nr.Visible = False
        Exclude_Red_Frame = True
    End Sub

End Class
