''' <summary>
''' Numbering starts at 1, so an unset Volumina_ID_e field (zero) matches no member.
''' </summary>
Public Enum Volumina_ID_e
    Input_Volume = 1
    IoC_Levels = 2
    Fading_Speed = 3
    Quick_Access = 4

    User_Group_Label = 5  ' added for USer Group Buttons
    TB_Ch_Gain = 6        ' Group_Control_Ch_Gain

End Enum
