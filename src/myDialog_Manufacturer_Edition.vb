''' <summary>
''' Activates the Manufacturer Edition (Init(False)) or Group Control (Init(True)): shows the request
''' code RC1.CipherText for MELRILIO and takes the key MELRILIO sends back. RC1 stores the typed key
''' after ShowDialog and re-checks both editions.
''' </summary>
Public Class myDialog_Manufacturer_Edition

    Private Group_F As Boolean
    Private Key_stored As String

    Public Sub Init(ByVal Group As Boolean)
        Group_F = Group
        Form_Header_Text = IIf(Group, "Activate Group Control", "Activate Manufacturer Edition")
        TB_CipherText.Text = RC1.CipherText
        Key_stored = IIf(Group, Key_from_MELRILIO_for_Group, Key_from_MELRILIO_for_Manufacturer)
        TB_Key_from_MELRILIO.Text = Key_stored
    End Sub

    ''' <summary>
    ''' Closes with OK only for a key that RC1.Check_Key accepts; a wrong key is refused here.
    ''' </summary>
    Private Sub Check_Key()
        If RC1.Check_Key(TB_Key_from_MELRILIO.Text, IIf(Group_F, EncryptionKey_Group, EncryptionKey_Manufacturer)) Then
            DialogResult = DialogResult.OK
        Else
            myDialog_Info.MyMsgBox("Wrong Key!", MsgBoxStyle.OkOnly, "Key", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0!, "px")
        End If
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Check_Key()
    End Sub

    Private Sub Key(sender As Object, e As KeyEventArgs) Handles TB_Key_from_MELRILIO.KeyDown, OK.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then Check_Key()
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Closed without OK (Cancel, Escape, B_Close), the text box gets the stored key back, so the key
    ''' RC1 takes from it stays as it was.
    ''' </summary>
    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible And DialogResult <> DialogResult.OK Then TB_Key_from_MELRILIO.Text = Key_stored
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        TB_Key_from_MELRILIO.Focus()
        TB_Key_from_MELRILIO.SelectAll()
    End Sub

End Class
