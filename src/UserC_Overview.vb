' Declares, in one part of a partial user control, event-capable MyCheckBox and MyButton fields
' for channels 05 to 08, pairing on/off toggles with buttons of the same stem such as HPF, LPF,
' Delay and Limiter.
Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these fields, and assigning a different
    ''' control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents B_HPFOnOff_Ch_07 As MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_08 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_05 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_06 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_07 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_08 As MyCheckBox
    Friend WithEvents B_LinkEF_Ch_05 As MyCheckBox
    Friend WithEvents B_LPF_Ch_08 As MyButton
    Friend WithEvents B_EQOnOff_Ch_08 As MyCheckBox
    Friend WithEvents B_Channel_Ch_08 As MyCheckBox
    Friend WithEvents B_HPF_Ch_08 As MyButton
    Friend WithEvents B_LimiterOnOff_Ch_08 As MyCheckBox
    Friend WithEvents B_DelayOnOff_Ch_08 As MyCheckBox
    Friend WithEvents B_Delay_Ch_08 As MyButton
    Friend WithEvents B_Limiter_Ch_08 As MyButton
    Friend WithEvents B_LPF_Ch_07 As MyButton
    Friend WithEvents B_EQOnOff_Ch_07 As MyCheckBox
    Friend WithEvents B_Channel_Ch_07 As MyCheckBox
    Friend WithEvents B_LimiterOnOff_Ch_07 As MyCheckBox
    Friend WithEvents B_Delay_Ch_07 As MyButton
    Friend WithEvents B_DelayOnOff_Ch_07 As MyCheckBox
    Friend WithEvents B_HPF_Ch_07 As MyButton
    Friend WithEvents B_LPF_Ch_06 As MyButton
    Friend WithEvents B_EQOnOff_Ch_06 As MyCheckBox
    Friend WithEvents B_LimiterOnOff_Ch_06 As MyCheckBox

End Class
