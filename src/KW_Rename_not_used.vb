''' <summary>
''' Context popup with three buttons; one shared click handler hides it and passes the matching
''' eKontextEvent to RC1.UC_Overview1.Rename_Event.
''' </summary>
Public Class KW_Rename_not_used

    Public Enum eKontextEvent As Byte
        eRename
        eResetName
        eResetAll
    End Enum

    Public Sub Open()

        ' DoNotFire stays True while the window is shown and resized, then is cleared.
        DoNotFire = True
        ' Show window !
        Me.Show(False)
        Me.Size = New Size(91 + 3, 70)
        DoNotFire = False

    End Sub

    Private Sub CB_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Public Event E_Clear_All_Settings()

    Private Sub B_Clear_Unit_Click(sender As Object, e As EventArgs) Handles B_Rename.Click, B_Reset_Name.Click, B_Reset_All.Click
        ' Hiding comes first, so the popup is gone before the overview handles the request.
        Me.Hide()
        If sender Is B_Rename Then
            RC1.UC_Overview1.Rename_Event(eKontextEvent.eRename)
        ElseIf sender Is B_Reset_Name Then
            RC1.UC_Overview1.Rename_Event(eKontextEvent.eResetName)
        ElseIf sender Is B_Reset_All Then
            RC1.UC_Overview1.Rename_Event(eKontextEvent.eResetAll)
        End If

    End Sub


End Class
