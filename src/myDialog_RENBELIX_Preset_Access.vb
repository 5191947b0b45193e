''' <summary>
''' Lets the user view and change the preset access mode stored for the master entry of
''' A_HID.RENBELIX_Status. InitItems checks the radio button matching the stored mode, and OK_Click
''' writes the checked button's mode back. OK_Click then sets Preset_Style_changed_F when the mode
''' differs from its previous value. Both methods do nothing when G_MasterRENBELIX is below zero.
''' </summary>
Public Class myDialog_RENBELIX_Preset_Access
    Inherits MyDialog


    ''' <summary>
    ''' Only OK_Click sets this, only ever to True, and nothing here clears it.
    ''' </summary>
    Public Preset_Style_changed_F As Boolean

    Public Sub InitItems()
        Me.Form_Header_Text = "Preset Access"

        If A_HID.G_MasterRENBELIX > -1 Then
            Select Case A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Preset_Access_User
                Case A_HID.Preset_Access_User_e.e_no_preset_access_while_password_protected
                    Me.RB_Preset_Access_User_denied.Checked = True
                Case A_HID.Preset_Access_User_e.e_Preset_Access_from_Menu
                    Me.RB_Preset_Access_User_allowed_from_Menu.Checked = True
                Case A_HID.Preset_Access_User_e.e_Preset_Access_from_Root
                    Me.RB_Preset_Access_User_allowed_from_Root.Checked = True
            End Select
        End If

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        If A_HID.G_MasterRENBELIX > -1 Then
            ' The old mode is kept so the change test below can compare against it.
            Dim act_Preset_Access_User As A_HID.Preset_Access_User_e = A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Preset_Access_User
            If Me.RB_Preset_Access_User_denied.Checked Then
                A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Preset_Access_User = A_HID.Preset_Access_User_e.e_no_preset_access_while_password_protected

            ElseIf Me.RB_Preset_Access_User_allowed_from_Menu.Checked Then
                A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Preset_Access_User = A_HID.Preset_Access_User_e.e_Preset_Access_from_Menu

            ElseIf Me.RB_Preset_Access_User_allowed_from_Root.Checked Then
                A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Preset_Access_User = A_HID.Preset_Access_User_e.e_Preset_Access_from_Root

            End If
            ' For example, if the stored mode was Menu and Root is picked, the values differ and
            ' the flag is set. If no button is checked, nothing is written and the flag stays
            ' unchanged.
            If A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).Preset_Access_User <> act_Preset_Access_User Then
                Me.Preset_Style_changed_F = True
            End If
        End If
    End Sub
End Class
