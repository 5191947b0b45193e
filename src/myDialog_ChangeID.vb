''' <summary>
''' Maps keys to dialog results: Enter on OK or NUD_ID confirms. Escape on OK, Cancle or NUD_ID
''' cancels. Setting DialogResult closes the dialog when it is shown modally.
''' </summary>
Public Class myDialog_ChangeID
    Inherits MyDialog

    Private Sub PasswordSetChange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OK.KeyDown, NUD_ID.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
    Private Sub Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Cancle.KeyDown, OK.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

End Class
