Public Class myDialog_SelectRENBELIX

    Private Sub Key(sender As Object, e As KeyEventArgs) Handles PresetNr.KeyDown, OK.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = DialogResult.OK
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' An undefined model falls back to RENBELIX_4_4_PRO. The model number indexes RENBELIX_Model_Names
    ''' directly, so enum values must match array positions; entry 0 is never listed.
    ''' </summary>
    Public Sub Init_Me(RENBELIX_Model_Nr As RENBELIX_Model_Nr_e)
        RENBELIX_Model_Nr = CByte(IIf(RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined, RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO, RENBELIX_Model_Nr))

        PresetNr.Items.Clear()

        For I = 1 To RENBELIX_Model_Names.Length - 1
            PresetNr.Items.Add(RENBELIX_Model_Names(I)) ' Presetnames
        Next

        PresetNr.SelectedItem = RENBELIX_Model_Names(RENBELIX_Model_Nr)
    End Sub

    Public Function Get_Model_Nr() As RENBELIX_Model_Nr_e
        ' The result comes from the selected name, not the list position.
        Get_Model_Nr = Nothing
        A_File.Set_RENBELIX_Model_from_String(Get_Model_Nr, PresetNr.SelectedItem)
    End Function

    Private Sub Dialog_StoreRenamePreset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.CenterScreen

    End Sub

End Class
