Public Enum Setup_ID_e
    In_Del = 1
    In_PEQ = 2
    Ch_Rou = 3
    Ch_GMP = 4
    Ch_HPF = 5
    Ch_LPF = 6
    Ch_PEQ = 7
    Ch_Lim = 8
    Ch_Del = 9
    Ch_HPF_LPF = 10         ' added for HPF/LPF combo Button In FIlter.vb
    CH_HPF_LPF_PEQ = 11     ' added for HPF/LPF/Peq combo Button In FIlter.vb

    User_Group_Label = 12  ' added for label in USer Group Buttons

    ''' <summary>
    ''' Max is one past the last ID: IDs run 1 to 12, nothing uses zero.
    ''' </summary>
    Max = 13                   ' (start count with 1)
End Enum
