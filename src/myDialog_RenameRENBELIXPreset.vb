Public Class myDialog_RenameRENBELIXPreset
   Inherits MyDialog

   ''' <summary>
   ''' Only these characters may be typed into the name.
   ''' </summary>
   Private Const Vorgabe As String = " AaBbCcDdEeFfGgHhIiJjKkLlMmNnOoPpQqRrSsTtUuVvWwXxYyZz0123456789.,;*+-#!$%&/()=?"

   Private Sub PresetName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NewPresetName.KeyPress
      'Falls nicht in Vorgabe enthalten, wird das 
      '"Handled"- Flag auf True gesetzt,
      'Damit ist das Zeichen verworfen.
      If ((Not (Vorgabe.Contains(e.KeyChar))) And (e.KeyChar <> Chr(8))) Then
         e.Handled = True
      End If

      'Beschränkung auf 11 Zeichen
      '(aus Grund "SelectLength", Prüfung 
      'ob Text selektiert).
      If ((e.KeyChar <> Convert.ToChar(Keys.Back)) And (Len(NewPresetName.Text) = 11) And (Len(NewPresetName.SelectedText) <> 11)) Then
         ' At 11 characters typing is blocked unless all 11 are selected and would be replaced.
         e.Handled = True
      End If
   End Sub

   Private Sub Key(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OK.KeyDown, Cancle.KeyDown, NewPresetName.KeyDown
      If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then
         ' Setting DialogResult closes the modal dialog.
         Me.DialogResult = DialogResult.OK
      End If
      If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
         Me.DialogResult = DialogResult.Cancel
      End If
   End Sub

   Protected Overrides Sub OnShown(e As EventArgs)
      NewPresetName.Focus()
      ' Full selection lets the first keystroke replace the old name.
      NewPresetName.SelectAll()
      MyBase.OnShown(e)
   End Sub
End Class
