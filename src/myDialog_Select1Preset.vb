''' <summary>
''' Lists numbered preset names for the user to pick one, proposes the chosen preset's name for
''' editing and parses the number back from the item text. InitItems must fill the list before
''' GetPresetNr can read a selection.
''' </summary>
Public Class myDialog_Select1Preset
    Inherits MyDialog

    Const Vorgabe As String = " AaBbCcDdEeFfGgHhIiJjKkLlMmNnOoPpQqRrSsTtUuVvWwXxYyZz0123456789.,;*+-#!$%&/()=?"
    Private Sub PresetName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NewPresetName.KeyPress
        If (e.KeyChar = Convert.ToChar(Keys.Enter)) Then
            Me.DialogResult = DialogResult.OK
        ElseIf (e.KeyChar = Convert.ToChar(Keys.Escape)) Then
            Me.DialogResult = DialogResult.Cancel
            Me.Hide()
        End If
        ' Enter and Escape are not in Vorgabe either, so they are also swallowed after setting the
        ' result.
        If (Vorgabe.Contains(e.KeyChar) = False And e.KeyChar <> Convert.ToChar(Keys.Back)) Then e.Handled = True
        ' Caps the name at 11 characters, but typing is still allowed when all 11 are selected,
        ' because the keystroke replaces them.
        If (e.KeyChar <> Convert.ToChar(Keys.Back)) And Len(NewPresetName.Text) = 11 And Len(NewPresetName.SelectedText) <> 11 Then e.Handled = True
    End Sub
    Private Sub Key(sender As Object, e As Windows.Forms.KeyEventArgs) Handles OK.KeyDown, PresetNr.KeyDown, Cancle.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.DialogResult = DialogResult.OK
        End If
        If (e.KeyCode = Keys.Escape) Then
            ' cancel and close
            Me.DialogResult = DialogResult.Cancel
            Me.Hide()
        End If
    End Sub
    Public Sub InitItems(Last_Used_Index As Byte, Title_Text As String)
        Me.Label1.Text = "Select RENBELIX Preset Nr"
        Me.Form_Header_Text = Title_Text
        Me.PresetNr.Items.Clear()
        ' 9 presets on the 7-segment version, otherwise 20.
        Dim Last As Integer = IIf(G_7_Seg_Version, 9, 20)
        For Index As Integer = 1 To Last
            If A_File.Preset_Names_from_RENBELIX(Index) <> Nothing Then
                PresetNr.Items.Add(Index & ": " & A_File.Preset_Names_from_RENBELIX(Index))
            Else
                PresetNr.Items.Add(Index & ": " & "-empty-")
            End If
        Next
        If (PresetNr.Items.Count > 0) Then
            ' Last_Used_Index is 1-based, so 5 selects list index 4; 0, values above 20 or beyond
            ' the list (e.g. 15 with 9 items) fall back to the first entry.
            If (Last_Used_Index > 0 And Last_Used_Index < 21) And (PresetNr.Items.Count > (Last_Used_Index - 1)) Then
                PresetNr.SelectedIndex = Last_Used_Index - 1
            Else
                PresetNr.SelectedIndex = 0
            End If
        End If
    End Sub
    Public Function GetPresetNr() As Byte
        Dim ResultText = CStr(PresetNr.SelectedItem)
        ' Reads the text before the first colon, e.g. "12: Name" gives 12.
        Return Convert.ToByte(Strings.Left(ResultText, InStr(ResultText, ":", CompareMethod.Binary) - 1))
    End Function
    Private Sub ProposeName()
        Dim item As Byte
        item = Convert.ToByte(Strings.Left(CStr(PresetNr.SelectedItem), InStr(CStr(PresetNr.SelectedItem), ":", CompareMethod.Binary) - 1))
        ' Empty slots clear the box; otherwise trailing spaces are stripped from the stored name.
        If (InStr(CStr(PresetNr.SelectedItem), "-empty-", CompareMethod.Binary)) Then NewPresetName.Text = "" Else NewPresetName.Text = A_File.Preset_Names_from_RENBELIX(item).TrimEnd(" "c)
        ' hier kommt die Annahme aus Preset_Names_from_RENBELIX
    End Sub

    Private Sub PresetNr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PresetNr.SelectedIndexChanged
        Call ProposeName()
        ' Selecting everything lets the next keystroke replace the proposal despite the
        ' 11-character cap.
        Me.NewPresetName.SelectAll()
        Me.NewPresetName.Focus()

    End Sub

    Private Sub myDialog_Select1Preset_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.NewPresetName.SelectAll()
        Me.NewPresetName.Focus()

    End Sub
End Class
