''' <summary>
''' OK is labelled RENBELIX-A and Cancel RENBELIX-B, so Escape or closing the window also means RENBELIX-B.
''' </summary>
Public Class myDialog_SelectMaster

    Private Sub Key(sender As Object, e As KeyEventArgs) Handles OK.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = DialogResult.OK
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Dialog_StoreRenamePreset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.CenterScreen

    End Sub

End Class
