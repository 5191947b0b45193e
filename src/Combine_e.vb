''' <summary>
''' Four volume encoder modes numbered 0 to 3, stored in Bar_S.Volume_Encoder_Combine.
''' </summary>
Public Enum Combine_e
    e_EncVol_Single = 0
    e_EncVol_locked = 1

    e_EncVol_Comb_1 = 2
    e_EncVol_Comb_2 = 3

End Enum
