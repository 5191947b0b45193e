''' <summary>
''' Module-level fields shared by all project code: a mouse-button flag, angle doubles, current and
''' previous e_FPT parameters, and changed flags.
''' </summary>
Module UC_Graph_Module
    Public G_Mouse_Button_Pressed As Boolean
    Public G_Winkel As Double
    Public G_Winkel_Parameter As A_Communication.e_FPT
    Public G_Winkel_Parameter_Previous As A_Communication.e_FPT
    Public G_Winkel_Parameter_changed_F As Boolean
    Public G_Angel_old As Double
    Public G_Winkel_changed_F As Boolean
End Module
