Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

#Region "Windows Form Designer generated code"
    Friend WithEvents B_EQOnOff_Ch_04 As MyCheckBox
    Friend WithEvents B_LinkAB_Ch_01 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_01 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_02 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_03 As MyCheckBox
    Friend WithEvents B_LPFOnOff_Ch_04 As MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_01 As MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_02 As MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_03 As MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_04 As MyCheckBox
    Friend WithEvents B_LinkAD_Ch_02 As MyCheckBox
    Friend WithEvents B_LinkCD_Ch_03 As MyCheckBox
    Friend WithEvents L_Ch_Link As System.Windows.Forms.Label
    Friend WithEvents B_EQ_Ch_01 As MyButton
    Friend WithEvents MyEQButton1 As MyButton
    Friend WithEvents B_EQ_Ch_04 As MyButton
    Friend WithEvents B_EQ_Ch_02 As MyButton
    Friend WithEvents B_EQ_Ch_03 As MyButton
    Friend WithEvents B_Channel_Ch_01 As MyCheckBox
    Friend WithEvents B_Input_In_01 As MyCheckBox
    Friend WithEvents B_Input_In_02 As MyCheckBox
    Friend WithEvents B_Input_In_03 As MyCheckBox
    Friend WithEvents B_Input_In_04 As MyCheckBox
    Friend WithEvents B_Channel_Ch_02 As MyCheckBox
    Friend WithEvents B_Channel_Ch_03 As MyCheckBox
    Friend WithEvents B_Channel_Ch_04 As MyCheckBox
    Friend WithEvents B_EQ_In_01 As MyButton
    Friend WithEvents B_EQ_In_02 As MyButton
    Friend WithEvents B_EQ_In_03 As MyButton
    Friend WithEvents B_EQ_In_04 As MyButton
    Friend WithEvents B_Link12_In_01 As MyCheckBox
    Friend WithEvents B_Link14_In_02 As MyCheckBox
#End Region

End Class
