''' <summary>
''' Lets the user pick a source preset slot, a target slot and a new name. InitItems fills both
''' lists from a name source chosen by Type and preselects entries. Each entry reads "slot: name",
''' so GetPresetNr and ProposeName split on the first colon to get the slot number or the name.
''' Choosing a source entry proposes its name, and typing in the name box is limited to a fixed
''' character set and 11 characters.
''' </summary>
Public Class myDialog_Select2Preset
    Inherits MyDialog

    ''' <summary>
    ''' Characters allowed in a preset name; the KeyPress handler discards every other key except
    ''' backspace.
    ''' </summary>
    Private Const Vorgabe As String = " AaBbCcDdEeFfGgHhIiJjKkLlMmNnOoPpQqRrSsTtUuVvWwXxYyZz0123456789.,;*+-#!$%&/()=?"

    Private Sub PresetName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NewPresetName.KeyPress
        If Not Vorgabe.Contains(e.KeyChar) And Not e.KeyChar = Chr(8) Then e.Handled = True
        ' At 11 characters typing is blocked unless all 11 are selected, so the key replaces the
        ' whole text.
        If Not e.KeyChar = Convert.ToChar(Keys.Back) And Len(NewPresetName.Text) = 11 And Not Len(NewPresetName.SelectedText) = 11 Then e.Handled = True
    End Sub

    Private Sub Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OK.KeyDown, Cancle.KeyDown, PresetNrFrom.KeyDown, PresetNrTo.KeyDown, NewPresetName.KeyDown
        ' Enter and Escape act the same from each of these controls.
        If e.KeyCode = Keys.Enter Then DialogResult = Windows.Forms.DialogResult.OK
        If e.KeyCode = Keys.Escape Then DialogResult = Windows.Forms.DialogResult.Cancel : Me.Hide()
    End Sub

    Public Function InitItems(ByVal IndexFrom As Long, ByVal IndexTo As Long, ByVal Title_Text As String, ByVal Type As Byte) As Boolean

        Dim j As Byte = 0
        Dim Nr2select As Byte = 255 ' Set to Max 255 because Var = Byte
        ' Slot numbers outside 1 to 19 become 0, which matches no slot.
        IndexFrom = IIf(IndexFrom > 0 And IndexFrom < 20, IndexFrom, 0)
        IndexTo = IIf(IndexTo > 0 And IndexTo < 20, IndexTo, 0)

        PresetNrFrom.Items.Clear()
        PresetNrTo.Items.Clear()
        Form_Header_Text = Title_Text
        For i As Integer = 1 To 20
            ' The target list always gets all 20 slots. j counts source entries, and Nr2select is
            ' the 1-based position of slot IndexFrom: with only slots 3 and 7 listed and IndexFrom
            ' 7, it becomes 2.
            Select Case Type
                Case 0
                    PresetNrFrom.Items.Add(i & ": " & Preset(i).Preset_Name)
                    j += 1
                    If i = IndexFrom Then Nr2select = j
                    PresetNrTo.Items.Add(i & ": " & Preset(i).Preset_Name)
                Case 1
                    ' Nr2select is never set here, so the first entry is selected.
                    If Not Preset_Names_from_File(i).Contains("-empty-") Then PresetNrFrom.Items.Add(i & ": " & Preset_Names_from_File(i)) : j += 1
                    PresetNrTo.Items.Add(i & ": " & Preset(i).Preset_Name)
                Case 2
                    If Not IsNothing(Preset_Names_from_RENBELIX(i)) Then PresetNrFrom.Items.Add(i & ": " & Preset_Names_from_RENBELIX(i)) : j += 1 : If i = IndexFrom Then Nr2select = j
                    PresetNrTo.Items.Add(i & ": " & Preset(i).Preset_Name)
                Case 3
                    If (Preset(i).Preset_Name <> "-empty-") Then PresetNrFrom.Items.Add(i & ": " & Preset(i).Preset_Name) : j += 1 : If i = IndexFrom Then Nr2select = j
                    If Not IsNothing(Preset_Names_from_RENBELIX(i)) Then PresetNrTo.Items.Add(i & ": " & Preset_Names_from_RENBELIX(i)) Else PresetNrTo.Items.Add(i & ": " & "-empty-")
                Case 4
                    If Not IsNothing(Preset_Names_from_RENBELIX(i)) Then PresetNrFrom.Items.Add(i & ": " & Preset_Names_from_RENBELIX(i)) : j += 1 : If i = IndexFrom Then Nr2select = j
                    If Not IsNothing(Preset_Names_from_RENBELIX(i)) Then PresetNrTo.Items.Add(i & ": " & Preset_Names_from_RENBELIX(i)) Else PresetNrTo.Items.Add(i & ": " & "-empty-")

            End Select

        Next
        If j > 0 Then ' IndexFrom is a slot number, not a list position: an unlisted one selects the first entry
            If Nr2select = 255 Then Nr2select = 1
            PresetNrFrom.SelectedIndex = Nr2select - 1
            ' The target list has one entry per slot, so its position is the slot minus one;
            ' IndexTo 0 gives -1, which selects nothing.
            PresetNrTo.SelectedIndex = IndexTo - 1
            Return (True)
        Else
            ' An empty source list means there is nothing to choose.
            Return (False)
        End If
    End Function

    Public Function GetPresetNr() As Byte
        Dim PresetNr_String As String = PresetNrFrom.SelectedItem
        ' The slot number is the text before the first colon.
        Return Convert.ToByte(Microsoft.VisualBasic.Left(PresetNr_String, InStr(PresetNr_String, ":") - 1))
    End Function

    Private Sub ProposeName()
        ' For "12: Lead", the length is 8 and the colon is at 3, so the rightmost 8-3-1=4
        ' characters give "Lead".
        NewPresetName.Text = Microsoft.VisualBasic.Right(PresetNrFrom.SelectedItem, Len(PresetNrFrom.SelectedItem) - InStr(PresetNrFrom.SelectedItem, ":") - 1)
        If NewPresetName.Text.Contains("-empty-") Then NewPresetName.Text = ""
    End Sub

    Private Sub PresetNrFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PresetNrFrom.SelectedIndexChanged
        ' This also fires when InitItems sets the source selection.
        Call ProposeName()
    End Sub
End Class
