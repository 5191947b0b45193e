Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents B_HPF_Ch_05 As MyButton
    Friend WithEvents B_LPF_Ch_05 As MyButton
    Friend WithEvents B_Limiter_Ch_05 As MyButton
    Friend WithEvents B_MuteOnOff_In_05 As MyCheckBox
    Friend WithEvents B_LimiterOnOff_Ch_05 As MyCheckBox
    Friend WithEvents B_EQOnOff_Ch_05 As MyCheckBox
    Friend WithEvents B_GainDB_Ch_08 As MyButton
    Friend WithEvents B_GainDB_Ch_07 As MyButton
    Friend WithEvents B_GainDB_Ch_06 As MyButton
    Friend WithEvents B_GainDB_Ch_05 As MyButton
    Friend WithEvents B_Link18_In_04 As MyCheckBox
    Friend WithEvents B_LinkAH_Ch_04 As MyCheckBox
    Friend WithEvents B_Limiter_Ch_07 As MyButton
    Friend WithEvents B_LPF_Ch_04 As MyButton
    Friend WithEvents UC_Mixer1 As UserC_Mixer
    Friend WithEvents L_XX_Fader As Label
    Friend WithEvents B_ChannelOnOff_Ch_01 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_02 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_03 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_04 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_05 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_06 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_07 As MyCheckBox
    Friend WithEvents B_ChannelOnOff_Ch_08 As MyCheckBox
    Friend WithEvents L_Ch_OnOff As Label
    Friend WithEvents B_Volume_In_01 As MyButton
    Friend WithEvents B_Volume_In_02 As MyButton
    Friend WithEvents B_Volume_In_03 As MyButton
    Friend WithEvents B_Volume_In_04 As MyButton
    Friend WithEvents B_Volume_In_05 As MyButton
    Friend WithEvents B_Volume_In_06 As MyButton
    Friend WithEvents B_Volume_In_07 As MyButton
End Class
