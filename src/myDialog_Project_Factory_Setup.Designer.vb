Partial Class myDialog_Project_Factory_Setup
    Inherits MyDialog

    Friend WithEvents L_Meter_Used As Label
    Friend WithEvents L_Sum_Delays As Label

    Friend WithEvents TB_1 As TextBox
    Friend WithEvents L_1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents L_Meter_Remaining As Label
    Friend WithEvents L_2 As Label
    Friend WithEvents TB_2 As TextBox
    Friend WithEvents L_3 As Label
    Friend WithEvents TB_3 As TextBox
    Friend WithEvents L_4 As Label
    Friend WithEvents TB_4 As TextBox
    Friend WithEvents L_5 As Label
    Friend WithEvents L_6 As Label
    Friend WithEvents L_7 As Label
    Friend WithEvents TB_5 As TextBox
    Friend WithEvents L_8 As Label
    Friend WithEvents TB_6 As TextBox
    Friend WithEvents TB_7 As TextBox
    Friend WithEvents TB_8 As TextBox
    Friend WithEvents L_A As Label
    Friend WithEvents L_E As Label
    Friend WithEvents L_B As Label
    Friend WithEvents L_F As Label
    Friend WithEvents L_C As Label
    Friend WithEvents TB_A As TextBox
    Friend WithEvents L_G As Label
    Friend WithEvents TB_E As TextBox
    Friend WithEvents L_D As Label
    Friend WithEvents L_H As Label
    Friend WithEvents TB_B As TextBox
    Friend WithEvents TB_F As TextBox
    Friend WithEvents TB_C As TextBox
    Friend WithEvents TB_G As TextBox
    Friend WithEvents TB_D As TextBox
    Friend WithEvents TB_H As TextBox
    Friend WithEvents B_Load_Setup_from_RENBELIX As MyButton
    Friend WithEvents GB_Factory_Delays As MyGroupBox
    Friend WithEvents GB_Welcome_Text_User As MyGroupBox
    Friend WithEvents TB_Welcome_Message_1 As TextBox
    Friend WithEvents L_Welcome_Message_1 As Label
    Friend WithEvents L_Welcome_Message_2 As Label
    Friend WithEvents L_Welcome_Message_3 As Label
    Friend WithEvents TB_Welcome_Message_4 As TextBox
    Friend WithEvents L_Welcome_Message_4 As Label
End Class
