''' <summary>
''' A modal dialog that takes a four-digit PIN and reports whether the caller should set, change or
''' erase a password. The caller first runs InitItems or InitItems_Group, which choose between a
''' set-only layout and a set/change/erase layout and resize the form to match. Key filters keep
''' each text box to digits and four characters, and EnableOK keeps the OK button in step with the
''' field lengths. Enter or OK runs CheckPasswordAndSetRequest, which stores the chosen action in
''' Request and closes the dialog with DialogResult.OK; Escape cancels.
''' </summary>
Public Class myDialog_Password_Set_Change_Erase
    Inherits MyDialog

    Private Const Vorgabe = "0123456789"
    ''' <summary>
    ''' Only written by CheckPasswordAndSetRequest just before DialogResult.OK, so callers should
    ''' read it only after an OK result.
    ''' </summary>
    Public Request As A_Password.ePW
    Private Current_RENBELIXNr As Integer

    ''----------------------------------------------------------------------------------
    ''Passwort Password
    ''----------------------------------------------------------------------------------
    Private Sub frmPasswordRequest_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Password1.Focus()
        Me.Form_Header_Text = "Password"
        Me.BringToFront()
    End Sub

    Private Sub Password1_GotFocus(sender As Object, e As EventArgs) Handles Password1.Enter
        ' SelectAll is posted through BeginInvoke so that it runs after the Enter event has
        ' finished, not inside it; the whole PIN is then selected and the next digit replaces it.
        Me.BeginInvoke(New Action(Sub() Password1.SelectAll()))
    End Sub

    Private Sub Password2_GotFocus(sender As Object, e As EventArgs) Handles Password2.Enter
        Me.BeginInvoke(New Action(Sub() Password2.SelectAll()))
    End Sub


    ''' <summary>
    ''' Enter follows the same validation path as clicking OK; this handler is wired to both text
    ''' boxes and both buttons.
    ''' </summary>
    Private Sub PasswordSetChange_KeyDown(sender As Object, e As KeyEventArgs) Handles Password1.KeyDown, Password2.KeyDown, OK.KeyDown, Cancle.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                CheckPasswordAndSetRequest()
            Case Keys.Escape
                DialogResult = DialogResult.Cancel
        End Select
    End Sub


    Private Sub Password1SetChange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password1.KeyPress
        ' Rejects every character outside the ten digits except Backspace.
        If Not Vorgabe.Contains(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
        ' Caps the field at four characters while still allowing a full overwrite: with "0000" and
        ' nothing selected, typing "5" is dropped; with all four selected, the "5" replaces them.
        If e.KeyChar <> Convert.ToChar(Keys.Back) And Len(Password1.Text) = 4 And Len(Password1.SelectedText) <> 4 Then e.Handled = True
    End Sub

    Private Sub Password2SetChange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password2.KeyPress
        If Not Vorgabe.Contains(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
        If e.KeyChar <> Convert.ToChar(Keys.Back) And Len(Password2.Text) = 4 And Len(Password2.SelectedText) <> 4 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Shows the message under the given header and returns False for any length other than 4,
    ''' including empty text.
    ''' </summary>
    Private Function CheckPasswordLength(ByVal PW As String, ByVal Header As String) As Boolean
        If Len(PW) <> 4 Then
            myDialog_Info.MyMsgBox("Please enter 4 digits!", MsgBoxStyle.OkOnly, Header, myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub CheckPasswordAndSetRequest()

        If SetChangePassword.Checked = True Then
            ' ErasePassword is visible only in the layout where a password already exists, so here
            ' it separates change (both fields checked) from a first-time set (only Password1
            ' checked).
            If ErasePassword.Visible = True Then
                If Not CheckPasswordLength(Password1.Text, "Password length") Then Exit Sub
                If Not CheckPasswordLength(Password2.Text, "New Password length") Then Exit Sub
                Request = A_Password.ePW.ChangePW
            Else
                If Not CheckPasswordLength(Password1.Text, "Password length") Then Exit Sub
                Request = A_Password.ePW.SetPW
            End If
        Else
            ' Erasing skips the length checks and needs no PIN entry.
            Request = A_Password.ePW.ErasePW
        End If

        DialogResult = DialogResult.OK
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        CheckPasswordAndSetRequest()
    End Sub

    ''' <summary>
    ''' MyBase.OnShown raises Shown, so this selection and focus run before frmPasswordRequest_Shown
    ''' does.
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        Password1.SelectAll()
        Password1.Focus()
        MyBase.OnShown(e)
    End Sub

    Private Sub MyMasterLost()
        Me.Close()
    End Sub

    Public Sub InitItems(RENBELIXNr As Integer)

        Current_RENBELIXNr = RENBELIXNr
        Me.Form_Header_Text = "Password"
        L_ID_Name.Text = Get_RENBELIX__ID_Name__String(RENBELIXNr)
        L_PW1.Text = "Please enter 4 digits from 0 to 9:"
        Password1.Text = "0000"
        Password2.Text = "0000"

        ' Picks the set/change/erase layout when the status entry for this number says a password
        ' is requested; otherwise only the set layout is shown.
        If RENBELIX_Status(RENBELIXNr).Password_is_requested = True Then
            L_PW2.Text = "Confirm Password: "
            SetChangePassword.Checked = True
            SetChangePassword.Visible = True
            ErasePassword.Visible = True
            Password2.Visible = True
            L_PW3.Visible = True
            OK.Location = New Point(OK.Location.X, Get_Y(ErasePassword) + G_Distance_L)
            Cancle.Location = New Point(Cancle.Location.X, Get_Y(ErasePassword) + G_Distance_L)

        Else
            L_PW2.Text = "Set Password: "
            SetChangePassword.Checked = True
            SetChangePassword.Visible = False
            ErasePassword.Visible = False
            Password2.Visible = False
            L_PW3.Visible = False
            OK.Location = New Point(OK.Location.X, Get_Y(L_PW2) + G_Distance_L)
            Cancle.Location = New Point(Cancle.Location.X, Get_Y(L_PW2) + G_Distance_L)
        End If

        Me.Size = New Size(Me.Size.Width, Get_Y(OK) + G_Distance)


    End Sub
    Public Sub InitItems_Group()
        Password1.Text = "0000"
        Password2.Text = "0000"
        Me.Form_Header_Text = "Password"

        If W_Group_Control_Funktionen.G_Protected Then
            L_PW2.Text = "Confirm Password:"
            SetChangePassword.Checked = True
            SetChangePassword.Visible = True
            ErasePassword.Visible = True
            Password2.Visible = True
            L_PW3.Visible = True
            ' Uses fixed pixel positions in place of measured ones; both branches leave 49 px
            ' between the button top and the form height (238 − 189 and 168 − 119).
            Me.Size = New Size(Me.Size.Width, 238)
            OK.Location = New Point(OK.Location.X, 189)
            Cancle.Location = New Point(Cancle.Location.X, 189)
        Else
            L_PW2.Text = "Set Password:"
            SetChangePassword.Checked = True
            SetChangePassword.Visible = False
            ErasePassword.Visible = False
            Password2.Visible = False
            L_PW3.Visible = False
            Me.Size = New Size(Me.Size.Width, 168)
            OK.Location = New Point(OK.Location.X, 119)
            Cancle.Location = New Point(Cancle.Location.X, 119)
            Me.BringToFront()
        End If

    End Sub

    Private Sub ShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles HidePassword.CheckedChanged
        If HidePassword.Checked = True Then
            Password1.PasswordChar = "X"c
            Password2.PasswordChar = "X"c
        Else
            ' Char.MinValue as PasswordChar turns masking off, so the digits show as typed.
            Password1.PasswordChar = Char.MinValue
            Password2.PasswordChar = Char.MinValue
        End If
    End Sub

    ''' <summary>
    ''' Only the checked state acts here. The second field comes back through SetChangePassword's
    ''' handler.
    ''' </summary>
    Private Sub ErasePassword_CheckedChanged(sender As Object, e As EventArgs) Handles ErasePassword.CheckedChanged
        If ErasePassword.Checked = True Then
            Password2.Visible = False
            L_PW3.Visible = False
        End If
        EnableOK()
    End Sub

    Private Sub SetChangePassword_CheckedChanged(sender As Object, e As EventArgs) Handles SetChangePassword.CheckedChanged
        If SetChangePassword.Checked = True Then
            Password2.Visible = True
            L_PW3.Visible = True
        End If
        EnableOK()
    End Sub

    Private Sub Password1_KeyUp(sender As Object, e As KeyEventArgs) Handles Password1.KeyUp, Password2.KeyUp
        EnableOK()
    End Sub

    Private Sub EnableOK()
        If SetChangePassword.Checked = True Then
            ' Set mode hides Password2, but its text still holds the "0000" from initialisation,
            ' so its length is 4 and does not block OK there.
            OK.Enabled = IIf(Len(Password1.Text) = 4 And Len(Password2.Text) = 4, True, False)
        Else
            OK.Enabled = IIf(Len(Password1.Text) = 4, True, False)
        End If
    End Sub

    Private Sub MyDialog_PasswordSetChange_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The subscription closes the dialog when MasterLost is raised. It is paired with the
        ' RemoveHandler in FormClosed so that the shared event does not keep this form referenced
        ' after it closes.
        AddHandler A_HID.MasterLost, AddressOf MyMasterLost
    End Sub

    Private Sub MyDialog_PasswordSetChange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler A_HID.MasterLost, AddressOf MyMasterLost
    End Sub
End Class
