''' <summary>
''' List entry pairing a name and RENBELIX number with its list number, IoC, IoCNr and MAC_Short.
''' </summary>
Public Structure RENBELIX_List_S
    Public Name As String
    Public RENBELIXNr As Integer
    Public RENBELIX_List_Nr As Integer
    Public IoC As A_Communication.IoC_te
    Public IoCNr As Integer
    Public MAC_Short As String
End Structure
