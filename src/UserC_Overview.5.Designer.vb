Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'B_EQOnOff_In_05
        '
        Me.B_EQOnOff_In_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_05.My_Enabled = True
        Me.B_EQOnOff_In_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_05.My_Text = "Off"
        Me.B_EQOnOff_In_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_05.Name = "B_EQOnOff_In_05"
        Me.B_EQOnOff_In_05.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_05.TabIndex = 51
        Me.B_EQOnOff_In_05.TabStop = False
        Me.B_EQOnOff_In_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_05.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_05.Use_Separator = False
        Me.B_EQOnOff_In_05.UseVisualStyleBackColor = False
        '
        'B_Delay_In_05
        '
        Me.B_Delay_In_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_05.Location = New System.Drawing.Point(159, 214)
        Me.B_Delay_In_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_05.My_Channel = Nothing
        Me.B_Delay_In_05.My_Check_PW = False
        Me.B_Delay_In_05.My_Delay_Percent = 0!
        Me.B_Delay_In_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_05.My_Enabled = False
        Me.B_Delay_In_05.My_FilterAndEQ = Nothing
        Me.B_Delay_In_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_05.My_InputEQ = Nothing
        Me.B_Delay_In_05.My_Style = LANREVIO.MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_05.My_Suppress_Wheel = False
        Me.B_Delay_In_05.My_Text = Nothing
        Me.B_Delay_In_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_05.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_05.Name = "B_Delay_In_05"
        Me.B_Delay_In_05.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_05.TabIndex = 14
        Me.B_Delay_In_05.TabStop = False
        Me.B_Delay_In_05.Use_Normal_Enabled = False
        Me.B_Delay_In_05.UseVisualStyleBackColor = True
        '
        'B_Channel_Ch_05
        '
        Me.B_Channel_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_05.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_05.Location = New System.Drawing.Point(1234, 215)
        Me.B_Channel_Ch_05.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_05.My_Check_PW = False
        Me.B_Channel_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_05.My_Enabled = True
        Me.B_Channel_Ch_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_05.My_Text = "Channel E"
        Me.B_Channel_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_05.Name = "B_Channel_Ch_05"
        Me.B_Channel_Ch_05.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_05.TabIndex = 33
        Me.B_Channel_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_05.Use_Normal_Enabled = False
        Me.B_Channel_Ch_05.Use_Separator = False
        Me.B_Channel_Ch_05.UseVisualStyleBackColor = False
        '
        'B_Delay_Ch_05
        '
        Me.B_Delay_Ch_05.BackColor = System.Drawing.Color.White
        Me.B_Delay_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_05.Location = New System.Drawing.Point(1168, 214)
        Me.B_Delay_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_05.My_Channel = Nothing
        Me.B_Delay_Ch_05.My_Check_PW = False
        Me.B_Delay_Ch_05.My_Delay_Percent = 0!
        Me.B_Delay_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_05.My_Enabled = False
        Me.B_Delay_Ch_05.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_05.My_InputEQ = Nothing
        Me.B_Delay_Ch_05.My_Style = LANREVIO.MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_05.My_Suppress_Wheel = False
        Me.B_Delay_Ch_05.My_Text = Nothing
        Me.B_Delay_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_05.Name = "B_Delay_Ch_05"
        Me.B_Delay_Ch_05.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_05.TabIndex = 15
        Me.B_Delay_Ch_05.TabStop = False
        Me.B_Delay_Ch_05.Use_Normal_Enabled = False
        Me.B_Delay_Ch_05.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_05
        '
        Me.B_HPF_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_05.Location = New System.Drawing.Point(736, 211)
        Me.B_HPF_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_05.My_Channel = Nothing
        Me.B_HPF_Ch_05.My_Check_PW = False
        Me.B_HPF_Ch_05.My_Delay_Percent = 0!
        Me.B_HPF_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_05.My_Enabled = False
        Me.B_HPF_Ch_05.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_05.My_InputEQ = Nothing
        Me.B_HPF_Ch_05.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_05.My_Suppress_Wheel = False
        Me.B_HPF_Ch_05.My_Text = Nothing
        Me.B_HPF_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_05.Name = "B_HPF_Ch_05"
        Me.B_HPF_Ch_05.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_05.TabIndex = 45
        Me.B_HPF_Ch_05.TabStop = False
        Me.B_HPF_Ch_05.Use_Normal_Enabled = False
        Me.B_HPF_Ch_05.UseVisualStyleBackColor = True
        '
        'B_LPF_Ch_05
        '
        Me.B_LPF_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_05.Location = New System.Drawing.Point(862, 211)
        Me.B_LPF_Ch_05.Margin = New System.Windows.Forms.Padding(10)
        Me.B_LPF_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_05.My_Channel = Nothing
        Me.B_LPF_Ch_05.My_Check_PW = False
        Me.B_LPF_Ch_05.My_Delay_Percent = 0!
        Me.B_LPF_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_05.My_Enabled = False
        Me.B_LPF_Ch_05.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_05.My_InputEQ = Nothing
        Me.B_LPF_Ch_05.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_05.My_Suppress_Wheel = False
        Me.B_LPF_Ch_05.My_Text = Nothing
        Me.B_LPF_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_05.Name = "B_LPF_Ch_05"
        Me.B_LPF_Ch_05.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_05.TabIndex = 53
        Me.B_LPF_Ch_05.TabStop = False
        Me.B_LPF_Ch_05.Use_Normal_Enabled = False
        Me.B_LPF_Ch_05.UseVisualStyleBackColor = True
        '
        'B_Limiter_Ch_05
        '
        Me.B_Limiter_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_05.Location = New System.Drawing.Point(1084, 214)
        Me.B_Limiter_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_05.My_Channel = Nothing
        Me.B_Limiter_Ch_05.My_Check_PW = False
        Me.B_Limiter_Ch_05.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_05.My_Enabled = False
        Me.B_Limiter_Ch_05.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_05.My_InputEQ = Nothing
        Me.B_Limiter_Ch_05.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_05.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_05.My_Text = Nothing
        Me.B_Limiter_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_05.Name = "B_Limiter_Ch_05"
        Me.B_Limiter_Ch_05.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_05.TabIndex = 18
        Me.B_Limiter_Ch_05.TabStop = False
        Me.B_Limiter_Ch_05.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_05.UseVisualStyleBackColor = True
        '
        'B_MuteOnOff_In_05
        '
        Me.B_MuteOnOff_In_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_05.AutoCheck = False
        Me.B_MuteOnOff_In_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_05.Location = New System.Drawing.Point(64, 212)
        Me.B_MuteOnOff_In_05.My_Check_PW = True
        Me.B_MuteOnOff_In_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_Enabled = True
        Me.B_MuteOnOff_In_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_05.My_Text = "Off"
        Me.B_MuteOnOff_In_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_05.Name = "B_MuteOnOff_In_05"
        Me.B_MuteOnOff_In_05.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_05.TabIndex = 49
        Me.B_MuteOnOff_In_05.TabStop = False
        Me.B_MuteOnOff_In_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_05.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_05.Use_Separator = False
        Me.B_MuteOnOff_In_05.UseVisualStyleBackColor = False
        '
        'B_LimiterOnOff_Ch_05
        '
        Me.B_LimiterOnOff_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_05.AutoCheck = False
        Me.B_LimiterOnOff_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.Location = New System.Drawing.Point(1057, 214)
        Me.B_LimiterOnOff_Ch_05.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_Enabled = True
        Me.B_LimiterOnOff_Ch_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_05.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_05.Name = "B_LimiterOnOff_Ch_05"
        Me.B_LimiterOnOff_Ch_05.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_05.TabIndex = 47
        Me.B_LimiterOnOff_Ch_05.TabStop = False
        Me.B_LimiterOnOff_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_05.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_05.Use_Separator = False
        Me.B_LimiterOnOff_Ch_05.UseVisualStyleBackColor = False
        '
        'B_EQOnOff_Ch_05
        '
        Me.B_EQOnOff_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_05.AutoCheck = False
        Me.B_EQOnOff_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_05.Location = New System.Drawing.Point(960, 214)
        Me.B_EQOnOff_Ch_05.My_Check_PW = True
        Me.B_EQOnOff_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_Enabled = True
        Me.B_EQOnOff_Ch_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_05.My_Text = "Off"
        Me.B_EQOnOff_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_05.Name = "B_EQOnOff_Ch_05"
        Me.B_EQOnOff_Ch_05.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_05.TabIndex = 40
        Me.B_EQOnOff_Ch_05.TabStop = False
        Me.B_EQOnOff_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_05.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_05.Use_Separator = False
        Me.B_EQOnOff_Ch_05.UseVisualStyleBackColor = False
        '
        'B_GainDB_Ch_08
        '
        Me.B_GainDB_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_08.Location = New System.Drawing.Point(629, 346)
        Me.B_GainDB_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_08.My_Channel = Nothing
        Me.B_GainDB_Ch_08.My_Check_PW = False
        Me.B_GainDB_Ch_08.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_08.My_Enabled = False
        Me.B_GainDB_Ch_08.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_08.My_InputEQ = Nothing
        Me.B_GainDB_Ch_08.My_Style = LANREVIO.MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_08.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_08.My_Text = Nothing
        Me.B_GainDB_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_08.Name = "B_GainDB_Ch_08"
        Me.B_GainDB_Ch_08.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_08.TabIndex = 20
        Me.B_GainDB_Ch_08.TabStop = False
        Me.B_GainDB_Ch_08.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_08.UseVisualStyleBackColor = True
        '
        'B_GainDB_Ch_07
        '
        Me.B_GainDB_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_07.Location = New System.Drawing.Point(629, 302)
        Me.B_GainDB_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_07.My_Channel = Nothing
        Me.B_GainDB_Ch_07.My_Check_PW = False
        Me.B_GainDB_Ch_07.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_07.My_Enabled = False
        Me.B_GainDB_Ch_07.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_07.My_InputEQ = Nothing
        Me.B_GainDB_Ch_07.My_Style = LANREVIO.MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_07.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_07.My_Text = Nothing
        Me.B_GainDB_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_07.Name = "B_GainDB_Ch_07"
        Me.B_GainDB_Ch_07.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_07.TabIndex = 19
        Me.B_GainDB_Ch_07.TabStop = False
        Me.B_GainDB_Ch_07.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_07.UseVisualStyleBackColor = True
        '
        'B_GainDB_Ch_06
        '
        Me.B_GainDB_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_06.Location = New System.Drawing.Point(629, 258)
        Me.B_GainDB_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_06.My_Channel = Nothing
        Me.B_GainDB_Ch_06.My_Check_PW = False
        Me.B_GainDB_Ch_06.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_06.My_Enabled = False
        Me.B_GainDB_Ch_06.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_06.My_InputEQ = Nothing
        Me.B_GainDB_Ch_06.My_Style = LANREVIO.MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_06.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_06.My_Text = Nothing
        Me.B_GainDB_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_06.Name = "B_GainDB_Ch_06"
        Me.B_GainDB_Ch_06.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_06.TabIndex = 7
        Me.B_GainDB_Ch_06.TabStop = False
        Me.B_GainDB_Ch_06.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_06.UseVisualStyleBackColor = True
        '
        'B_GainDB_Ch_05
        '
        Me.B_GainDB_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_05.Location = New System.Drawing.Point(629, 214)
        Me.B_GainDB_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_05.My_Channel = Nothing
        Me.B_GainDB_Ch_05.My_Check_PW = False
        Me.B_GainDB_Ch_05.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_05.My_Enabled = False
        Me.B_GainDB_Ch_05.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_05.My_InputEQ = Nothing
        Me.B_GainDB_Ch_05.My_Style = LANREVIO.MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_05.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_05.My_Text = Nothing
        Me.B_GainDB_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_05.Name = "B_GainDB_Ch_05"
        Me.B_GainDB_Ch_05.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_05.TabIndex = 5
        Me.B_GainDB_Ch_05.TabStop = False
        Me.B_GainDB_Ch_05.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_05.UseVisualStyleBackColor = True
        '
        'B_FxLink_Ch_08
        '
        Me.B_FxLink_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_FxLink_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_FxLink_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_FxLink_Ch_08.FlatAppearance.BorderSize = 0
        Me.B_FxLink_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_FxLink_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_FxLink_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_FxLink_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_FxLink_Ch_08.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_FxLink_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_FxLink_Ch_08.Location = New System.Drawing.Point(1247, 22)
        Me.B_FxLink_Ch_08.Margin = New System.Windows.Forms.Padding(0)
        Me.B_FxLink_Ch_08.My_Check_PW = False
        Me.B_FxLink_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_FxLink_Ch_08.My_Enabled = True
        Me.B_FxLink_Ch_08.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_FxLink_Ch_08.My_Text = "XOVER"
        Me.B_FxLink_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_FxLink_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_FxLink_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_FxLink_Ch_08.Name = "B_FxLink_Ch_08"
        Me.B_FxLink_Ch_08.Size = New System.Drawing.Size(43, 17)
        Me.B_FxLink_Ch_08.TabIndex = 2
        Me.B_FxLink_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_FxLink_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_FxLink_Ch_08.Use_Normal_Enabled = False
        Me.B_FxLink_Ch_08.Use_Separator = False
        Me.B_FxLink_Ch_08.UseVisualStyleBackColor = False
        '
        'B_Routing_Ch_04
        '
        Me.B_Routing_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_04.Location = New System.Drawing.Point(552, 170)
        Me.B_Routing_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_04.My_Channel = Nothing
        Me.B_Routing_Ch_04.My_Check_PW = False
        Me.B_Routing_Ch_04.My_Delay_Percent = 0!
        Me.B_Routing_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_04.My_Enabled = True
        Me.B_Routing_Ch_04.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_04.My_InputEQ = Nothing
        Me.B_Routing_Ch_04.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_04.My_Suppress_Wheel = False
        Me.B_Routing_Ch_04.My_Text = "R"
        Me.B_Routing_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_04.Name = "B_Routing_Ch_04"
        Me.B_Routing_Ch_04.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_04.TabIndex = 4
        Me.B_Routing_Ch_04.TabStop = False
        Me.B_Routing_Ch_04.Use_Normal_Enabled = False
        Me.B_Routing_Ch_04.UseVisualStyleBackColor = True
        '
        'B_Routing_Ch_03
        '
        Me.B_Routing_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_03.Location = New System.Drawing.Point(552, 126)
        Me.B_Routing_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_03.My_Channel = Nothing
        Me.B_Routing_Ch_03.My_Check_PW = False
        Me.B_Routing_Ch_03.My_Delay_Percent = 0!
        Me.B_Routing_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_03.My_Enabled = True
        Me.B_Routing_Ch_03.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_03.My_InputEQ = Nothing
        Me.B_Routing_Ch_03.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_03.My_Suppress_Wheel = False
        Me.B_Routing_Ch_03.My_Text = "R"
        Me.B_Routing_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_03.Name = "B_Routing_Ch_03"
        Me.B_Routing_Ch_03.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_03.TabIndex = 4
        Me.B_Routing_Ch_03.TabStop = False
        Me.B_Routing_Ch_03.Use_Normal_Enabled = False
        Me.B_Routing_Ch_03.UseVisualStyleBackColor = True
        '
        'B_Routing_Ch_02
        '
        Me.B_Routing_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_02.Location = New System.Drawing.Point(552, 82)
        Me.B_Routing_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_02.My_Channel = Nothing
        Me.B_Routing_Ch_02.My_Check_PW = False
        Me.B_Routing_Ch_02.My_Delay_Percent = 0!
        Me.B_Routing_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_02.My_Enabled = True
        Me.B_Routing_Ch_02.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_02.My_InputEQ = Nothing
        Me.B_Routing_Ch_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_02.My_Suppress_Wheel = False
        Me.B_Routing_Ch_02.My_Text = "R"
        Me.B_Routing_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_02.Name = "B_Routing_Ch_02"
        Me.B_Routing_Ch_02.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_02.TabIndex = 4
        Me.B_Routing_Ch_02.TabStop = False
        Me.B_Routing_Ch_02.Use_Normal_Enabled = False
        Me.B_Routing_Ch_02.UseVisualStyleBackColor = True
        '
        'B_Routing_Ch_01
        '
        Me.B_Routing_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_01.Location = New System.Drawing.Point(552, 38)
        Me.B_Routing_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_01.My_Channel = Nothing
        Me.B_Routing_Ch_01.My_Check_PW = False
        Me.B_Routing_Ch_01.My_Delay_Percent = 0!
        Me.B_Routing_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_01.My_Enabled = True
        Me.B_Routing_Ch_01.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_01.My_InputEQ = Nothing
        Me.B_Routing_Ch_01.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_01.My_Suppress_Wheel = False
        Me.B_Routing_Ch_01.My_Text = "R"
        Me.B_Routing_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_01.Name = "B_Routing_Ch_01"
        Me.B_Routing_Ch_01.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_01.TabIndex = 4
        Me.B_Routing_Ch_01.TabStop = False
        Me.B_Routing_Ch_01.Use_Normal_Enabled = False
        Me.B_Routing_Ch_01.UseVisualStyleBackColor = True
        '
        'B_EQ_In_04
        '
        Me.B_EQ_In_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_04.Location = New System.Drawing.Point(249, 170)
        Me.B_EQ_In_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_04.My_Channel = Nothing
        Me.B_EQ_In_04.My_Check_PW = False
        Me.B_EQ_In_04.My_Delay_Percent = 0!
        Me.B_EQ_In_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_04.My_Enabled = False
        Me.B_EQ_In_04.My_FilterAndEQ = Nothing
        Me.B_EQ_In_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_04.My_InputEQ = Nothing
        Me.B_EQ_In_04.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_04.My_Suppress_Wheel = False
        Me.B_EQ_In_04.My_Text = Nothing
        Me.B_EQ_In_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_04.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_04.Name = "B_EQ_In_04"
        Me.B_EQ_In_04.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_04.TabIndex = 4
        Me.B_EQ_In_04.TabStop = False
        Me.B_EQ_In_04.Use_Normal_Enabled = False
        Me.B_EQ_In_04.UseVisualStyleBackColor = True
        '
        'B_EQ_In_03
        '
        Me.B_EQ_In_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_03.Location = New System.Drawing.Point(249, 126)
        Me.B_EQ_In_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_03.My_Channel = Nothing
        Me.B_EQ_In_03.My_Check_PW = False
        Me.B_EQ_In_03.My_Delay_Percent = 0!
        Me.B_EQ_In_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_03.My_Enabled = False
        Me.B_EQ_In_03.My_FilterAndEQ = Nothing
        Me.B_EQ_In_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_03.My_InputEQ = Nothing
        Me.B_EQ_In_03.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_03.My_Suppress_Wheel = False
        Me.B_EQ_In_03.My_Text = Nothing
        Me.B_EQ_In_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_03.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_03.Name = "B_EQ_In_03"
        Me.B_EQ_In_03.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_03.TabIndex = 4
        Me.B_EQ_In_03.TabStop = False
        Me.B_EQ_In_03.Use_Normal_Enabled = False
        Me.B_EQ_In_03.UseVisualStyleBackColor = True
        '
        'B_EQ_In_02
        '
        Me.B_EQ_In_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_02.Location = New System.Drawing.Point(249, 82)
        Me.B_EQ_In_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_02.My_Channel = Nothing
        Me.B_EQ_In_02.My_Check_PW = False
        Me.B_EQ_In_02.My_Delay_Percent = 0!
        Me.B_EQ_In_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_02.My_Enabled = False
        Me.B_EQ_In_02.My_FilterAndEQ = Nothing
        Me.B_EQ_In_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_02.My_InputEQ = Nothing
        Me.B_EQ_In_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_02.My_Suppress_Wheel = False
        Me.B_EQ_In_02.My_Text = Nothing
        Me.B_EQ_In_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_02.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_02.Name = "B_EQ_In_02"
        Me.B_EQ_In_02.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_02.TabIndex = 4
        Me.B_EQ_In_02.TabStop = False
        Me.B_EQ_In_02.Use_Normal_Enabled = False
        Me.B_EQ_In_02.UseVisualStyleBackColor = True
        '
        'B_EQ_In_01
        '
        Me.B_EQ_In_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_01.Location = New System.Drawing.Point(249, 38)
        Me.B_EQ_In_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_01.My_Channel = Nothing
        Me.B_EQ_In_01.My_Check_PW = False
        Me.B_EQ_In_01.My_Delay_Percent = 0!
        Me.B_EQ_In_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_01.My_Enabled = False
        Me.B_EQ_In_01.My_FilterAndEQ = Nothing
        Me.B_EQ_In_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_01.My_InputEQ = Nothing
        Me.B_EQ_In_01.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_01.My_Suppress_Wheel = False
        Me.B_EQ_In_01.My_Text = Nothing
        Me.B_EQ_In_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_01.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_01.Name = "B_EQ_In_01"
        Me.B_EQ_In_01.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_01.TabIndex = 4
        Me.B_EQ_In_01.TabStop = False
        Me.B_EQ_In_01.Use_Normal_Enabled = False
        Me.B_EQ_In_01.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_04
        '
        Me.B_EQ_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_04.Location = New System.Drawing.Point(987, 170)
        Me.B_EQ_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_04.My_Channel = Nothing
        Me.B_EQ_Ch_04.My_Check_PW = False
        Me.B_EQ_Ch_04.My_Delay_Percent = 0!
        Me.B_EQ_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_04.My_Enabled = False
        Me.B_EQ_Ch_04.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_04.My_InputEQ = Nothing
        Me.B_EQ_Ch_04.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_04.My_Suppress_Wheel = False
        Me.B_EQ_Ch_04.My_Text = Nothing
        Me.B_EQ_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_04.Name = "B_EQ_Ch_04"
        Me.B_EQ_Ch_04.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_04.TabIndex = 4
        Me.B_EQ_Ch_04.TabStop = False
        Me.B_EQ_Ch_04.Use_Normal_Enabled = False
        Me.B_EQ_Ch_04.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_03
        '
        Me.B_EQ_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_03.Location = New System.Drawing.Point(987, 126)
        Me.B_EQ_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_03.My_Channel = Nothing
        Me.B_EQ_Ch_03.My_Check_PW = False
        Me.B_EQ_Ch_03.My_Delay_Percent = 0!
        Me.B_EQ_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_03.My_Enabled = False
        Me.B_EQ_Ch_03.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_03.My_InputEQ = Nothing
        Me.B_EQ_Ch_03.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_03.My_Suppress_Wheel = False
        Me.B_EQ_Ch_03.My_Text = Nothing
        Me.B_EQ_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_03.Name = "B_EQ_Ch_03"
        Me.B_EQ_Ch_03.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_03.TabIndex = 4
        Me.B_EQ_Ch_03.TabStop = False
        Me.B_EQ_Ch_03.Use_Normal_Enabled = False
        Me.B_EQ_Ch_03.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_02
        '
        Me.B_EQ_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_02.Location = New System.Drawing.Point(987, 82)
        Me.B_EQ_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_02.My_Channel = Nothing
        Me.B_EQ_Ch_02.My_Check_PW = False
        Me.B_EQ_Ch_02.My_Delay_Percent = 0!
        Me.B_EQ_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_02.My_Enabled = False
        Me.B_EQ_Ch_02.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_02.My_InputEQ = Nothing
        Me.B_EQ_Ch_02.My_Style = LANREVIO.MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_02.My_Suppress_Wheel = False
        Me.B_EQ_Ch_02.My_Text = Nothing
        Me.B_EQ_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_02.Name = "B_EQ_Ch_02"
        Me.B_EQ_Ch_02.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_02.TabIndex = 4
        Me.B_EQ_Ch_02.TabStop = False
        Me.B_EQ_Ch_02.Use_Normal_Enabled = False
        Me.B_EQ_Ch_02.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_01
        '
        Me.B_EQ_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_01.Location = New System.Drawing.Point(987, 38)
        Me.B_EQ_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_01.My_Channel = Nothing
        Me.B_EQ_Ch_01.My_Check_PW = False
        Me.B_EQ_Ch_01.My_Delay_Percent = 0!
        Me.B_EQ_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
    End Sub
End Class
