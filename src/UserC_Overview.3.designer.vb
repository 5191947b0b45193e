Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'PuÃ² essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'B_LPFOnOff_Ch_08
        '
        Me.B_LPFOnOff_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.Name = "B_LPFOnOff_Ch_08"
        Me.B_LPFOnOff_Ch_08.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_08.TabIndex = 85
        Me.B_LPFOnOff_Ch_08.TabStop = False
        Me.B_LPFOnOff_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_08.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_08.Use_Separator = False
        Me.B_LPFOnOff_Ch_08.UseVisualStyleBackColor = False
        '
        'B_LPF_Ch_08
        '
        Me.B_LPF_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_08.Location = New System.Drawing.Point(862, 343)
        Me.B_LPF_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_08.My_Channel = Nothing
        Me.B_LPF_Ch_08.My_Check_PW = False
        Me.B_LPF_Ch_08.My_Delay_Percent = 0!
        Me.B_LPF_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_08.My_Enabled = False
        Me.B_LPF_Ch_08.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_08.My_InputEQ = Nothing
        Me.B_LPF_Ch_08.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_08.My_Suppress_Wheel = False
        Me.B_LPF_Ch_08.My_Text = Nothing
        Me.B_LPF_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_08.Name = "B_LPF_Ch_08"
        Me.B_LPF_Ch_08.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_08.TabIndex = 84
        Me.B_LPF_Ch_08.TabStop = False
        Me.B_LPF_Ch_08.Use_Normal_Enabled = False
        Me.B_LPF_Ch_08.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_Ch_08
        '
        Me.B_EQOnOff_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_08.AutoCheck = False
        Me.B_EQOnOff_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_08.Location = New System.Drawing.Point(960, 346)
        Me.B_EQOnOff_Ch_08.My_Check_PW = True
        Me.B_EQOnOff_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_Enabled = True
        Me.B_EQOnOff_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_08.My_Text = "Off"
        Me.B_EQOnOff_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_08.Name = "B_EQOnOff_Ch_08"
        Me.B_EQOnOff_Ch_08.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_08.TabIndex = 83
        Me.B_EQOnOff_Ch_08.TabStop = False
        Me.B_EQOnOff_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_08.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_08.Use_Separator = False
        Me.B_EQOnOff_Ch_08.UseVisualStyleBackColor = False
        '
        'B_Channel_Ch_08
        '
        Me.B_Channel_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_08.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_08.Location = New System.Drawing.Point(1234, 347)
        Me.B_Channel_Ch_08.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_08.My_Check_PW = False
        Me.B_Channel_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_08.My_Enabled = True
        Me.B_Channel_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_08.My_Text = "Channel H"
        Me.B_Channel_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_08.Name = "B_Channel_Ch_08"
        Me.B_Channel_Ch_08.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_08.TabIndex = 25
        Me.B_Channel_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_08.Use_Normal_Enabled = False
        Me.B_Channel_Ch_08.Use_Separator = False
        Me.B_Channel_Ch_08.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_08
        '
        Me.B_HPF_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_08.Location = New System.Drawing.Point(736, 343)
        Me.B_HPF_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_08.My_Channel = Nothing
        Me.B_HPF_Ch_08.My_Check_PW = False
        Me.B_HPF_Ch_08.My_Delay_Percent = 0!
        Me.B_HPF_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_08.My_Enabled = False
        Me.B_HPF_Ch_08.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_08.My_InputEQ = Nothing
        Me.B_HPF_Ch_08.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_08.My_Suppress_Wheel = False
        Me.B_HPF_Ch_08.My_Text = Nothing
        Me.B_HPF_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_08.Name = "B_HPF_Ch_08"
        Me.B_HPF_Ch_08.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_08.TabIndex = 82
        Me.B_HPF_Ch_08.TabStop = False
        Me.B_HPF_Ch_08.Use_Normal_Enabled = False
        Me.B_HPF_Ch_08.UseVisualStyleBackColor = True
        '
        'B_LimiterOnOff_Ch_08
        '
        Me.B_LimiterOnOff_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_08.AutoCheck = False
        Me.B_LimiterOnOff_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.Location = New System.Drawing.Point(1057, 346)
        Me.B_LimiterOnOff_Ch_08.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_Enabled = True
        Me.B_LimiterOnOff_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_08.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_08.Name = "B_LimiterOnOff_Ch_08"
        Me.B_LimiterOnOff_Ch_08.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_08.TabIndex = 81
        Me.B_LimiterOnOff_Ch_08.TabStop = False
        Me.B_LimiterOnOff_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_08.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_08.Use_Separator = False
        Me.B_LimiterOnOff_Ch_08.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_Ch_08
        '
        Me.B_DelayOnOff_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_08.AutoCheck = False
        Me.B_DelayOnOff_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.Location = New System.Drawing.Point(1142, 346)
        Me.B_DelayOnOff_Ch_08.My_Check_PW = True
        Me.B_DelayOnOff_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_Enabled = True
        Me.B_DelayOnOff_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_08.My_Text = "Off"
        Me.B_DelayOnOff_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_08.Name = "B_DelayOnOff_Ch_08"
        Me.B_DelayOnOff_Ch_08.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_08.TabIndex = 87
        Me.B_DelayOnOff_Ch_08.TabStop = False
        Me.B_DelayOnOff_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_08.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_08.Use_Separator = False
        Me.B_DelayOnOff_Ch_08.UseVisualStyleBackColor = False
        '
        'B_Delay_Ch_08
        '
        Me.B_Delay_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_08.Location = New System.Drawing.Point(1168, 346)
        Me.B_Delay_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_08.My_Channel = Nothing
        Me.B_Delay_Ch_08.My_Check_PW = False
        Me.B_Delay_Ch_08.My_Delay_Percent = 0!
        Me.B_Delay_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_08.My_Enabled = False
        Me.B_Delay_Ch_08.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_08.My_InputEQ = Nothing
        Me.B_Delay_Ch_08.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_08.My_Suppress_Wheel = False
        Me.B_Delay_Ch_08.My_Text = Nothing
        Me.B_Delay_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_08.Name = "B_Delay_Ch_08"
        Me.B_Delay_Ch_08.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_08.TabIndex = 11
        Me.B_Delay_Ch_08.TabStop = False
        Me.B_Delay_Ch_08.Use_Normal_Enabled = False
        Me.B_Delay_Ch_08.UseVisualStyleBackColor = True
        '
        'B_Limiter_Ch_08
        '
        Me.B_Limiter_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_08.Location = New System.Drawing.Point(1084, 346)
        Me.B_Limiter_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_08.My_Channel = Nothing
        Me.B_Limiter_Ch_08.My_Check_PW = False
        Me.B_Limiter_Ch_08.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_08.My_Enabled = False
        Me.B_Limiter_Ch_08.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_08.My_InputEQ = Nothing
        Me.B_Limiter_Ch_08.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_08.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_08.My_Text = Nothing
        Me.B_Limiter_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_08.Name = "B_Limiter_Ch_08"
        Me.B_Limiter_Ch_08.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_08.TabIndex = 10
        Me.B_Limiter_Ch_08.TabStop = False
        Me.B_Limiter_Ch_08.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_08.UseVisualStyleBackColor = True
        '
        'B_LPF_Ch_07
        '
        Me.B_LPF_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_07.Location = New System.Drawing.Point(862, 299)
        Me.B_LPF_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_07.My_Channel = Nothing
        Me.B_LPF_Ch_07.My_Check_PW = False
        Me.B_LPF_Ch_07.My_Delay_Percent = 0!
        Me.B_LPF_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_07.My_Enabled = False
        Me.B_LPF_Ch_07.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_07.My_InputEQ = Nothing
        Me.B_LPF_Ch_07.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_07.My_Suppress_Wheel = False
        Me.B_LPF_Ch_07.My_Text = Nothing
        Me.B_LPF_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_07.Name = "B_LPF_Ch_07"
        Me.B_LPF_Ch_07.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_07.TabIndex = 80
        Me.B_LPF_Ch_07.TabStop = False
        Me.B_LPF_Ch_07.Use_Normal_Enabled = False
        Me.B_LPF_Ch_07.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_Ch_07
        '
        Me.B_EQOnOff_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_07.AutoCheck = False
        Me.B_EQOnOff_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_07.Location = New System.Drawing.Point(960, 302)
        Me.B_EQOnOff_Ch_07.My_Check_PW = True
        Me.B_EQOnOff_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_Enabled = True
        Me.B_EQOnOff_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_07.My_Text = "Off"
        Me.B_EQOnOff_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_07.Name = "B_EQOnOff_Ch_07"
        Me.B_EQOnOff_Ch_07.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_07.TabIndex = 78
        Me.B_EQOnOff_Ch_07.TabStop = False
        Me.B_EQOnOff_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_07.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_07.Use_Separator = False
        Me.B_EQOnOff_Ch_07.UseVisualStyleBackColor = False
        '
        'B_Channel_Ch_07
        '
        Me.B_Channel_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_07.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_07.Location = New System.Drawing.Point(1234, 303)
        Me.B_Channel_Ch_07.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_07.My_Check_PW = False
        Me.B_Channel_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_07.My_Enabled = True
        Me.B_Channel_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_07.My_Text = "Channel G"
        Me.B_Channel_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_07.Name = "B_Channel_Ch_07"
        Me.B_Channel_Ch_07.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_07.TabIndex = 34
        Me.B_Channel_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_07.Use_Normal_Enabled = False
        Me.B_Channel_Ch_07.Use_Separator = False
        Me.B_Channel_Ch_07.UseVisualStyleBackColor = False
        '
        'B_LimiterOnOff_Ch_07
        '
        Me.B_LimiterOnOff_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_07.AutoCheck = False
        Me.B_LimiterOnOff_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.Location = New System.Drawing.Point(1057, 302)
        Me.B_LimiterOnOff_Ch_07.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_Enabled = True
        Me.B_LimiterOnOff_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_07.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_07.Name = "B_LimiterOnOff_Ch_07"
        Me.B_LimiterOnOff_Ch_07.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_07.TabIndex = 77
        Me.B_LimiterOnOff_Ch_07.TabStop = False
        Me.B_LimiterOnOff_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_07.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_07.Use_Separator = False
        Me.B_LimiterOnOff_Ch_07.UseVisualStyleBackColor = False
        '
        'B_Delay_Ch_07
        '
        Me.B_Delay_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_07.Location = New System.Drawing.Point(1168, 302)
        Me.B_Delay_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_07.My_Channel = Nothing
        Me.B_Delay_Ch_07.My_Check_PW = False
        Me.B_Delay_Ch_07.My_Delay_Percent = 0!
        Me.B_Delay_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_07.My_Enabled = False
        Me.B_Delay_Ch_07.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_07.My_InputEQ = Nothing
        Me.B_Delay_Ch_07.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_07.My_Suppress_Wheel = False
        Me.B_Delay_Ch_07.My_Text = Nothing
        Me.B_Delay_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_07.Name = "B_Delay_Ch_07"
        Me.B_Delay_Ch_07.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_07.TabIndex = 9
        Me.B_Delay_Ch_07.TabStop = False
        Me.B_Delay_Ch_07.Use_Normal_Enabled = False
        Me.B_Delay_Ch_07.UseVisualStyleBackColor = True
        '
        'B_Limiter_Ch_07
        '
        Me.B_Limiter_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_07.Location = New System.Drawing.Point(1084, 302)
        Me.B_Limiter_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_07.My_Channel = Nothing
        Me.B_Limiter_Ch_07.My_Check_PW = False
        Me.B_Limiter_Ch_07.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_07.My_Enabled = False
        Me.B_Limiter_Ch_07.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_07.My_InputEQ = Nothing
        Me.B_Limiter_Ch_07.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_07.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_07.My_Text = Nothing
        Me.B_Limiter_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_07.Name = "B_Limiter_Ch_07"
        Me.B_Limiter_Ch_07.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_07.TabIndex = 8
        Me.B_Limiter_Ch_07.TabStop = False
        Me.B_Limiter_Ch_07.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_07.UseVisualStyleBackColor = True
        '
        'B_DelayOnOff_Ch_07
        '
        Me.B_DelayOnOff_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_07.AutoCheck = False
        Me.B_DelayOnOff_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.Location = New System.Drawing.Point(1142, 302)
        Me.B_DelayOnOff_Ch_07.My_Check_PW = True
        Me.B_DelayOnOff_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_Enabled = True
        Me.B_DelayOnOff_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_07.My_Text = "Off"
        Me.B_DelayOnOff_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_07.Name = "B_DelayOnOff_Ch_07"
        Me.B_DelayOnOff_Ch_07.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_07.TabIndex = 76
        Me.B_DelayOnOff_Ch_07.TabStop = False
        Me.B_DelayOnOff_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_07.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_07.Use_Separator = False
        Me.B_DelayOnOff_Ch_07.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_07
        '
        Me.B_HPF_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_07.Location = New System.Drawing.Point(736, 299)
        Me.B_HPF_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_07.My_Channel = Nothing
        Me.B_HPF_Ch_07.My_Check_PW = False
        Me.B_HPF_Ch_07.My_Delay_Percent = 0!
        Me.B_HPF_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_07.My_Enabled = False
        Me.B_HPF_Ch_07.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_07.My_InputEQ = Nothing
        Me.B_HPF_Ch_07.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_07.My_Suppress_Wheel = False
        Me.B_HPF_Ch_07.My_Text = Nothing
        Me.B_HPF_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_07.Name = "B_HPF_Ch_07"
        Me.B_HPF_Ch_07.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_07.TabIndex = 54
        Me.B_HPF_Ch_07.TabStop = False
        Me.B_HPF_Ch_07.Use_Normal_Enabled = False
        Me.B_HPF_Ch_07.UseVisualStyleBackColor = True
        '
        'B_LPF_Ch_06
        '
        Me.B_LPF_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_06.Location = New System.Drawing.Point(862, 255)
        Me.B_LPF_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_06.My_Channel = Nothing
        Me.B_LPF_Ch_06.My_Check_PW = False
        Me.B_LPF_Ch_06.My_Delay_Percent = 0!
        Me.B_LPF_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_06.My_Enabled = False
        Me.B_LPF_Ch_06.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_06.My_InputEQ = Nothing
        Me.B_LPF_Ch_06.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_06.My_Suppress_Wheel = False
        Me.B_LPF_Ch_06.My_Text = Nothing
        Me.B_LPF_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_06.Name = "B_LPF_Ch_06"
        Me.B_LPF_Ch_06.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_06.TabIndex = 75
        Me.B_LPF_Ch_06.TabStop = False
        Me.B_LPF_Ch_06.Use_Normal_Enabled = False
        Me.B_LPF_Ch_06.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_Ch_06
        '
        Me.B_EQOnOff_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_06.AutoCheck = False
        Me.B_EQOnOff_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_06.Location = New System.Drawing.Point(960, 258)
        Me.B_EQOnOff_Ch_06.My_Check_PW = True
        Me.B_EQOnOff_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_Enabled = True
        Me.B_EQOnOff_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_06.My_Text = "Off"
        Me.B_EQOnOff_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_06.Name = "B_EQOnOff_Ch_06"
        Me.B_EQOnOff_Ch_06.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_06.TabIndex = 74
        Me.B_EQOnOff_Ch_06.TabStop = False
        Me.B_EQOnOff_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_06.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_06.Use_Separator = False
        Me.B_EQOnOff_Ch_06.UseVisualStyleBackColor = False
        '
        'B_LimiterOnOff_Ch_06
        '
        Me.B_LimiterOnOff_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_06.AutoCheck = False
        Me.B_LimiterOnOff_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.Location = New System.Drawing.Point(1057, 258)
        Me.B_LimiterOnOff_Ch_06.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_Enabled = True
        Me.B_LimiterOnOff_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_06.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_06.Name = "B_LimiterOnOff_Ch_06"
        Me.B_LimiterOnOff_Ch_06.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_06.TabIndex = 73
        Me.B_LimiterOnOff_Ch_06.TabStop = False
        Me.B_LimiterOnOff_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_06.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_06.Use_Separator = False
        Me.B_LimiterOnOff_Ch_06.UseVisualStyleBackColor = False
        '
        'B_Limiter_Ch_06
        '
        Me.B_Limiter_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_06.Location = New System.Drawing.Point(1084, 258)
        Me.B_Limiter_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_06.My_Channel = Nothing
        Me.B_Limiter_Ch_06.My_Check_PW = False
        Me.B_Limiter_Ch_06.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_06.My_Enabled = False
        Me.B_Limiter_Ch_06.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_06.My_InputEQ = Nothing
        Me.B_Limiter_Ch_06.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_06.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_06.My_Text = Nothing
        Me.B_Limiter_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_06.Name = "B_Limiter_Ch_06"
        Me.B_Limiter_Ch_06.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_06.TabIndex = 6
        Me.B_Limiter_Ch_06.TabStop = False
        Me.B_Limiter_Ch_06.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_06.UseVisualStyleBackColor = True
        '
        'B_DelayOnOff_Ch_06
        '
        Me.B_DelayOnOff_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_06.AutoCheck = False
        Me.B_DelayOnOff_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.Location = New System.Drawing.Point(1142, 258)
        Me.B_DelayOnOff_Ch_06.My_Check_PW = True
        Me.B_DelayOnOff_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_Enabled = True
        Me.B_DelayOnOff_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_06.My_Text = "Off"
        Me.B_DelayOnOff_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_06.Name = "B_DelayOnOff_Ch_06"
        Me.B_DelayOnOff_Ch_06.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_06.TabIndex = 55
        Me.B_DelayOnOff_Ch_06.TabStop = False
        Me.B_DelayOnOff_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_06.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_06.Use_Separator = False
        Me.B_DelayOnOff_Ch_06.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_06
        '
        Me.B_HPF_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_06.Location = New System.Drawing.Point(736, 255)
        Me.B_HPF_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_06.My_Channel = Nothing
        Me.B_HPF_Ch_06.My_Check_PW = False
        Me.B_HPF_Ch_06.My_Delay_Percent = 0!
        Me.B_HPF_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_06.My_Enabled = False
        Me.B_HPF_Ch_06.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_06.My_InputEQ = Nothing
        Me.B_HPF_Ch_06.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_06.My_Suppress_Wheel = False
        Me.B_HPF_Ch_06.My_Text = Nothing
        Me.B_HPF_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_06.Name = "B_HPF_Ch_06"
        Me.B_HPF_Ch_06.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_06.TabIndex = 79
        Me.B_HPF_Ch_06.TabStop = False
        Me.B_HPF_Ch_06.Use_Normal_Enabled = False
        Me.B_HPF_Ch_06.UseVisualStyleBackColor = True
        '
        'B_Delay_Ch_06
        '
        Me.B_Delay_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_06.Location = New System.Drawing.Point(1168, 258)
        Me.B_Delay_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_06.My_Channel = Nothing
        Me.B_Delay_Ch_06.My_Check_PW = False
        Me.B_Delay_Ch_06.My_Delay_Percent = 0!
        Me.B_Delay_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_06.My_Enabled = False
        Me.B_Delay_Ch_06.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_06.My_InputEQ = Nothing
        Me.B_Delay_Ch_06.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_06.My_Suppress_Wheel = False
        Me.B_Delay_Ch_06.My_Text = Nothing
        Me.B_Delay_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_06.Name = "B_Delay_Ch_06"
        Me.B_Delay_Ch_06.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_06.TabIndex = 17
        Me.B_Delay_Ch_06.TabStop = False
        Me.B_Delay_Ch_06.Use_Normal_Enabled = False
        Me.B_Delay_Ch_06.UseVisualStyleBackColor = True
        '
        'B_Channel_Ch_06
        '
        Me.B_Channel_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_06.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_06.Location = New System.Drawing.Point(1234, 259)
        Me.B_Channel_Ch_06.Margin = New System.Windows.Forms.Padding(0)
    End Sub
End Class
