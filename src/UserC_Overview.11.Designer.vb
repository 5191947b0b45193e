Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents B_MuteOnOff_In_04 As MyCheckBox
    Friend WithEvents B_DelayOnOff_Ch_01 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_01 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_02 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_03 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_04 As MyCheckBox
    Friend WithEvents B_EQOnOff_Ch_02 As MyCheckBox
    Friend WithEvents B_LimiterOnOff_Ch_02 As MyCheckBox
    Friend WithEvents B_Limiter_Ch_02 As MyButton
    Friend WithEvents B_LPF_Ch_02 As MyButton
    Friend WithEvents B_HPF_Ch_02 As MyButton
    Friend WithEvents B_Delay_Ch_02 As MyButton
    Friend WithEvents B_DelayOnOff_Ch_02 As MyCheckBox
    Friend WithEvents B_Delay_Ch_03 As MyButton
    Friend WithEvents B_HPF_Ch_03 As MyButton
    Friend WithEvents B_DelayOnOff_Ch_03 As MyCheckBox
    Friend WithEvents B_Limiter_Ch_03 As MyButton
    Friend WithEvents B_LimiterOnOff_Ch_03 As MyCheckBox
    Friend WithEvents B_EQOnOff_Ch_03 As MyCheckBox
    Friend WithEvents B_LPF_Ch_03 As MyButton
    Friend WithEvents B_HPF_Ch_04 As MyButton
    Friend WithEvents B_DelayOnOff_Ch_04 As MyCheckBox
    Friend WithEvents B_Limiter_Ch_04 As MyButton
    Friend WithEvents B_Delay_Ch_04 As MyButton
    Friend WithEvents B_LimiterOnOff_Ch_04 As MyCheckBox
End Class
