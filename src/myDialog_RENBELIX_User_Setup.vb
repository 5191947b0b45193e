''' <summary>
''' A dialog for editing the input, channel, sub-group and welcome-text names of the device at index
''' G_MasterRENBELIX in RENBELIX_Status. InitItems must run before the dialog is shown. It maps the
''' designer controls into the TB_ and L_ arrays, loads the stored text and hides boxes the device
''' does not have. The key handlers limit typed characters to the Vorgabe set, make Enter move to
''' the next control and make Escape close the dialog as Cancel. Default_Click refills boxes with
''' default text, and OK_Click copies every box back to RENBELIX_Status and sets change flags for
''' the caller to read.
''' </summary>
Public Class myDialog_RENBELIX_User_Setup
    Inherits MyDialog
    ''' <summary>
    ''' Whitelist of characters the KeyPress handlers accept; every other character except backspace
    ''' is discarded. The doubled quote at the end is one literal " character.
    ''' </summary>
    Const Vorgabe = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ-=!$%&/_*+'#;:,.|@ 1234567890()[]{}\´`"""

    ''' <summary>
    ''' The upper bound 8 gives nine slots, but InitItems fills only slots 0 to 7 from the cic
    ''' values, so slot 8 stays Nothing.
    ''' </summary>
    Public TB_In(8) As System.Windows.Forms.TextBox
    Public TB_Ch(8) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Upper bound 3 gives the four slots 0 to 3 used by the loops below.
    ''' </summary>
    Public TB_SG(3) As System.Windows.Forms.TextBox        ' Sub Group Box
    Public TB_WM(3) As System.Windows.Forms.TextBox        ' Welcome Message
    Private L_In(8) As System.Windows.Forms.Label
    Private L_Ch(8) As System.Windows.Forms.Label
    Private L_SG(3) As System.Windows.Forms.Label
    Private L_WM(3) As System.Windows.Forms.Label

    ''' <summary>
    ''' Cleared by InitItems and set True by OK_Click when a stored input or channel name actually
    ''' changes.
    ''' </summary>
    Public IoC_Names_changed_F As Boolean
    Public Welcome_Text_changed_F As Boolean
    ''' <summary>
    ''' Set True by OK_Click when any stored sub-group name differs from its box.
    ''' </summary>
    Public SG_Names_Style_changed_F As Boolean
    ''' <summary>
    ''' Length cap for input and channel names, enforced in TB_KeyPress rather than through
    ''' MaxLength.
    ''' </summary>
    Const d_Name_Lenght = 19

    ''' <summary>
    ''' Slot of the n-th box in the arrays above: one = 0 to eight = 7.
    ''' </summary>
    Private Enum cic
        one
        two
        three
        four
        five
        six
        seven
        eight
    End Enum

    ''' <summary>
    ''' The calls on sender are late-bound because it is typed Object. Selecting all text on entry
    ''' lets the first keystroke replace the whole name.
    ''' </summary>
    Private Sub TB_Enter(sender As Object, e As EventArgs) Handles TB_3.Enter, TB_4.Enter, TB_5.Enter, TB_6.Enter, TB_7.Enter, TB_8.Enter, TB_1.Enter, TB_2.Enter, TB_A.Enter, TB_B.Enter, TB_C.Enter, TB_D.Enter, TB_E.Enter, TB_F.Enter, TB_G.Enter, TB_H.Enter
        sender.focused()
        sender.SelectAll()
        sender.Select()
    End Sub

    Private Sub TB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_3.KeyPress, TB_4.KeyPress, TB_5.KeyPress, TB_6.KeyPress, TB_7.KeyPress, TB_8.KeyPress, TB_1.KeyPress, TB_2.KeyPress, TB_A.KeyPress, TB_B.KeyPress, TB_C.KeyPress, TB_D.KeyPress, TB_E.KeyPress, TB_F.KeyPress, TB_G.KeyPress, TB_H.KeyPress
        ' Rejects any character outside Vorgabe but lets backspace through so text can still be
        ' deleted.
        If Vorgabe.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
        ' At 19 characters, every key except backspace is swallowed unless the whole text is
        ' selected. For example, with 19 characters and 3 of them selected, typing is still
        ' blocked, while with all 19 selected, typing replaces the name.
        If (e.KeyChar <> Convert.ToChar(Keys.Back)) And (Len(sender.Text) = d_Name_Lenght) And (Len(sender.SelectedText) <> d_Name_Lenght) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB_3.KeyDown, TB_4.KeyDown, TB_5.KeyDown, TB_6.KeyDown, TB_7.KeyDown, TB_8.KeyDown, TB_1.KeyDown, TB_2.KeyDown, TB_A.KeyDown, TB_B.KeyDown, TB_C.KeyDown, TB_D.KeyDown, TB_E.KeyDown, TB_F.KeyDown, TB_G.KeyDown, TB_H.KeyDown
        ' SuppressKeyPress stops Enter from reaching KeyPress. SelectNextControl then moves
        ' forward in tab order and wraps at the end.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the dialog as Cancel. OK_Click does not run, so nothing is written to
            ' RENBELIX_Status.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' These boxes have no 19-character check; their length comes from the MaxLength that InitItems
    ''' sets to 16 or 20.
    ''' </summary>
    Private Sub TB_Welcome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_Welcome_Message_1.KeyPress, TB_Welcome_Message_2.KeyPress, TB_Welcome_Message_3.KeyPress, TB_Welcome_Message_4.KeyPress
        If Vorgabe.Contains(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
    Private Sub TB_Welcome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB_Welcome_Message_1.KeyDown, TB_Welcome_Message_2.KeyDown, TB_Welcome_Message_3.KeyDown, TB_Welcome_Message_4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Puts the caret in the first input box with its text selected before the base Shown event
    ''' runs.
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        TB_1.Focus()
        TB_1.SelectAll()
        MyBase.OnShown(e)
    End Sub

    Public Sub InitItems()
        OK.Text = "Store"

        Form_Header_Text = "RENBELIX - User Setup"

        ' Clears the flags so each run of the dialog reports only its own edits.
        IoC_Names_changed_F = False
        Welcome_Text_changed_F = False

        TB_In(cic.one) = TB_1
        TB_In(cic.two) = TB_2
        TB_In(cic.three) = TB_3
        TB_In(cic.four) = TB_4
        TB_In(cic.five) = TB_5
        TB_In(cic.six) = TB_6
        TB_In(cic.seven) = TB_7
        TB_In(cic.eight) = TB_8

        TB_Ch(cic.one) = TB_A
        TB_Ch(cic.two) = TB_B
        TB_Ch(cic.three) = TB_C
        TB_Ch(cic.four) = TB_D
        TB_Ch(cic.five) = TB_E
        TB_Ch(cic.six) = TB_F
        TB_Ch(cic.seven) = TB_G
        TB_Ch(cic.eight) = TB_H

        L_In(cic.one) = L_1
        L_In(cic.two) = L_2
        L_In(cic.three) = L_3
        L_In(cic.four) = L_4
        L_In(cic.five) = L_5
        L_In(cic.six) = L_6
        L_In(cic.seven) = L_7
        L_In(cic.eight) = L_8

        L_Ch(cic.one) = L_A
        L_Ch(cic.two) = L_B
        L_Ch(cic.three) = L_C
        L_Ch(cic.four) = L_D
        L_Ch(cic.five) = L_E
        L_Ch(cic.six) = L_F
        L_Ch(cic.seven) = L_G
        L_Ch(cic.eight) = L_H

        TB_SG(cic.one) = TB_Group_1
        TB_SG(cic.two) = TB_Group_2
        TB_SG(cic.three) = TB_Group_3
        TB_SG(cic.four) = TB_Group_4

        ' Plain indices 0 to 3 map to the same slots as cic.one to cic.four.
        TB_WM(0) = TB_Welcome_Message_1
        TB_WM(1) = TB_Welcome_Message_2
        TB_WM(2) = TB_Welcome_Message_3
        TB_WM(3) = TB_Welcome_Message_4

        L_SG(cic.one) = L_Group_1
        L_SG(cic.two) = L_Group_2
        L_SG(cic.three) = L_Group_3
        L_SG(cic.four) = L_Group_4

        L_WM(0) = L_Welcome_Message_1
        L_WM(1) = L_Welcome_Message_2
        L_WM(2) = L_Welcome_Message_3
        L_WM(3) = L_Welcome_Message_4

        ' With no device selected (-1), the arrays are filled but no text is loaded and the
        ' visibility stays as designed.
        If G_MasterRENBELIX > -1 Then
            For x = 0 To 7
                ' Only as many input boxes as the device reports are shown and filled. For
                ' example, NrOfIn = 4 shows boxes 0 to 3 and hides 4 to 7 together with their
                ' labels.
                If x < RENBELIX_Status(G_MasterRENBELIX).NrOfIn Then
                    TB_In(x).Visible = True
                    L_In(x).Visible = True
                    TB_In(x).Text = RENBELIX_Status(G_MasterRENBELIX).Names_Input(x)
                Else
                    TB_In(x).Visible = False
                    L_In(x).Visible = False
                End If
            Next
            For x = 0 To 7
                If x < RENBELIX_Status(G_MasterRENBELIX).NrOfCh Then
                    TB_Ch(x).Visible = True
                    L_Ch(x).Visible = True
                    TB_Ch(x).Text = RENBELIX_Status(G_MasterRENBELIX).Names_Channel(x)
                Else
                    TB_Ch(x).Visible = False
                    L_Ch(x).Visible = False
                End If
            Next
            For x = 0 To 3
                TB_SG(x).Visible = True
                L_SG(x).Visible = True
                TB_SG(x).Text = RENBELIX_Status(G_MasterRENBELIX).Names_SubGroup(x)
            Next
            Dim b As Boolean
            ' Setting Visible conditions
            For x = 0 To 3
                b = IIf(x < RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max, True, False)
                TB_WM(x).Visible = b
                L_WM(x).Visible = b
                TB_WM(x).Text = RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User(x)

                Dim lg As Boolean = True        'Line wider as standard
                If G_MasterRENBELIX > -1 Then
                    Dim extender As Boolean = RENBELIX_Status(G_MasterRENBELIX).Jumper(OI.Jumpers.HW_display_version)
                    Dim old_Terminal As Boolean = RENBELIX_Status(G_MasterRENBELIX).Jumper(OI.Jumpers.FW_Terminal_4_Line)
                    If extender = False And old_Terminal = False Then
                        lg = False
                    End If

                    TB_WM(2).Visible = lg And 2 < RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max
                    TB_WM(3).Visible = lg And 3 < RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max
                    L_WM(2).Visible = lg And 2 < RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max
                    L_WM(3).Visible = lg And 3 < RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max

                    Dim textLength As Integer
                    Dim textSize As New Size

                    ' The width is the measured width of 20 or 16 capital O characters in the box
                    ' font plus 3 pixels. MaxLength uses the same count, so a full line fits the
                    ' box.
                    textSize = TextRenderer.MeasureText(IIf(extender, "OOOOOOOOOOOOOOOOOOOO", "OOOOOOOOOOOOOOOO"), TB_WM(1).Font)
                    textLength = textSize.Width + 3

                    ' Textbox verbreitern und berechnen wieviele Zeichen dargestellt werden können
                    For z = 0 To 3
                        TB_WM(z).Width = textLength
                        TB_WM(z).MaxLength = IIf(extender, 20, 16)
                    Next
                End If
            Next
        End If
        ' Display only present Groupboxes
        If G_MasterRENBELIX > -1 Then
            ' Each group box is shown only when the device's matching capability flag is True.
            GB_Welcome_Text_User.Visible = RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User_allowed
            GB_Zone_Names.Visible = RENBELIX_Status(G_MasterRENBELIX).d_Bit_Zone_Mixer
            GB_Input_and_Channel_Names.Visible = RENBELIX_Status(G_MasterRENBELIX).d_Bit_Input_and_Channel_Names
        End If
    End Sub

    '   ############################    Button Default Input & Channel Name    ############################
    Private Sub Default_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Default_Input.Click, B_Default_Channel.Click, B_Welcome_User_Default.Click
        'Default Button pressed 
        If sender Is B_Default_Input Then
            ' The count comes from G_NrOfAvailableInputs rather than the device's NrOfIn, which
            ' gives names "Input 1" up to "Input n".
            For z = 0 To G_NrOfAvailableInputs - 1
                TB_In(z).Text = "Input " & z + 1
            Next
        ElseIf sender Is B_Default_Channel Then
            For z = 0 To G_NrOfAvailableChannels - 1
                ' Chr(65 + z) produces letters from A upward. For example, z = 2 gives "Channel
                ' C".
                TB_Ch(z).Text = "Channel " & Chr(65 + z)
            Next
        ElseIf sender Is B_Welcome_User_Default Then
            Dim offset As Integer = 0
            ' A non-empty first factory line means the factory text is used, copying
            ' Welcome_Text_F_U_LineCnt_Max lines.
            If RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_Factory(0).Length > 0 Then
                For z = 0 To RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max - 1
                    TB_WM(z).Text = RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_Factory(z)
                Next
            Else
                ' Otherwise all four boxes are cleared and the two MME lines are written into rows
                ' 0 and 1, or into rows 1 and 2 when the display has four lines. For example, a
                ' line count of 4 gives offset 1, so MME(0) goes to box 1 and MME(1) to box 2.
                If RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max = 4 Then
                    offset = 1
                End If

                For x = 0 To 3
                    TB_WM(x).Text = ""
                Next
                For x = 0 To 1
                    TB_WM(offset).Text = RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_MME(x)
                    offset += 1
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only this handler writes back to RENBELIX_Status. The change flags are only ever set to True
    ''' here, and the caller reads them after the dialog closes.
    ''' </summary>
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        If G_MasterRENBELIX > -1 Then
            ' Store Input Names
            For x = 0 To G_NrOfAvailableInputs - 1
                ' The flag is raised when the text differs from the stored name and is not
                ' "Channel Input " plus the 1-based number. The name is stored in either case.
                If TB_In(x).Text <> RENBELIX_Status(G_MasterRENBELIX).Names_Input(x) And TB_In(x).Text <> "Channel Input " & x + 1 Then
                    IoC_Names_changed_F = True
                End If
                RENBELIX_Status(G_MasterRENBELIX).Names_Input(x) = TB_In(x).Text
            Next
            ' Store Channel Names
            For x = 0 To G_NrOfAvailableChannels - 1
                ' Chr(64 + x + 1) equals Chr(65 + x), the same letter Default_Click writes. This
                ' means a box still holding its default channel name does not raise the flag, for
                ' example "Channel A" for x = 0.
                If TB_Ch(x).Text <> RENBELIX_Status(G_MasterRENBELIX).Names_Channel(x) And TB_Ch(x).Text <> "Channel " & Chr(64 + x + 1) Then
                    IoC_Names_changed_F = True
                End If
                RENBELIX_Status(G_MasterRENBELIX).Names_Channel(x) = TB_Ch(x).Text
            Next
            ' Store Sub-Group Names
            For x = 0 To 3
                ' Sub-group names have no default exclusion, so any difference raises
                ' SG_Names_Style_changed_F.
                If TB_SG(x).Text <> RENBELIX_Status(G_MasterRENBELIX).Names_SubGroup(x) Then
                    SG_Names_Style_changed_F = True
                End If
                RENBELIX_Status(G_MasterRENBELIX).Names_SubGroup(x) = TB_SG(x).Text
            Next

            ' Store Welcome Text Text Box
            For x = 0 To RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max - 1
                If TB_WM(x).Text <> RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User(x) Then
                    Welcome_Text_changed_F = True
                End If
                RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User(x) = TB_WM(x).Text
            Next
        End If
    End Sub

End Class
