''' <summary>
''' Lets the user pick a target preset slot and type a new preset name, then confirm or cancel.
''' InitItems must run before the dialog is shown. It fills PresetNrTo with a "(select)" placeholder
''' at index 0, followed by slots 1 to 20. The slot labels come from Preset or from A_File's
''' RENBELIX names, depending on Type. Choosing a real slot enables OK, and the key handlers filter
''' name input and turn Enter or Escape into a DialogResult.
''' </summary>
Public Class myDialog_CopyPreset
    Inherits MyDialog
    ''' <summary>
    ''' Whitelist of characters a preset name may contain. Backspace is allowed separately by the
    ''' KeyPress handler.
    ''' </summary>
    Const Vorgabe As String = " AaBbCcDdEeFfGgHhIiJjKkLlMmNnOoPpQqRrSsTtUuVvWwXxYyZz0123456789.,;*+-#!$%&/()=?"

    Private Sub PresetName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TB_NewPresetName.KeyPress
        If Not Vorgabe.Contains(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then e.Handled = True
        ' Caps the name at 11 characters. With "ABCDEFGHIJK" typed and nothing selected, a further
        ' key is dropped. If all 11 characters are selected, the typed key replaces them.
        If Not (e.KeyChar = Convert.ToChar(Keys.Back)) And Len(TB_NewPresetName.Text) = 11 And Not (Len(TB_NewPresetName.SelectedText) = 11) Then e.Handled = True
    End Sub

    Private Sub Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB_NewPresetName.KeyDown, Cancle.KeyDown, OK.KeyDown, PresetNrTo.KeyDown
        ' Enter confirms only while OK is enabled, which means a real slot is selected.
        If e.KeyCode = Keys.Enter AndAlso OK.Enabled Then Me.DialogResult = Windows.Forms.DialogResult.OK
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End If
    End Sub

    Public Sub InitItems(ByVal IndexFrom As Long, ByVal IndexTo As Long, ByVal Title_Text As String, ByVal Type As Byte) ' : 0 Copy from GUI to GUI
        Dim Counter As Byte = 0
        Dim Start As Byte = 255
        ' Values outside 1 to 19 become 0. For example, an IndexTo of 20 selects the placeholder.
        IndexFrom = CLng(IIf(IndexFrom > 0 And IndexFrom < 20, IndexFrom, 0))
        IndexTo = CLng(IIf(IndexTo > 0 And IndexTo < 20, IndexTo, 0))
        PresetNrTo.Items.Clear()

        Form_Header_Text = Title_Text
        PresetNrTo.Items.Add("(select)")
        OK.Enabled = False
        ' The placeholder occupies index 0, so slot X lands at list index X.
        For X = 1 To 20
            Select Case Type
                Case 0 'GUI --> GUI
                    Counter += CByte(1)
                    ' Every slot counts in this case, so Start equals IndexFrom.
                    If X = IndexFrom Then Start = Counter
                    PresetNrTo.Items.Add(CStr(X) & ": " & Preset(X).Preset_Name)

                Case 1 'File --> GUI

                    If Not A_File.Preset_Names_from_File(X).Contains("-empty-") Then
                    End If
                    PresetNrTo.Items.Add(CStr(X) & ": " & Preset(X).Preset_Name)

                Case 2 'GUI --> RENBELIX
                    If Not IsNothing(A_File.Preset_Names_from_RENBELIX(X)) Then
                        Counter += CByte(1)
                        If X = IndexFrom Then Start = Counter
                    End If
                    PresetNrTo.Items.Add(CStr(X) & ": " & Preset(X).Preset_Name)

                Case 3 'RENBELIX --> GUI
                    ' Counts GUI slots that have a name, while the labels below come from RENBELIX
                    ' names.
                    If Preset(X).Preset_Name <> "-empty-" Then
                        Counter += CByte(1)
                        If X = IndexFrom Then Start = Counter
                    End If
                    ' RENBELIX slots without a name are shown as "-empty-".
                    If Not IsNothing(A_File.Preset_Names_from_RENBELIX(X)) Then PresetNrTo.Items.Add(CStr(X) & ": " & A_File.Preset_Names_from_RENBELIX(X)) Else PresetNrTo.Items.Add(CStr(X) & ": -empty-")
                Case 4 'RENBELIX --> RENBELIX
                    If Not IsNothing(A_File.Preset_Names_from_RENBELIX(X)) Then
                        Counter += CByte(1)
                        If X = IndexFrom Then Start = Counter
                    End If
                    If Not IsNothing(A_File.Preset_Names_from_RENBELIX(X)) Then PresetNrTo.Items.Add(CStr(X) & ": " & A_File.Preset_Names_from_RENBELIX(X)) Else PresetNrTo.Items.Add(CStr(X) & ": -empty-")
            End Select
        Next
        ' Start still holding the 255 sentinel means IndexFrom matched no counted slot, so it
        ' falls back to 1.
        If Start = 255 Then Start = 1
        ' An IndexTo of 0 selects the placeholder, leaving OK disabled.
        PresetNrTo.SelectedIndex = CInt(IndexTo)
    End Sub
    Private Sub ProposeName()
        ' Clears the "-empty-" marker so it is not proposed as a new name.
        If TB_NewPresetName.Text.Contains("-empty-") Then TB_NewPresetName.Text = ""
    End Sub

    Private Sub PresetNrFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProposeName()
    End Sub

    Private Sub PresetNrTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNrTo.SelectedIndexChanged
        ' Index 0 is the "(select)" placeholder, so only slots 1 to 20 enable OK.
        OK.Enabled = CBool(IIf(PresetNrTo.SelectedIndex >= 1, True, False))
    End Sub
End Class
