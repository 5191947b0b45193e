''' <summary>
''' Info dialog that sizes itself to fit its L_Info label.
''' </summary>
Public Class myDialog_RENBELIX_Info
    Public Preset_Style_changed_F As Boolean

    Public Sub InitItems()


        L_Info.Location = New Point(10, 40)

        ' Width pads the label by 45 px, and height ends 10 px below the label.
        Size = New Size(L_Info.Size.Width + 20 + 25, L_Info.Location.Y + L_Info.Size.Height + 10)

        Set_B_Close_Location()

        Refresh()

    End Sub

   
End Class
