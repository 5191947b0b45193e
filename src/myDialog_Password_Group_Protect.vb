''' <summary>
''' Modal dialog that reads a 4-digit numeric password. Key filtering limits input to digits and
''' backspace, with at most four characters. OK or Enter accept the dialog only when exactly four
''' digits are present, and Escape cancels it. The dialog closes itself when A_HID raises
''' MasterLost; it subscribes on Load and unsubscribes on FormClosed.
''' </summary>
Public Class myDialog_Password_Group_Protect
    Inherits MyDialog

    ''' <summary>
    ''' Whitelist of allowed characters, tested one key at a time in Password_KeyPress.
    ''' </summary>
    Const Vorgabe As String = "0123456789"

    Protected Overrides Sub OnShown(e As EventArgs)
        Password1.Focus()

        ' Uses a default caption only when the caller set none before showing.
        If Form_Header_Text = "" Then
            Form_Header_Text = "Password"
        End If

        MyBase.OnShown(e)

    End Sub

    Private Sub Password1_GotFocus(sender As Object, e As EventArgs) Handles Password1.Enter
        ' Deferred with BeginInvoke so the select-all runs after the Enter event has finished,
        ' which lets any existing text be overwritten at once.
        BeginInvoke(New Action(Sub() Password1.SelectAll()))
    End Sub
    '==================================================================================================================================================
    'Nur Ziffern abfangen
    '==================================================================================================================================================
    Private Sub Password_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Password1.KeyPress


        If Not (Vorgabe.Contains(e.KeyChar) Or e.KeyChar = Chr(8)) Then e.Handled = True 'Nur gewünschte Zeichen
        ' A fifth digit is blocked unless all four current characters are selected, in which case
        ' the keystroke replaces them; backspace is always let through.
        If e.KeyChar <> Convert.ToChar(8) And Len(Password1.Text) = 4 And Len(Password1.SelectedText) <> 4 Then e.Handled = True 'Länge auf 4 begrenzen

    End Sub

    Private Sub CheckPassword()

        If Len(Password1.Text) <> 4 Then
            myDialog_Info.MyMsgBox("Please enter 4 digits!", MsgBoxStyle.OkOnly, "Password length", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
            Exit Sub
        End If

        ' Setting DialogResult on a modal form closes it, so the dialog only closes once the
        ' length check passes.
        DialogResult = DialogResult.OK
    End Sub


    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        CheckPassword()
    End Sub

    ''' <summary>
    ''' Wired to OK, the password box and Cancle so Enter and Escape work whichever of them has
    ''' focus.
    ''' </summary>
    Private Sub Key(ByVal sender As Object, ByVal e As KeyEventArgs) Handles OK.KeyDown, Password1.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then CheckPassword()
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Shared by several check boxes, but the masking depends only on ShowPassword, so changing any
    ''' of the others just re-applies the same state; when checked, typed characters show as X.
    ''' </summary>
    Private Sub ShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles ShowPassword.CheckedChanged, CB_Start_with_last_Group_Control.CheckedChanged, CB_disable_File_Open.CheckedChanged, CB_disable_Store_Volumina.CheckedChanged, CB_disable_Element_reposition.CheckedChanged

        If ShowPassword.Checked Then
            Password1.PasswordChar = "X"
        Else
            Password1.PasswordChar = ""
        End If

    End Sub

    Private Sub MyMasterLost()
        Me.Close()
    End Sub

    Private Sub MyDialog_PasswordCheck_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Paired with the RemoveHandler in FormClosed so the A_HID event does not keep calling a
        ' dialog that has already closed.
        AddHandler A_HID.MasterLost, AddressOf MyMasterLost
    End Sub

    Private Sub MyDialog_PasswordCheck_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler A_HID.MasterLost, AddressOf MyMasterLost
    End Sub
End Class
