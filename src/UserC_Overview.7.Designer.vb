Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.B_Limiter_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_03.Name = "B_Limiter_Ch_03"
        Me.B_Limiter_Ch_03.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_03.TabIndex = 1
        Me.B_Limiter_Ch_03.TabStop = False
        Me.B_Limiter_Ch_03.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_03.UseVisualStyleBackColor = True
        '
        'B_DelayOnOff_Ch_03
        '
        Me.B_DelayOnOff_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_03.AutoCheck = False
        Me.B_DelayOnOff_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.Location = New System.Drawing.Point(1142, 126)
        Me.B_DelayOnOff_Ch_03.My_Check_PW = True
        Me.B_DelayOnOff_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_Enabled = True
        Me.B_DelayOnOff_Ch_03.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_03.My_Text = "Off"
        Me.B_DelayOnOff_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_03.Name = "B_DelayOnOff_Ch_03"
        Me.B_DelayOnOff_Ch_03.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_03.TabIndex = 4
        Me.B_DelayOnOff_Ch_03.TabStop = False
        Me.B_DelayOnOff_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_03.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_03.Use_Separator = False
        Me.B_DelayOnOff_Ch_03.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_03
        '
        Me.B_HPF_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_03.Location = New System.Drawing.Point(736, 123)
        Me.B_HPF_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_03.My_Channel = Nothing
        Me.B_HPF_Ch_03.My_Check_PW = False
        Me.B_HPF_Ch_03.My_Delay_Percent = 0.0!
        Me.B_HPF_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_03.My_Enabled = False
        Me.B_HPF_Ch_03.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_03.My_InputEQ = Nothing
        Me.B_HPF_Ch_03.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_03.My_Suppress_Wheel = False
        Me.B_HPF_Ch_03.My_Text = Nothing
        Me.B_HPF_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_03.Name = "B_HPF_Ch_03"
        Me.B_HPF_Ch_03.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_03.TabIndex = 4
        Me.B_HPF_Ch_03.TabStop = False
        Me.B_HPF_Ch_03.Use_Normal_Enabled = False
        Me.B_HPF_Ch_03.UseVisualStyleBackColor = True
        '
        'B_LPF_Ch_02
        '
        Me.B_LPF_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_02.Location = New System.Drawing.Point(862, 79)
        Me.B_LPF_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_02.My_Channel = Nothing
        Me.B_LPF_Ch_02.My_Check_PW = False
        Me.B_LPF_Ch_02.My_Delay_Percent = 0.0!
        Me.B_LPF_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_02.My_Enabled = False
        Me.B_LPF_Ch_02.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_02.My_InputEQ = Nothing
        Me.B_LPF_Ch_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_02.My_Suppress_Wheel = False
        Me.B_LPF_Ch_02.My_Text = Nothing
        Me.B_LPF_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_02.Name = "B_LPF_Ch_02"
        Me.B_LPF_Ch_02.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_02.TabIndex = 4
        Me.B_LPF_Ch_02.TabStop = False
        Me.B_LPF_Ch_02.Use_Normal_Enabled = False
        Me.B_LPF_Ch_02.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_Ch_02
        '
        Me.B_EQOnOff_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_02.AutoCheck = False
        Me.B_EQOnOff_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_02.Location = New System.Drawing.Point(960, 82)
        Me.B_EQOnOff_Ch_02.My_Check_PW = True
        Me.B_EQOnOff_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_Enabled = True
        Me.B_EQOnOff_Ch_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_02.My_Text = "Off"
        Me.B_EQOnOff_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_02.Name = "B_EQOnOff_Ch_02"
        Me.B_EQOnOff_Ch_02.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_02.TabIndex = 4
        Me.B_EQOnOff_Ch_02.TabStop = False
        Me.B_EQOnOff_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_02.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_02.Use_Separator = False
        Me.B_EQOnOff_Ch_02.UseVisualStyleBackColor = False
        '
        'B_LimiterOnOff_Ch_02
        '
        Me.B_LimiterOnOff_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_02.AutoCheck = False
        Me.B_LimiterOnOff_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.Location = New System.Drawing.Point(1057, 82)
        Me.B_LimiterOnOff_Ch_02.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_Enabled = True
        Me.B_LimiterOnOff_Ch_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_02.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_02.Name = "B_LimiterOnOff_Ch_02"
        Me.B_LimiterOnOff_Ch_02.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_02.TabIndex = 4
        Me.B_LimiterOnOff_Ch_02.TabStop = False
        Me.B_LimiterOnOff_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_02.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_02.Use_Separator = False
        Me.B_LimiterOnOff_Ch_02.UseVisualStyleBackColor = False
        '
        'B_Limiter_Ch_02
        '
        Me.B_Limiter_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_02.Location = New System.Drawing.Point(1084, 82)
        Me.B_Limiter_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_02.My_Channel = Nothing
        Me.B_Limiter_Ch_02.My_Check_PW = False
        Me.B_Limiter_Ch_02.My_Delay_Percent = 0.0!
        Me.B_Limiter_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_02.My_Enabled = False
        Me.B_Limiter_Ch_02.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_02.My_InputEQ = Nothing
        Me.B_Limiter_Ch_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_02.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_02.My_Text = Nothing
        Me.B_Limiter_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_02.Name = "B_Limiter_Ch_02"
        Me.B_Limiter_Ch_02.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_02.TabIndex = 1
        Me.B_Limiter_Ch_02.TabStop = False
        Me.B_Limiter_Ch_02.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_02.UseVisualStyleBackColor = True
        '
        'B_DelayOnOff_Ch_02
        '
        Me.B_DelayOnOff_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_02.AutoCheck = False
        Me.B_DelayOnOff_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.Location = New System.Drawing.Point(1142, 82)
        Me.B_DelayOnOff_Ch_02.My_Check_PW = True
        Me.B_DelayOnOff_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_Enabled = True
        Me.B_DelayOnOff_Ch_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_02.My_Text = "Off"
        Me.B_DelayOnOff_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_02.Name = "B_DelayOnOff_Ch_02"
        Me.B_DelayOnOff_Ch_02.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_02.TabIndex = 4
        Me.B_DelayOnOff_Ch_02.TabStop = False
        Me.B_DelayOnOff_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_02.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_02.Use_Separator = False
        Me.B_DelayOnOff_Ch_02.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_02
        '
        Me.B_HPF_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_02.Location = New System.Drawing.Point(736, 79)
        Me.B_HPF_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_02.My_Channel = Nothing
        Me.B_HPF_Ch_02.My_Check_PW = False
        Me.B_HPF_Ch_02.My_Delay_Percent = 0.0!
        Me.B_HPF_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_02.My_Enabled = False
        Me.B_HPF_Ch_02.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_02.My_InputEQ = Nothing
        Me.B_HPF_Ch_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_02.My_Suppress_Wheel = False
        Me.B_HPF_Ch_02.My_Text = Nothing
        Me.B_HPF_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_02.Name = "B_HPF_Ch_02"
        Me.B_HPF_Ch_02.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_02.TabIndex = 4
        Me.B_HPF_Ch_02.TabStop = False
        Me.B_HPF_Ch_02.Use_Normal_Enabled = False
        Me.B_HPF_Ch_02.UseVisualStyleBackColor = True
        '
        'B_Delay_Ch_02
        '
        Me.B_Delay_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_02.Location = New System.Drawing.Point(1168, 82)
        Me.B_Delay_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_02.My_Channel = Nothing
        Me.B_Delay_Ch_02.My_Check_PW = False
        Me.B_Delay_Ch_02.My_Delay_Percent = 0.0!
        Me.B_Delay_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_02.My_Enabled = False
        Me.B_Delay_Ch_02.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_02.My_InputEQ = Nothing
        Me.B_Delay_Ch_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_02.My_Suppress_Wheel = False
        Me.B_Delay_Ch_02.My_Text = Nothing
        Me.B_Delay_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_02.Name = "B_Delay_Ch_02"
        Me.B_Delay_Ch_02.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_02.TabIndex = 1
        Me.B_Delay_Ch_02.TabStop = False
        Me.B_Delay_Ch_02.Use_Normal_Enabled = False
        Me.B_Delay_Ch_02.UseVisualStyleBackColor = True
        '
        'B_Channel_Ch_02
        '
        Me.B_Channel_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_02.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_02.Location = New System.Drawing.Point(1234, 83)
        Me.B_Channel_Ch_02.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_02.My_Check_PW = False
        Me.B_Channel_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_02.My_Enabled = True
        Me.B_Channel_Ch_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_02.My_Text = "Channel B"
        Me.B_Channel_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_02.Name = "B_Channel_Ch_02"
        Me.B_Channel_Ch_02.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_02.TabIndex = 2
        Me.B_Channel_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_02.Use_Normal_Enabled = False
        Me.B_Channel_Ch_02.Use_Separator = False
        Me.B_Channel_Ch_02.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_04
        '
        Me.B_DelayOnOff_In_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_04.AutoCheck = False
        Me.B_DelayOnOff_In_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_04.Location = New System.Drawing.Point(132, 170)
        Me.B_DelayOnOff_In_04.My_Check_PW = True
        Me.B_DelayOnOff_In_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_Enabled = True
        Me.B_DelayOnOff_In_04.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_04.My_Text = "Off"
        Me.B_DelayOnOff_In_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_04.Name = "B_DelayOnOff_In_04"
        Me.B_DelayOnOff_In_04.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_04.TabIndex = 4
        Me.B_DelayOnOff_In_04.TabStop = False
        Me.B_DelayOnOff_In_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_04.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_04.Use_Separator = False
        Me.B_DelayOnOff_In_04.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_03
        '
        Me.B_DelayOnOff_In_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_03.AutoCheck = False
        Me.B_DelayOnOff_In_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_03.Location = New System.Drawing.Point(132, 126)
        Me.B_DelayOnOff_In_03.My_Check_PW = True
        Me.B_DelayOnOff_In_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_Enabled = True
        Me.B_DelayOnOff_In_03.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_03.My_Text = "Off"
        Me.B_DelayOnOff_In_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_03.Name = "B_DelayOnOff_In_03"
        Me.B_DelayOnOff_In_03.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_03.TabIndex = 4
        Me.B_DelayOnOff_In_03.TabStop = False
        Me.B_DelayOnOff_In_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_03.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_03.Use_Separator = False
        Me.B_DelayOnOff_In_03.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_02
        '
        Me.B_DelayOnOff_In_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_02.AutoCheck = False
        Me.B_DelayOnOff_In_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_02.Location = New System.Drawing.Point(132, 82)
        Me.B_DelayOnOff_In_02.My_Check_PW = True
        Me.B_DelayOnOff_In_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_Enabled = True
        Me.B_DelayOnOff_In_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_02.My_Text = "Off"
        Me.B_DelayOnOff_In_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_02.Name = "B_DelayOnOff_In_02"
        Me.B_DelayOnOff_In_02.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_02.TabIndex = 4
        Me.B_DelayOnOff_In_02.TabStop = False
        Me.B_DelayOnOff_In_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_02.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_02.Use_Separator = False
        Me.B_DelayOnOff_In_02.UseVisualStyleBackColor = False
        '
        'CB_Mono34
        '
        Me.CB_Mono34.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Mono34.AutoCheck = False
        Me.CB_Mono34.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono34.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Mono34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Mono34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Mono34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono34.Location = New System.Drawing.Point(96, 126)
        Me.CB_Mono34.My_Check_PW = True
        Me.CB_Mono34.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono34.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono34.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono34.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono34.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono34.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono34.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono34.My_Enabled = True
        Me.CB_Mono34.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Mono34.My_Text = "Off"
        Me.CB_Mono34.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono34.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono34.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono34.Name = "CB_Mono34"
        Me.CB_Mono34.Size = New System.Drawing.Size(27, 71)
        Me.CB_Mono34.TabIndex = 4
        Me.CB_Mono34.TabStop = False
        Me.CB_Mono34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Mono34.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_Mono34.Use_Normal_Enabled = False
        Me.CB_Mono34.Use_Separator = False
        Me.CB_Mono34.UseVisualStyleBackColor = False
        '
        'CB_Mono12
        '
        Me.CB_Mono12.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Mono12.AutoCheck = False
        Me.CB_Mono12.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono12.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Mono12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Mono12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Mono12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono12.Location = New System.Drawing.Point(96, 38)
        Me.CB_Mono12.My_Check_PW = True
        Me.CB_Mono12.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono12.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono12.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono12.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono12.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono12.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono12.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono12.My_Enabled = True
        Me.CB_Mono12.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Mono12.My_Text = "Off"
        Me.CB_Mono12.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono12.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono12.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono12.Name = "CB_Mono12"
        Me.CB_Mono12.Size = New System.Drawing.Size(27, 71)
        Me.CB_Mono12.TabIndex = 4
        Me.CB_Mono12.TabStop = False
        Me.CB_Mono12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Mono12.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_Mono12.Use_Normal_Enabled = False
        Me.CB_Mono12.Use_Separator = False
        Me.CB_Mono12.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_01
        '
        Me.B_DelayOnOff_In_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_01.AutoCheck = False
        Me.B_DelayOnOff_In_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_01.Location = New System.Drawing.Point(132, 38)
        Me.B_DelayOnOff_In_01.My_Check_PW = True
        Me.B_DelayOnOff_In_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_Enabled = True
        Me.B_DelayOnOff_In_01.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_01.My_Text = "Off"
        Me.B_DelayOnOff_In_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_01.Name = "B_DelayOnOff_In_01"
        Me.B_DelayOnOff_In_01.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_01.TabIndex = 4
        Me.B_DelayOnOff_In_01.TabStop = False
        Me.B_DelayOnOff_In_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_01.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_01.Use_Separator = False
        Me.B_DelayOnOff_In_01.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_Ch_01
        '
        Me.B_DelayOnOff_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_01.AutoCheck = False
        Me.B_DelayOnOff_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.Location = New System.Drawing.Point(1142, 38)
        Me.B_DelayOnOff_Ch_01.My_Check_PW = True
        Me.B_DelayOnOff_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_Enabled = True
        Me.B_DelayOnOff_Ch_01.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_01.My_Text = "Off"
        Me.B_DelayOnOff_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_01.Name = "B_DelayOnOff_Ch_01"
        Me.B_DelayOnOff_Ch_01.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_01.TabIndex = 4
        Me.B_DelayOnOff_Ch_01.TabStop = False
        Me.B_DelayOnOff_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_01.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_01.Use_Separator = False
        Me.B_DelayOnOff_Ch_01.UseVisualStyleBackColor = False
        '
        'B_MuteOnOff_In_04
        '
        Me.B_MuteOnOff_In_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_04.AutoCheck = False
        Me.B_MuteOnOff_In_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_04.Location = New System.Drawing.Point(64, 168)
        Me.B_MuteOnOff_In_04.My_Check_PW = True
        Me.B_MuteOnOff_In_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_Enabled = True
        Me.B_MuteOnOff_In_04.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_04.My_Text = "Off"
        Me.B_MuteOnOff_In_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_04.Name = "B_MuteOnOff_In_04"
        Me.B_MuteOnOff_In_04.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_04.TabIndex = 4
        Me.B_MuteOnOff_In_04.TabStop = False
        Me.B_MuteOnOff_In_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_04.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_04.Use_Separator = False
        Me.B_MuteOnOff_In_04.UseVisualStyleBackColor = False
        '
        'B_MuteOnOff_In_03
        '
        Me.B_MuteOnOff_In_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_03.AutoCheck = False
        Me.B_MuteOnOff_In_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_03.Location = New System.Drawing.Point(64, 124)
        Me.B_MuteOnOff_In_03.My_Check_PW = True
        Me.B_MuteOnOff_In_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_Enabled = True
        Me.B_MuteOnOff_In_03.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_03.My_Text = "Off"
        Me.B_MuteOnOff_In_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_03.Name = "B_MuteOnOff_In_03"
        Me.B_MuteOnOff_In_03.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_03.TabIndex = 4
        Me.B_MuteOnOff_In_03.TabStop = False
        Me.B_MuteOnOff_In_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_03.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_03.Use_Separator = False
        Me.B_MuteOnOff_In_03.UseVisualStyleBackColor = False
        '
        'B_MuteOnOff_In_02
        '
        Me.B_MuteOnOff_In_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_02.AutoCheck = False
        Me.B_MuteOnOff_In_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_02.Location = New System.Drawing.Point(64, 80)
        Me.B_MuteOnOff_In_02.My_Check_PW = True
        Me.B_MuteOnOff_In_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_Enabled = True
        Me.B_MuteOnOff_In_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_02.My_Text = "Off"
        Me.B_MuteOnOff_In_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_02.Name = "B_MuteOnOff_In_02"
        Me.B_MuteOnOff_In_02.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_02.TabIndex = 4
        Me.B_MuteOnOff_In_02.TabStop = False
        Me.B_MuteOnOff_In_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_02.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_02.Use_Separator = False
        Me.B_MuteOnOff_In_02.UseVisualStyleBackColor = False
        '
        'B_Input_In_04
        '
        Me.B_Input_In_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_04.FlatAppearance.BorderSize = 0
        Me.B_Input_In_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_04.Location = New System.Drawing.Point(10, 171)
        Me.B_Input_In_04.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_04.My_Check_PW = False
        Me.B_Input_In_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_04.My_Enabled = True
        Me.B_Input_In_04.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_04.My_Text = "Input 4"
        Me.B_Input_In_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_04.Name = "B_Input_In_04"
        Me.B_Input_In_04.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_04.TabIndex = 2
        Me.B_Input_In_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_04.Use_Normal_Enabled = False
        Me.B_Input_In_04.Use_Separator = False
        Me.B_Input_In_04.UseVisualStyleBackColor = False
        '
        'B_Input_In_03
        '
        Me.B_Input_In_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_03.FlatAppearance.BorderSize = 0
        Me.B_Input_In_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_03.Location = New System.Drawing.Point(10, 127)
        Me.B_Input_In_03.Margin = New System.Windows.Forms.Padding(0)
    End Sub
End Class
