''' <summary>
''' Two-valued enum with only members RC = 0 and GC = 1.
''' </summary>
Public Enum System_e
    RC = 0
    GC = 1
End Enum
