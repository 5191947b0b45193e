Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents B_GainDB_Ch_01 As LANREVIO.MyButton
    Friend WithEvents B_GainDB_Ch_02 As LANREVIO.MyButton
    Friend WithEvents B_GainDB_Ch_03 As LANREVIO.MyButton
    Friend WithEvents L_Ch_Gain_Phase As System.Windows.Forms.Label
    Friend WithEvents B_GainDB_Ch_04 As LANREVIO.MyButton
    Friend WithEvents L_Ch_EQ As System.Windows.Forms.Label
    Friend WithEvents L_Ch_Limiter As System.Windows.Forms.Label
    Friend WithEvents L_In_Mute As System.Windows.Forms.Label
    Friend WithEvents B_EQOnOff_Ch_01 As LANREVIO.MyCheckBox
    Friend WithEvents B_LimiterOnOff_Ch_01 As LANREVIO.MyCheckBox
    Friend WithEvents B_MuteOnOff_In_01 As LANREVIO.MyCheckBox
    Friend WithEvents B_Limiter_Ch_01 As LANREVIO.MyButton
    Friend WithEvents L_Ch_LPF As System.Windows.Forms.Label
    Friend WithEvents B_LPF_Ch_01 As LANREVIO.MyButton
    Friend WithEvents L_Ch_HPF As System.Windows.Forms.Label
    Friend WithEvents B_HPF_Ch_01 As LANREVIO.MyButton
    Friend WithEvents L_Ch_Delay As System.Windows.Forms.Label
    Friend WithEvents B_Delay_Ch_01 As LANREVIO.MyButton
    Friend WithEvents L_In_Delay As System.Windows.Forms.Label
    Friend WithEvents B_Delay_In_01 As LANREVIO.MyButton
    Friend WithEvents L_In_EQ As System.Windows.Forms.Label
    Friend WithEvents B_EQOnOff_In_01 As LANREVIO.MyCheckBox
    Friend WithEvents L_Ch_Routing As System.Windows.Forms.Label
    Friend WithEvents B_Delay_In_04 As LANREVIO.MyButton
    Friend WithEvents B_EQOnOff_In_04 As LANREVIO.MyCheckBox
    Friend WithEvents B_EQOnOff_In_03 As LANREVIO.MyCheckBox
    Friend WithEvents B_Delay_In_03 As LANREVIO.MyButton
    Friend WithEvents B_EQOnOff_In_02 As LANREVIO.MyCheckBox
    Friend WithEvents B_Delay_In_02 As LANREVIO.MyButton
    Friend WithEvents B_MuteOnOff_In_02 As LANREVIO.MyCheckBox
    Friend WithEvents B_MuteOnOff_In_03 As LANREVIO.MyCheckBox
End Class
