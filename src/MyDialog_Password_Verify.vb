''' <summary>
''' Accepts a four-digit numeric code: keystrokes are filtered to digits and Backspace, and a fifth
''' digit is blocked unless all four are selected. OK, or Enter on any of the three controls, runs
''' the same length check, and only exactly four digits close the dialog with OK. Escape cancels.
''' While open, it listens to A_HID.MasterLost and closes itself when that fires, unsubscribing on
''' FormClosed.
''' </summary>
Public Class myDialog_Password_Verify
    Private Const Vorgabe As String = "0123456789"

    Protected Overrides Sub OnShown(e As EventArgs)
        Me.Password1.Focus()
        If Me.Form_Header_Text = "" Then Me.Form_Header_Text = "Password"
        MyBase.OnShown(e)
    End Sub
    Private Sub Password1_GotFocus(sender As Object, e As EventArgs) Handles Password1.Enter
        ' Deferred with BeginInvoke so the selection runs after the focus change completes.
        BeginInvoke(New Action(Sub() Password1.SelectAll()))
    End Sub
    Private Sub Password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password1.KeyPress

        ' Chr(8) is Backspace, which must pass so digits can still be deleted.
        If (Vorgabe.Contains(e.KeyChar) = False And Not e.KeyChar = Chr(8)) Then e.Handled = True

        ' With "1234" entered, typing "5" is accepted only when all four characters are selected,
        ' so it replaces them.
        If Not e.KeyChar = Convert.ToChar(Keys.Back) And Len(Me.Password1.Text) = 4 And Not Len(Me.Password1.SelectedText) = 4 Then e.Handled = True
    End Sub
    Private Sub CheckPassword()
        If Not Len(Me.Password1.Text) = 4 Then
            myDialog_Info.MyMsgBox("Please enter 4 digits!", MsgBoxStyle.OkOnly, "Password length", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0!, "px")
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Me.CheckPassword()
    End Sub
    Private Sub Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OK.KeyDown, Password1.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then Me.CheckPassword()
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub
    Private Sub ShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles ShowPassword.CheckedChanged
        If ShowPassword.Checked = True Then
            Me.Password1.PasswordChar = ChrW(88)
        Else
            Me.Password1.PasswordChar = Nothing
        End If
    End Sub
    Private Sub MyMasterLost()
        Me.Close()
    End Sub

    Private Sub MyDialog_PasswordCheck_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddHandler A_HID.MasterLost, AddressOf Me.MyMasterLost

    End Sub

    Private Sub MyDialog_PasswordCheck_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler A_HID.MasterLost, AddressOf Me.MyMasterLost
    End Sub

End Class
