' New form (stand-in for the missing one): the rename dialog for project presets plus the choice of the target slot.
Public Class myDialog_StoreRenamePreset
    Inherits myDialog_RenameProjectPreset

    Friend WithEvents PresetList As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(104, 40), .Size = New Size(145, 21)}

    Public Sub New()
        ' The slot row goes above the name row; everything below moves down.
        For Each Item As Control In Controls
            If Item.Top >= 40 Then Item.Top += 28
        Next
        Height += 28
        Controls.Add(New Label With {.Text = "Preset Nr", .AutoSize = True, .Font = Label2.Font, .Location = New Point(5, 42)})
        Controls.Add(PresetList)
        Label2.Text = "Enter Name"
    End Sub

    ''' <summary>
    ''' Lists the project slots 1 to 20 and proposes the name and description of the settings.
    ''' </summary>
    Public Sub InitItems(ByVal IndexFrom As Long, ByVal Type As Byte)
        Form_Header_Text = "Store Settings to Project Preset"
        PresetList.Items.Clear()
        For X As Integer = 1 To 20
            PresetList.Items.Add(X & ": " & Preset(X).Preset_Name)
        Next
        PresetList.SelectedIndex = IIf(IndexFrom > 0 And IndexFrom <= 20, IndexFrom, 1) - 1
        NewPresetName.Text = IIf(InStr(Preset(0).Preset_Name, "-empty-") = 0, Preset(0).Preset_Name, "")
        TB_Description.Text = Preset(0).Description
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' An empty name is refused: OK then keeps the dialog open.
        If DialogResult = DialogResult.OK And NewPresetName.Text = "" Then e.Cancel = True
        MyBase.OnFormClosing(e)
    End Sub
End Class
