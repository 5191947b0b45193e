''' <summary>
''' Shows a free-text or group-name caption inside a group control, using a borderless multiline
''' TextBox whose font steps between sizes 2 and 8 with the plus and minus buttons. Any change to
''' the text or the font runs Size_Changed. Size_Changed rebuilds the font, measures the text,
''' places the box and resizes the control through Set_Root_Size, then hands over to the base class.
''' Me_Load copies Type_of_Label, Label_Text_before_Load and Size_before_Load into the live state,
''' so those fields must be set before it runs. In group mode the box is read-only and its text
''' comes from the group list row for Group_Nr.
''' </summary>
Public Class Group_Control_User_Label
    Inherits Group_Control_Base

    Public Enum e_Type_of_Label
        User_label
        Group_Label
    End Enum

    Public Type_of_Label As e_Type_of_Label = e_Type_of_Label.User_label
    Friend WithEvents L_User_Label As TextBox
    Public Label_Text_before_Load As String
    ''' <summary>
    ''' Font step that Me_Load restores into Last_Font_Size; Size_Changed writes the current step
    ''' back here, so it follows the live size.
    ''' </summary>
    Public Size_before_Load As Integer = 2
    ''' <summary>
    ''' Font last built by Calc_Font_Size, kept so it can be disposed when a new one replaces it.
    ''' </summary>
    Private Created_Font As Font

    Public Overrides Sub Execute_Controls_Command()
        MyBase.Execute_Controls_Command()
    End Sub

    Public Overrides Sub GC_On_activated()
    End Sub
    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()

    End Sub
    Private Sub Calc_Font_Size()
        Dim L_Font As Font = L_User_Label.Font
        ' Pixel height is the size step times ten, so step 3 gives a 30 px font.
        L_Font = New System.Drawing.Font("Segoe UI", Last_Font_Size * 10, FontStyle.Regular, GraphicsUnit.Pixel)
        L_User_Label.Font = L_Font
        ' The new font is attached before the old one is disposed, so the TextBox never holds a
        ' disposed font.
        If Created_Font IsNot Nothing Then Created_Font.Dispose()
        Created_Font = L_Font

    End Sub
    Private Sub Wheel(val As Integer)
        Dim wert As Integer = Math.Sign(val)

        ' Only the sign of the value counts, so each call moves one step. The guard blocks going
        ' below 2 or above 8: at step 2 a call with -1 changes nothing, but the buttons are still
        ' refreshed.
        If (Last_Font_Size > 2 Or wert > 0) And (Last_Font_Size < 8 Or wert < 0) Then

            Last_Font_Size = Last_Font_Size + wert
            Size_Changed(Me.Size)
        End If
        ' Each button is disabled at its end of the range.
        B_Minus.Enabled = Not Convert.ToBoolean(Last_Font_Size = 2)
        B_Plus.Enabled = Not Convert.ToBoolean(Last_Font_Size = 8)
    End Sub

    Private Sub Me_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel

    End Sub

    Private Sub PB_Move_MouseDown(sender As Object, e As MouseEventArgs) Handles L_User_Label.MouseWheel

    End Sub

    Private Sub L_User_Label_KeyDown(sender As Object, e As KeyEventArgs) Handles L_User_Label.KeyDown

    End Sub

    Private Sub L_User_Label_KeyPress(sender As Object, e As KeyPressEventArgs) Handles L_User_Label.KeyPress
    End Sub

    Private Sub L_User_Label_MouseClick(sender As Object, e As MouseEventArgs) Handles L_User_Label.MouseClick
        Call_Control_Group_Link()
    End Sub

    Private Sub L_User_Label_KeyUp(sender As Object, e As KeyEventArgs) Handles L_User_Label.KeyUp
        If Type_of_Label = e_Type_of_Label.User_label Then
            ' An emptied user label is refilled with placeholder text, which is selected so the
            ' next keystroke replaces it.
            If L_User_Label.Text = "" Then

                L_User_Label.Text = "- your text -"
                L_User_Label.SelectAll()
            End If

        End If
    End Sub

    Private Sub L_User_Label_Leave(sender As Object, e As EventArgs) Handles L_User_Label.Leave

    End Sub

    Private Sub L_User_Label_TextChanged(sender As Object, e As EventArgs) Handles L_User_Label.TextChanged
        ' Every edit re-runs the layout, so the control grows or shrinks with the text.
        Size_Changed(Me.Size)
    End Sub

    Public Overrides Sub Refresh_Group_Nr()
        MyBase.Refresh_Group_Nr()
        If Type_of_Label = e_Type_of_Label.Group_Label And (Not IsNothing(L_User_Label)) And Group_Nr > 0 Then
            ' Group_Nr counts from 1 and grid rows from 0; a Group_Nr of zero leaves the text
            ' unchanged.
            L_User_Label.Text = GC.DGV_Group_List.Rows(Group_Nr - 1).Cells("C_Group_Name").Value
        End If

    End Sub

    Private Sub B_View_MouseClick(sender As Object, e As MouseEventArgs) Handles B_View.MouseClick, B_Plus.MouseClick, B_Minus.MouseClick

        If sender Is B_Plus Then
            Wheel(1)
        ElseIf sender Is B_Minus Then
            Wheel(-1)
        End If

    End Sub

    Public Overrides Sub Size_Changed(S As Size)

        Dim New_Size As Size = S
        Size_before_Load = Last_Font_Size
        ' Empty text skips the layout, and only the base handler runs.
        If L_User_Label.Text <> "" Then
            Calc_Font_Size()
            Dim Text_Size As Size = TextRenderer.MeasureText(L_User_Label.Text, L_User_Label.Font)
            Dim btm As Single = L_User_Label.Font.Size
            Dim dy As Single = btm / 3
            ' Lifts the box by a third of the font size: a 30 px font gives dy 10 and Top 7.
            L_User_Label.Top = 17 - dy
            L_User_Label.Width = Text_Size.Width
            L_User_Label.Height = Text_Size.Height
            L_User_Label.Visible = True
            ' The extra 70 pixels keep a 50-pixel left margin for the buttons plus 20 more. Text
            ' that fits is centred: a width of 300 with 100-pixel text gives Left
            ' (300-20-100)/2+10 = 100.
            If New_Size.Width < (Text_Size.Width + 50 + 20) Then
                New_Size.Width = Text_Size.Width + 50 + 20
                L_User_Label.Left = 50
            Else
                L_User_Label.Left = (S.Width - 20 - Text_Size.Width) / 2 + 10
            End If


            Select Case Type_of_Label
                Case e_Type_of_Label.User_label
                    New_Size.Height = 17 + Text_Size.Height + 5
                Case e_Type_of_Label.Group_Label
                    ' Group labels take their height from the font size, not from the measured
                    ' text.
                    New_Size.Height = 17 + L_User_Label.Font.Size + 5
            End Select

            ' Rounds the height down to a multiple of ten, so 17+37+5 = 59 becomes 50.
            New_Size.Height = Math.Truncate(New_Size.Height / 10) * 10
            ' Set_Root_Size is called only when the size really changes.
            If Not Me.Size.Equals(New_Size) Then Set_Root_Size(New_Size)

        End If

        MyBase.Size_Changed(Me.Size)

    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' After the base paint, the text is drawn again at the TextBox position.
        MyBase.OnPaint(e)

        ' Textausgabe

        System.Windows.Forms.TextRenderer.DrawText(e.Graphics, L_User_Label.Text, L_User_Label.Font, L_User_Label.Location, L_User_Label.ForeColor)
    End Sub

    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()
        ' A change in members can change the group, so the shown name is reloaded.
        Refresh_Group_Nr()
    End Sub

    Public Overrides Sub Me_Load()
        B_Minus_Visible = True
        ' Buttons at x 0 and 25 sit inside the 50-pixel left margin that Size_Changed keeps.
        B_Minus.Location = New Point(0, 0)
        B_Plus_Visible = True
        B_Plus.Location = New Point(25, 0)
        Last_Font_Size = Size_before_Load
        L_User_Label.BringToFront()

        Select Case Type_of_Label
            Case e_Type_of_Label.User_label
                L_Group_Nr.Visible = False
                Exclude_Red_Frame = True
                L_User_Label.Text = Label_Text_before_Load

            Case e_Type_of_Label.Group_Label
                L_User_Label.ReadOnly = True
                GroupNr_Only = True
                Refresh_Group_Nr()

            Case Else


        End Select

    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try


            No_L_Header = True
            Me.BackColor = Dark_70
            Min_Height = 50
            ' No border and the control's own back colour let the box blend into the control.
            L_User_Label = New TextBox With {.Text = Label_Text_before_Load,
                             .TextAlign = HorizontalAlignment.Center,
                         .Location = New Point(12, 40),
                         .ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black),
                         .BackColor = Me.BackColor,
                         .BorderStyle = BorderStyle.None,
                         .Multiline = True
        }


            Me.Controls.Add(L_User_Label)
            L_User_Label.ForeColor = Dark_220_Button_Fore_Enabled
            Size_Type = Size_Type_e.horizontal

        Catch ex As Exception

        End Try
    End Sub

End Class
