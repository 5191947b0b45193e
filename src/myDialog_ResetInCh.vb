''' <summary>
''' Sets the dialog result from the keyboard on the OK button, InChNr field and cancel button: Enter
''' gives OK, Escape gives Cancel and hides the form.
''' </summary>
Public Class myDialog_ResetInCh
    Inherits MyDialog
    Private Sub Key(sender As Object, e As Windows.Forms.KeyEventArgs) Handles OK.KeyDown, InChNr.KeyDown, Cancle.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.DialogResult = DialogResult.OK
        End If
        If (e.KeyCode = Keys.Escape) Then
            ' cancel and close
            Me.DialogResult = DialogResult.Cancel
            Me.Hide()
        End If
    End Sub

End Class
