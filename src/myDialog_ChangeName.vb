''' <summary>
''' Dialog for typing a new name into NewRENBELIXName. On showing, the field gets focus with its
''' text fully selected, so typing replaces it; Enter or Escape closes the dialog from the field or
''' either button.
''' </summary>
Public Class myDialog_ChangeName
    Private Const Vorgabe As String = " AaBbCcDdEeFfGgHhIiJjKkLlMmNnOoPpQqRrSsTtUuVvWwXxYyZz0123456789.,;*+-#!$%&/()=?"

    Private Sub PresetName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NewRENBELIXName.KeyPress

    End Sub


    Private Sub Key(sender As Object, e As KeyEventArgs) Handles NewRENBELIXName.KeyDown, Cancle.KeyDown, OK.KeyDown

        ' Setting DialogResult on a modal form closes it, so Enter accepts and Escape cancels
        ' without a click.
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        NewRENBELIXName.Focus
        NewRENBELIXName.SelectAll
        MyBase.OnShown(e)
    End Sub
End Class
