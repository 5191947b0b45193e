Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents B_Limiter_Ch_06 As MyButton
    Friend WithEvents B_DelayOnOff_Ch_06 As MyCheckBox
    Friend WithEvents B_HPF_Ch_06 As MyButton
    Friend WithEvents B_Delay_Ch_06 As MyButton
    Friend WithEvents B_Channel_Ch_06 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_08 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_07 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_06 As MyCheckBox
    Friend WithEvents CB_Mono78 As MyCheckBox
    Friend WithEvents CB_Mono56 As MyCheckBox
    Friend WithEvents B_DelayOnOff_In_05 As MyCheckBox
    Friend WithEvents B_DelayOnOff_Ch_05 As MyCheckBox
    Friend WithEvents B_MuteOnOff_In_08 As MyCheckBox
    Friend WithEvents B_MuteOnOff_In_07 As MyCheckBox
    Friend WithEvents B_MuteOnOff_In_06 As MyCheckBox
    Friend WithEvents B_Input_In_08 As MyCheckBox
    Friend WithEvents B_Input_In_07 As MyCheckBox
    Friend WithEvents B_Input_In_06 As MyCheckBox
    Friend WithEvents B_Delay_In_06 As MyButton
    Friend WithEvents B_EQOnOff_In_06 As MyCheckBox
    Friend WithEvents B_Delay_In_07 As MyButton
    Friend WithEvents B_EQOnOff_In_07 As MyCheckBox
    Friend WithEvents B_Delay_In_08 As MyButton
    Friend WithEvents B_EQOnOff_In_08 As MyCheckBox
    Friend WithEvents B_Input_In_05 As MyCheckBox
    Friend WithEvents B_EQOnOff_In_05 As MyCheckBox
    Friend WithEvents B_Delay_In_05 As MyButton
    Friend WithEvents B_Channel_Ch_05 As MyCheckBox
    Friend WithEvents B_Delay_Ch_05 As MyButton
End Class
