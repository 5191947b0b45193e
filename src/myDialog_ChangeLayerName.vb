''' <summary>
''' Dialog for entering a layer name: Enter in the name box sets the result to OK and Escape to
''' Cancel, and the box opens focused with its text selected.
''' </summary>
Public Class myDialog_ChangeLayerName
    Private Sub Key(sender As Object, e As KeyEventArgs) Handles TB_Name.KeyDown
        If e.KeyCode = Keys.Enter Then
            DialogResult = DialogResult.OK
        End If

        If e.KeyCode = Keys.Escape Then
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        TB_Name.Focus()
        ' Typing then replaces the whole old name rather than adding to it.
        TB_Name.SelectAll()
        MyBase.OnShown(e)

    End Sub
End Class
