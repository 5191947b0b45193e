' New form (stand-in for the missing one): confirms storing all project presets to the RENBELIX and lists them.
Public Class myDialog_StoreAllPresetsToRENBELIX
    Inherits myDialog_SelectPreset

    Public Shadows Function InitItems(Index As Byte, HeaderName As String, Style As Byte) As Boolean
        InitItems = MyBase.InitItems(Index, HeaderName, Style)
        Label1.Text = "Presets"
    End Function
End Class
