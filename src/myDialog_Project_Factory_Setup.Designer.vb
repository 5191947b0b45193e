Partial Class myDialog_Project_Factory_Setup
    Inherits MyDialog

    ''' <summary>
    ''' The controls the dialog's code uses, in three columns: PIN, delays and welcome text; preset
    ''' access, volume encoder, reference and documentation; factory presets and the factory memory
    ''' buttons. The store check boxes sit in the headers of their group boxes (GB_Enable).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Place = Sub(Parent As Control, Ctrl As Control, Name As String, Text As String, X As Integer, Y As Integer, W As Integer, H As Integer)
                        Ctrl.Name = Name
                        Ctrl.Text = Text
                        Ctrl.SetBounds(X, Y, W, H)
                        If TypeOf Ctrl Is Label Then Ctrl.BackColor = Color.Transparent
                        Parent.Controls.Add(Ctrl)
                    End Sub
        Me.SuspendLayout()
        GB_Factory_Pin = New MyGroupBox() : GB_Factory_Delays = New MyGroupBox() : GB_Welcome_Text_User = New MyGroupBox()
        GB_Preset_Access_Factory = New MyGroupBox() : GB_Volume_Encoder = New MyGroupBox() : GB_Project_Reference = New MyGroupBox()
        GB_Project_Documentation = New MyGroupBox() : GB_Factory_Presets = New MyGroupBox() : GB_Factory_Flash = New MyGroupBox()
        Place(Me, GB_Factory_Pin, "GB_Factory_Pin", "Factory Pin", 10, 35, 310, 105)
        Place(Me, GB_Factory_Delays, "GB_Factory_Delays", "Factory Delays [m]", 10, 150, 310, 265)
        Place(Me, GB_Welcome_Text_User, "GB_Welcome_Text_User", "Factory Welcome Text", 10, 425, 310, 182)
        Place(Me, GB_Preset_Access_Factory, "GB_Preset_Access_Factory", "Preset Access", 330, 35, 300, 105)
        Place(Me, GB_Volume_Encoder, "GB_Volume_Encoder", "Volume Encoder", 330, 150, 300, 80)
        Place(Me, GB_Project_Reference, "GB_Project_Reference", "Project Reference (60)", 330, 240, 300, 85)
        Place(Me, GB_Project_Documentation, "GB_Project_Documentation", "Project Documentation", 330, 335, 300, 265)
        Place(Me, GB_Factory_Presets, "GB_Factory_Presets", "Factory Presets", 640, 35, 230, 290)
        Place(Me, GB_Factory_Flash, "GB_Factory_Flash", "Factory Memory", 640, 335, 230, 265)

        ' Factory Pin and supplier ID
        L_Factory_Pin = New Label() : TB_Factory_Pin = New TextBox() : Label10 = New Label() : TB_Factory_Supplier_ID = New TextBox() : L_Factory_Pin_Info = New Label()
        Place(GB_Factory_Pin, L_Factory_Pin, "L_Factory_Pin", "Pin:", 10, 32, 90, 18)
        Place(GB_Factory_Pin, TB_Factory_Pin, "TB_Factory_Pin", "", 110, 32, 60, 18)
        Place(GB_Factory_Pin, Label10, "Label10", "Supplier ID:", 10, 56, 90, 18)
        Place(GB_Factory_Pin, TB_Factory_Supplier_ID, "TB_Factory_Supplier_ID", "", 110, 56, 60, 18)
        Place(GB_Factory_Pin, L_Factory_Pin_Info, "L_Factory_Pin_Info", "", 10, 80, 290, 18)
        TB_Factory_Pin.MaxLength = 4
        TB_Factory_Supplier_ID.MaxLength = 4

        ' Factory delays: inputs 1..8 left, channels A..H right
        TB_1 = New TextBox() : TB_2 = New TextBox() : TB_3 = New TextBox() : TB_4 = New TextBox() : TB_5 = New TextBox() : TB_6 = New TextBox() : TB_7 = New TextBox() : TB_8 = New TextBox()
        TB_A = New TextBox() : TB_B = New TextBox() : TB_C = New TextBox() : TB_D = New TextBox() : TB_E = New TextBox() : TB_F = New TextBox() : TB_G = New TextBox() : TB_H = New TextBox()
        L_1 = New Label() : L_2 = New Label() : L_3 = New Label() : L_4 = New Label() : L_5 = New Label() : L_6 = New Label() : L_7 = New Label() : L_8 = New Label()
        L_A = New Label() : L_B = New Label() : L_C = New Label() : L_D = New Label() : L_E = New Label() : L_F = New Label() : L_G = New Label() : L_H = New Label()
        Dim In_TB() As TextBox = {TB_1, TB_2, TB_3, TB_4, TB_5, TB_6, TB_7, TB_8}
        Dim Ch_TB() As TextBox = {TB_A, TB_B, TB_C, TB_D, TB_E, TB_F, TB_G, TB_H}
        Dim In_L() As Label = {L_1, L_2, L_3, L_4, L_5, L_6, L_7, L_8}
        Dim Ch_L() As Label = {L_A, L_B, L_C, L_D, L_E, L_F, L_G, L_H}
        For Idx As Integer = 0 To 7
            Place(GB_Factory_Delays, In_L(Idx), "L_" & (Idx + 1), "Input " & (Idx + 1), 10, 32 + Idx * 22, 65, 18)
            Place(GB_Factory_Delays, In_TB(Idx), "TB_" & (Idx + 1), "0", 80, 32 + Idx * 22, 60, 18)
            Place(GB_Factory_Delays, Ch_L(Idx), "L_" & Chr(65 + Idx), "Channel " & Chr(65 + Idx), 160, 32 + Idx * 22, 75, 18)
            Place(GB_Factory_Delays, Ch_TB(Idx), "TB_" & Chr(65 + Idx), "0", 240, 32 + Idx * 22, 60, 18)
        Next
        CB_Store_Delays = New MyCheckBox_cross() : L_Sum_Delays = New Label() : L_Meter_Used = New Label() : Label4 = New Label() : L_Meter_Remaining = New Label() : B_default_ms_from_RENBELIX = New MyButton()
        Place(GB_Factory_Delays, CB_Store_Delays, "CB_Store_Delays", "", 6, 5, 18, 18)
        Place(GB_Factory_Delays, L_Sum_Delays, "L_Sum_Delays", "Used:", 10, 210, 60, 18)
        Place(GB_Factory_Delays, L_Meter_Used, "L_Meter_Used", "0", 80, 210, 60, 18)
        Place(GB_Factory_Delays, Label4, "Label4", "Remaining:", 160, 210, 75, 18)
        Place(GB_Factory_Delays, L_Meter_Remaining, "L_Meter_Remaining", "0", 240, 210, 60, 18)
        Place(GB_Factory_Delays, B_default_ms_from_RENBELIX, "B_default_ms_from_RENBELIX", "Default Delays from RENBELIX", 10, 232, 290, 26)

        ' Factory welcome text
        CB_Store_Welcome_Text = New MyCheckBox_cross() : CB_permit_Welcome_Text_User = New MyCheckBox_cross() : L_Info_Welcome_Text_Jumper_4 = New Label()
        TB_Welcome_Message_1 = New TextBox() : TB_Welcome_Message_2 = New TextBox() : TB_Welcome_Message_3 = New TextBox() : TB_Welcome_Message_4 = New TextBox()
        L_Welcome_Message_1 = New Label() : L_Welcome_Message_2 = New Label() : L_Welcome_Message_3 = New Label() : L_Welcome_Message_4 = New Label()
        Dim W_TB() As TextBox = {TB_Welcome_Message_1, TB_Welcome_Message_2, TB_Welcome_Message_3, TB_Welcome_Message_4}
        Dim W_L() As Label = {L_Welcome_Message_1, L_Welcome_Message_2, L_Welcome_Message_3, L_Welcome_Message_4}
        For Idx As Integer = 0 To 3
            Place(GB_Welcome_Text_User, W_L(Idx), "L_Welcome_Message_" & (Idx + 1), "Line " & (Idx + 1), 10, 32 + Idx * 22, 50, 18)
            Place(GB_Welcome_Text_User, W_TB(Idx), "TB_Welcome_Message_" & (Idx + 1), "", 65, 32 + Idx * 22, 160, 18)
            W_TB(Idx).Font = New Font("Consolas", 9.75!, FontStyle.Regular, GraphicsUnit.Point)
            W_TB(Idx).MaxLength = 16
        Next
        Place(GB_Welcome_Text_User, CB_Store_Welcome_Text, "CB_Store_Welcome_Text", "", 6, 5, 18, 18)
        Place(GB_Welcome_Text_User, CB_permit_Welcome_Text_User, "CB_permit_Welcome_Text_User", "User may set an own welcome text", 10, 122, 255, 20)
        Place(GB_Welcome_Text_User, L_Info_Welcome_Text_Jumper_4, "L_Info_Welcome_Text_Jumper_4", "", 10, 144, 290, 30)

        ' Preset access and volume encoder (Flags A)
        CB_Store_Preset_Access = New MyCheckBox_cross() : RB_Preset_Access_User_can_decide = New MyRadioButton_cross() : RB_Preset_Access_Factory_allowed = New MyRadioButton_cross() : RB_Preset_Access_Factory_denied = New MyRadioButton_cross()
        Place(GB_Preset_Access_Factory, CB_Store_Preset_Access, "CB_Store_Preset_Access", "", 6, 5, 18, 18)
        Place(GB_Preset_Access_Factory, RB_Preset_Access_User_can_decide, "RB_Preset_Access_User_can_decide", "User can decide", 10, 32, 280, 20)
        Place(GB_Preset_Access_Factory, RB_Preset_Access_Factory_allowed, "RB_Preset_Access_Factory_allowed", "Access permanently allowed", 10, 54, 280, 20)
        Place(GB_Preset_Access_Factory, RB_Preset_Access_Factory_denied, "RB_Preset_Access_Factory_denied", "Access permanently denied", 10, 76, 280, 20)
        CB_Store_Volume_Encoder = New MyCheckBox_cross() : CB_Volume_Encoder_Disabled = New MyCheckBox_cross() : CB_Volume_Encoder_Permanent_on = New MyCheckBox_cross()
        Place(GB_Volume_Encoder, CB_Store_Volume_Encoder, "CB_Store_Volume_Encoder", "", 6, 5, 18, 18)
        Place(GB_Volume_Encoder, CB_Volume_Encoder_Disabled, "CB_Volume_Encoder_Disabled", "Disabled", 10, 32, 100, 20)
        Place(GB_Volume_Encoder, CB_Volume_Encoder_Permanent_on, "CB_Volume_Encoder_Permanent_on", "Permanent on", 10, 54, 130, 20)

        ' Project reference and documentation
        CB_Store_Project_Reference = New MyCheckBox_cross() : TB_Project_Reference = New TextBox()
        Place(GB_Project_Reference, CB_Store_Project_Reference, "CB_Store_Project_Reference", "", 6, 5, 18, 18)
        Place(GB_Project_Reference, TB_Project_Reference, "TB_Project_Reference", "", 10, 32, 280, 45)
        TB_Project_Reference.Multiline = True
        TB_Project_Reference.MaxLength = 60
        Label8 = New Label() : TB_Project_Date = New TextBox() : Label6 = New Label() : TB_Project_Author = New TextBox() : Label9 = New Label() : TB_Proiect_Memo = New TextBox()
        Place(GB_Project_Documentation, Label8, "Label8", "Date:", 10, 32, 60, 18)
        Place(GB_Project_Documentation, TB_Project_Date, "TB_Project_Date", "", 75, 32, 215, 18)
        Place(GB_Project_Documentation, Label6, "Label6", "Author:", 10, 56, 60, 18)
        Place(GB_Project_Documentation, TB_Project_Author, "TB_Project_Author", "", 75, 56, 215, 18)
        Place(GB_Project_Documentation, Label9, "Label9", "Memo:", 10, 80, 60, 18)
        Place(GB_Project_Documentation, TB_Proiect_Memo, "TB_Proiect_Memo", "", 75, 80, 215, 175)
        TB_Project_Date.ReadOnly = True
        TB_Proiect_Memo.Multiline = True

        ' Factory presets
        CB_Store_Factory_Presets = New MyCheckBox_cross() : RB_Factory_Presets_Store_all = New RadioButton() : RB_Factory_Presets_no_Storage = New RadioButton() : L_Store_xx_Presets = New Label()
        Place(GB_Factory_Presets, CB_Store_Factory_Presets, "CB_Store_Factory_Presets", "", 6, 5, 18, 18)
        Place(GB_Factory_Presets, RB_Factory_Presets_Store_all, "RB_Factory_Presets_Store_all", "Store all", 10, 32, 100, 20)
        Place(GB_Factory_Presets, RB_Factory_Presets_no_Storage, "RB_Factory_Presets_no_Storage", "No Storage", 115, 32, 105, 20)
        Place(GB_Factory_Presets, L_Store_xx_Presets, "L_Store_xx_Presets", "", 10, 58, 210, 225)

        ' Factory memory: state and buttons
        L_Project_Setup = New Label() : L_Status = New Label() : L_Flash_Info = New Label()
        B_Load_Setup_from_RENBELIX = New MyButton() : B_Erase_Factory_Setup = New MyButton() : B_Store_Factory_Setup = New MyButton()
        Place(GB_Factory_Flash, L_Project_Setup, "L_Project_Setup", "", 10, 30, 210, 18)
        Place(GB_Factory_Flash, L_Status, "L_Status", "", 10, 50, 210, 50)
        Place(GB_Factory_Flash, L_Flash_Info, "L_Flash_Info", "", 10, 102, 210, 50)
        Place(GB_Factory_Flash, B_Load_Setup_from_RENBELIX, "B_Load_Setup_from_RENBELIX", "Load current Setup from RENBELIX", 10, 155, 210, 30)
        Place(GB_Factory_Flash, B_Erase_Factory_Setup, "B_Erase_Factory_Setup", "Erase Factory Memory", 10, 192, 210, 30)
        Place(GB_Factory_Flash, B_Store_Factory_Setup, "B_Store_Factory_Setup", "Store Factory Memory", 10, 229, 210, 30)

        PB_Project_Setup = New MyProgressBar()
        Place(Me, PB_Project_Setup, "PB_Project_Setup", "", 10, 615, 860, 8)
        Timer1 = New Timer() With {.Interval = 2000}

        Me.BackColor = Color.FromArgb(48, 48, 48)
        Me.ForeColor = Color.Gainsboro
        Me.Form_Header_Text = "Project Factory Setup"
        Me.Name = "myDialog_Project_Factory_Setup"
        Me.ResumeLayout(False)
    End Sub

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
