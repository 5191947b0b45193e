Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        '
        'B_Input_In_03
        '
        Me.B_Input_In_03.My_Check_PW = False
        Me.B_Input_In_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_03.My_Enabled = True
        Me.B_Input_In_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_03.My_Text = "Input 3"
        Me.B_Input_In_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_03.Name = "B_Input_In_03"
        Me.B_Input_In_03.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_03.TabIndex = 2
        Me.B_Input_In_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_03.Use_Normal_Enabled = False
        Me.B_Input_In_03.Use_Separator = False
        Me.B_Input_In_03.UseVisualStyleBackColor = False
        '
        'B_Input_In_02
        '
        Me.B_Input_In_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_02.FlatAppearance.BorderSize = 0
        Me.B_Input_In_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_02.Location = New System.Drawing.Point(10, 83)
        Me.B_Input_In_02.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_02.My_Check_PW = False
        Me.B_Input_In_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_02.My_Enabled = True
        Me.B_Input_In_02.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_02.My_Text = "Input 2"
        Me.B_Input_In_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_02.Name = "B_Input_In_02"
        Me.B_Input_In_02.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_02.TabIndex = 2
        Me.B_Input_In_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_02.Use_Normal_Enabled = False
        Me.B_Input_In_02.Use_Separator = False
        Me.B_Input_In_02.UseVisualStyleBackColor = False
        '
        'B_Delay_In_02
        '
        Me.B_Delay_In_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_02.Location = New System.Drawing.Point(159, 82)
        Me.B_Delay_In_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_02.My_Channel = Nothing
        Me.B_Delay_In_02.My_Check_PW = False
        Me.B_Delay_In_02.My_Delay_Percent = 0!
        Me.B_Delay_In_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_02.My_Enabled = False
        Me.B_Delay_In_02.My_FilterAndEQ = Nothing
        Me.B_Delay_In_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_02.My_InputEQ = Nothing
        Me.B_Delay_In_02.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_02.My_Suppress_Wheel = False
        Me.B_Delay_In_02.My_Text = Nothing
        Me.B_Delay_In_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_02.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_02.Name = "B_Delay_In_02"
        Me.B_Delay_In_02.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_02.TabIndex = 1
        Me.B_Delay_In_02.TabStop = False
        Me.B_Delay_In_02.Use_Normal_Enabled = False
        Me.B_Delay_In_02.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_In_02
        '
        Me.B_EQOnOff_In_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_02.AutoCheck = False
        Me.B_EQOnOff_In_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_02.Location = New System.Drawing.Point(222, 82)
        Me.B_EQOnOff_In_02.My_Check_PW = True
        Me.B_EQOnOff_In_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_02.My_Enabled = True
        Me.B_EQOnOff_In_02.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_02.My_Text = "Off"
        Me.B_EQOnOff_In_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_02.Name = "B_EQOnOff_In_02"
        Me.B_EQOnOff_In_02.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_02.TabIndex = 4
        Me.B_EQOnOff_In_02.TabStop = False
        Me.B_EQOnOff_In_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_02.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_02.Use_Separator = False
        Me.B_EQOnOff_In_02.UseVisualStyleBackColor = False
        '
        'B_Delay_In_03
        '
        Me.B_Delay_In_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_03.Location = New System.Drawing.Point(159, 126)
        Me.B_Delay_In_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_03.My_Channel = Nothing
        Me.B_Delay_In_03.My_Check_PW = False
        Me.B_Delay_In_03.My_Delay_Percent = 0!
        Me.B_Delay_In_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_03.My_Enabled = False
        Me.B_Delay_In_03.My_FilterAndEQ = Nothing
        Me.B_Delay_In_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_03.My_InputEQ = Nothing
        Me.B_Delay_In_03.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_03.My_Suppress_Wheel = False
        Me.B_Delay_In_03.My_Text = Nothing
        Me.B_Delay_In_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_03.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_03.Name = "B_Delay_In_03"
        Me.B_Delay_In_03.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_03.TabIndex = 1
        Me.B_Delay_In_03.TabStop = False
        Me.B_Delay_In_03.Use_Normal_Enabled = False
        Me.B_Delay_In_03.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_In_03
        '
        Me.B_EQOnOff_In_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_03.AutoCheck = False
        Me.B_EQOnOff_In_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_03.Location = New System.Drawing.Point(222, 126)
        Me.B_EQOnOff_In_03.My_Check_PW = True
        Me.B_EQOnOff_In_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_03.My_Enabled = True
        Me.B_EQOnOff_In_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_03.My_Text = "Off"
        Me.B_EQOnOff_In_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_03.Name = "B_EQOnOff_In_03"
        Me.B_EQOnOff_In_03.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_03.TabIndex = 4
        Me.B_EQOnOff_In_03.TabStop = False
        Me.B_EQOnOff_In_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_03.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_03.Use_Separator = False
        Me.B_EQOnOff_In_03.UseVisualStyleBackColor = False
        '
        'B_Delay_In_04
        '
        Me.B_Delay_In_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_04.Location = New System.Drawing.Point(159, 170)
        Me.B_Delay_In_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_04.My_Channel = Nothing
        Me.B_Delay_In_04.My_Check_PW = False
        Me.B_Delay_In_04.My_Delay_Percent = 0!
        Me.B_Delay_In_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_04.My_Enabled = False
        Me.B_Delay_In_04.My_FilterAndEQ = Nothing
        Me.B_Delay_In_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_04.My_InputEQ = Nothing
        Me.B_Delay_In_04.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_04.My_Suppress_Wheel = False
        Me.B_Delay_In_04.My_Text = Nothing
        Me.B_Delay_In_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_04.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_04.Name = "B_Delay_In_04"
        Me.B_Delay_In_04.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_04.TabIndex = 1
        Me.B_Delay_In_04.TabStop = False
        Me.B_Delay_In_04.Use_Normal_Enabled = False
        Me.B_Delay_In_04.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_In_04
        '
        Me.B_EQOnOff_In_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_04.AutoCheck = False
        Me.B_EQOnOff_In_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_04.Location = New System.Drawing.Point(222, 170)
        Me.B_EQOnOff_In_04.My_Check_PW = True
        Me.B_EQOnOff_In_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_04.My_Enabled = True
        Me.B_EQOnOff_In_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_04.My_Text = "Off"
        Me.B_EQOnOff_In_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_04.Name = "B_EQOnOff_In_04"
        Me.B_EQOnOff_In_04.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_04.TabIndex = 4
        Me.B_EQOnOff_In_04.TabStop = False
        Me.B_EQOnOff_In_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_04.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_04.Use_Separator = False
        Me.B_EQOnOff_In_04.UseVisualStyleBackColor = False
        '
        'B_Input_In_01
        '
        Me.B_Input_In_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_01.FlatAppearance.BorderSize = 0
        Me.B_Input_In_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_01.Location = New System.Drawing.Point(10, 39)
        Me.B_Input_In_01.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_01.My_Check_PW = False
        Me.B_Input_In_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_01.My_Enabled = True
        Me.B_Input_In_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_01.My_Text = "Input 1"
        Me.B_Input_In_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_01.Name = "B_Input_In_01"
        Me.B_Input_In_01.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_01.TabIndex = 2
        Me.B_Input_In_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_01.Use_Normal_Enabled = False
        Me.B_Input_In_01.Use_Separator = False
        Me.B_Input_In_01.UseVisualStyleBackColor = False
        '
        'B_EQOnOff_In_01
        '
        Me.B_EQOnOff_In_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_01.AutoCheck = False
        Me.B_EQOnOff_In_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_01.Location = New System.Drawing.Point(222, 38)
        Me.B_EQOnOff_In_01.My_Check_PW = True
        Me.B_EQOnOff_In_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_01.My_Enabled = True
        Me.B_EQOnOff_In_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_01.My_Text = "Off"
        Me.B_EQOnOff_In_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_01.Name = "B_EQOnOff_In_01"
        Me.B_EQOnOff_In_01.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_01.TabIndex = 4
        Me.B_EQOnOff_In_01.TabStop = False
        Me.B_EQOnOff_In_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_01.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_01.Use_Separator = False
        Me.B_EQOnOff_In_01.UseVisualStyleBackColor = False
        '
        'B_Delay_In_01
        '
        Me.B_Delay_In_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_01.Location = New System.Drawing.Point(159, 38)
        Me.B_Delay_In_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_01.My_Channel = Nothing
        Me.B_Delay_In_01.My_Check_PW = False
        Me.B_Delay_In_01.My_Delay_Percent = 0!
        Me.B_Delay_In_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_01.My_Enabled = False
        Me.B_Delay_In_01.My_FilterAndEQ = Nothing
        Me.B_Delay_In_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_01.My_InputEQ = Nothing
        Me.B_Delay_In_01.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_01.My_Suppress_Wheel = False
        Me.B_Delay_In_01.My_Text = Nothing
        Me.B_Delay_In_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_01.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_01.Name = "B_Delay_In_01"
        Me.B_Delay_In_01.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_01.TabIndex = 1
        Me.B_Delay_In_01.TabStop = False
        Me.B_Delay_In_01.Use_Normal_Enabled = False
        Me.B_Delay_In_01.UseVisualStyleBackColor = True
        '
        'B_Channel_Ch_01
        '
        Me.B_Channel_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_01.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_01.Location = New System.Drawing.Point(1234, 39)
        Me.B_Channel_Ch_01.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_01.My_Check_PW = False
        Me.B_Channel_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_01.My_Enabled = True
        Me.B_Channel_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_01.My_Text = "Channel A"
        Me.B_Channel_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_01.Name = "B_Channel_Ch_01"
        Me.B_Channel_Ch_01.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_01.TabIndex = 2
        Me.B_Channel_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_01.Use_Normal_Enabled = False
        Me.B_Channel_Ch_01.Use_Separator = False
        Me.B_Channel_Ch_01.UseVisualStyleBackColor = False
        '
        'B_Delay_Ch_01
        '
        Me.B_Delay_Ch_01.BackColor = System.Drawing.Color.White
        Me.B_Delay_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_01.Location = New System.Drawing.Point(1168, 38)
        Me.B_Delay_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_01.My_Channel = Nothing
        Me.B_Delay_Ch_01.My_Check_PW = False
        Me.B_Delay_Ch_01.My_Delay_Percent = 0!
        Me.B_Delay_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_01.My_Enabled = False
        Me.B_Delay_Ch_01.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_01.My_InputEQ = Nothing
        Me.B_Delay_Ch_01.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_01.My_Suppress_Wheel = False
        Me.B_Delay_Ch_01.My_Text = Nothing
        Me.B_Delay_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_01.Name = "B_Delay_Ch_01"
        Me.B_Delay_Ch_01.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_01.TabIndex = 1
        Me.B_Delay_Ch_01.TabStop = False
        Me.B_Delay_Ch_01.Use_Normal_Enabled = False
        Me.B_Delay_Ch_01.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_01
        '
        Me.B_HPF_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_01.Location = New System.Drawing.Point(736, 35)
        Me.B_HPF_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_01.My_Channel = Nothing
        Me.B_HPF_Ch_01.My_Check_PW = False
        Me.B_HPF_Ch_01.My_Delay_Percent = 0!
        Me.B_HPF_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_01.My_Enabled = False
        Me.B_HPF_Ch_01.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_01.My_InputEQ = Nothing
        Me.B_HPF_Ch_01.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_01.My_Suppress_Wheel = False
        Me.B_HPF_Ch_01.My_Text = Nothing
        Me.B_HPF_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_01.Name = "B_HPF_Ch_01"
        Me.B_HPF_Ch_01.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_01.TabIndex = 4
        Me.B_HPF_Ch_01.TabStop = False
        Me.B_HPF_Ch_01.Use_Normal_Enabled = False
        Me.B_HPF_Ch_01.UseVisualStyleBackColor = True
        '
        'B_LPF_Ch_01
        '
        Me.B_LPF_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_01.Location = New System.Drawing.Point(862, 35)
        Me.B_LPF_Ch_01.Margin = New System.Windows.Forms.Padding(10)
        Me.B_LPF_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_01.My_Channel = Nothing
        Me.B_LPF_Ch_01.My_Check_PW = False
        Me.B_LPF_Ch_01.My_Delay_Percent = 0!
        Me.B_LPF_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_01.My_Enabled = False
        Me.B_LPF_Ch_01.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_01.My_InputEQ = Nothing
        Me.B_LPF_Ch_01.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_01.My_Suppress_Wheel = False
        Me.B_LPF_Ch_01.My_Text = Nothing
        Me.B_LPF_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_01.Name = "B_LPF_Ch_01"
        Me.B_LPF_Ch_01.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_01.TabIndex = 4
        Me.B_LPF_Ch_01.TabStop = False
        Me.B_LPF_Ch_01.Use_Normal_Enabled = False
        Me.B_LPF_Ch_01.UseVisualStyleBackColor = True
        '
        'B_Limiter_Ch_01
        '
        Me.B_Limiter_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_01.Location = New System.Drawing.Point(1084, 38)
        Me.B_Limiter_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_01.My_Channel = Nothing
        Me.B_Limiter_Ch_01.My_Check_PW = False
        Me.B_Limiter_Ch_01.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_01.My_Enabled = False
        Me.B_Limiter_Ch_01.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_01.My_InputEQ = Nothing
        Me.B_Limiter_Ch_01.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_01.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_01.My_Text = Nothing
        Me.B_Limiter_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_01.Name = "B_Limiter_Ch_01"
        Me.B_Limiter_Ch_01.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_01.TabIndex = 1
        Me.B_Limiter_Ch_01.TabStop = False
        Me.B_Limiter_Ch_01.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_01.UseVisualStyleBackColor = True
        '
        'B_MuteOnOff_In_01
        '
        Me.B_MuteOnOff_In_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_01.AutoCheck = False
        Me.B_MuteOnOff_In_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_01.Location = New System.Drawing.Point(64, 36)
        Me.B_MuteOnOff_In_01.My_Check_PW = True
        Me.B_MuteOnOff_In_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_Enabled = True
        Me.B_MuteOnOff_In_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_01.My_Text = "Off"
        Me.B_MuteOnOff_In_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_01.Name = "B_MuteOnOff_In_01"
        Me.B_MuteOnOff_In_01.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_01.TabIndex = 4
        Me.B_MuteOnOff_In_01.TabStop = False
        Me.B_MuteOnOff_In_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_01.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_01.Use_Separator = False
        Me.B_MuteOnOff_In_01.UseVisualStyleBackColor = False
        '
        'B_LimiterOnOff_Ch_01
        '
        Me.B_LimiterOnOff_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_01.AutoCheck = False
        Me.B_LimiterOnOff_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.Location = New System.Drawing.Point(1057, 38)
        Me.B_LimiterOnOff_Ch_01.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_Enabled = True
        Me.B_LimiterOnOff_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_01.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_01.Name = "B_LimiterOnOff_Ch_01"
        Me.B_LimiterOnOff_Ch_01.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_01.TabIndex = 4
        Me.B_LimiterOnOff_Ch_01.TabStop = False
        Me.B_LimiterOnOff_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_01.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_01.Use_Separator = False
        Me.B_LimiterOnOff_Ch_01.UseVisualStyleBackColor = False
        '
        'B_EQOnOff_Ch_01
        '
        Me.B_EQOnOff_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_01.AutoCheck = False
        Me.B_EQOnOff_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_01.Location = New System.Drawing.Point(960, 38)
        Me.B_EQOnOff_Ch_01.My_Check_PW = True
        Me.B_EQOnOff_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_Enabled = True
        Me.B_EQOnOff_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_01.My_Text = "Off"
        Me.B_EQOnOff_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_01.Name = "B_EQOnOff_Ch_01"
        Me.B_EQOnOff_Ch_01.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_01.TabIndex = 4
        Me.B_EQOnOff_Ch_01.TabStop = False
        Me.B_EQOnOff_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_01.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_01.Use_Separator = False
        Me.B_EQOnOff_Ch_01.UseVisualStyleBackColor = False
        '
        'B_GainDB_Ch_04
        '
        Me.B_GainDB_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_04.Location = New System.Drawing.Point(629, 170)
        Me.B_GainDB_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_04.My_Channel = Nothing
        Me.B_GainDB_Ch_04.My_Check_PW = False
        Me.B_GainDB_Ch_04.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_04.My_Enabled = False
        Me.B_GainDB_Ch_04.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_04.My_InputEQ = Nothing
        Me.B_GainDB_Ch_04.My_Style = MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_04.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_04.My_Text = Nothing
        Me.B_GainDB_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_04.Name = "B_GainDB_Ch_04"
        Me.B_GainDB_Ch_04.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_04.TabIndex = 1
        Me.B_GainDB_Ch_04.TabStop = False
        Me.B_GainDB_Ch_04.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_04.UseVisualStyleBackColor = True
        '
        'B_GainDB_Ch_03
        '
        Me.B_GainDB_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_03.Location = New System.Drawing.Point(629, 126)
        Me.B_GainDB_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_03.My_Channel = Nothing
        Me.B_GainDB_Ch_03.My_Check_PW = False
        Me.B_GainDB_Ch_03.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_03.My_Enabled = False
        Me.B_GainDB_Ch_03.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_03.My_InputEQ = Nothing
        Me.B_GainDB_Ch_03.My_Style = MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_03.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_03.My_Text = Nothing
        Me.B_GainDB_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_03.Name = "B_GainDB_Ch_03"
        Me.B_GainDB_Ch_03.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_03.TabIndex = 1
        Me.B_GainDB_Ch_03.TabStop = False
        Me.B_GainDB_Ch_03.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_03.UseVisualStyleBackColor = True
        '
        'B_GainDB_Ch_02
        '
        Me.B_GainDB_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_02.Location = New System.Drawing.Point(629, 82)
        Me.B_GainDB_Ch_02.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_02.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_02.My_Channel = Nothing
        Me.B_GainDB_Ch_02.My_Check_PW = False
        Me.B_GainDB_Ch_02.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_02.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_02.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_02.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_02.My_Enabled = False
        Me.B_GainDB_Ch_02.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_02.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_02.My_InputEQ = Nothing
        Me.B_GainDB_Ch_02.My_Style = MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_02.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_02.My_Text = Nothing
        Me.B_GainDB_Ch_02.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_02.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_02.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_02.Name = "B_GainDB_Ch_02"
        Me.B_GainDB_Ch_02.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_02.TabIndex = 1
        Me.B_GainDB_Ch_02.TabStop = False
        Me.B_GainDB_Ch_02.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_02.UseVisualStyleBackColor = True
        '
        'B_GainDB_Ch_01
        '
        Me.B_GainDB_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GainDB_Ch_01.Location = New System.Drawing.Point(629, 38)
        Me.B_GainDB_Ch_01.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_GainDB_Ch_01.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_GainDB_Ch_01.My_Channel = Nothing
        Me.B_GainDB_Ch_01.My_Check_PW = False
        Me.B_GainDB_Ch_01.My_Delay_Percent = 0!
        Me.B_GainDB_Ch_01.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_GainDB_Ch_01.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_GainDB_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_GainDB_Ch_01.My_Enabled = False
        Me.B_GainDB_Ch_01.My_FilterAndEQ = Nothing
        Me.B_GainDB_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_GainDB_Ch_01.My_InputEQ = Nothing
        Me.B_GainDB_Ch_01.My_Style = MyButton.eMyButtonStyle.Gain
        Me.B_GainDB_Ch_01.My_Suppress_Wheel = False
        Me.B_GainDB_Ch_01.My_Text = Nothing
        Me.B_GainDB_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_GainDB_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_GainDB_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_GainDB_Ch_01.Name = "B_GainDB_Ch_01"
        Me.B_GainDB_Ch_01.Size = New System.Drawing.Size(73, 27)
        Me.B_GainDB_Ch_01.TabIndex = 1
        Me.B_GainDB_Ch_01.TabStop = False
        Me.B_GainDB_Ch_01.Use_Normal_Enabled = False
        Me.B_GainDB_Ch_01.UseVisualStyleBackColor = True
        '
        'MyEQButton1
        '
        Me.MyEQButton1.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.MyEQButton1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyEQButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MyEQButton1.Location = New System.Drawing.Point(209, 0)
        Me.MyEQButton1.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.MyEQButton1.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.MyEQButton1.My_Channel = Nothing
        Me.MyEQButton1.My_Check_PW = False
        Me.MyEQButton1.My_Delay_Percent = 0!
        Me.MyEQButton1.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.MyEQButton1.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.MyEQButton1.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.MyEQButton1.My_Enabled = False
        Me.MyEQButton1.My_FilterAndEQ = Nothing
        Me.MyEQButton1.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.MyEQButton1.My_InputEQ = Nothing
        Me.MyEQButton1.My_Style = MyButton.eMyButtonStyle.Gain
        Me.MyEQButton1.My_Suppress_Wheel = False
        Me.MyEQButton1.My_Text = Nothing
        Me.MyEQButton1.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.MyEQButton1.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.MyEQButton1.MySpecialTextColor = System.Drawing.Color.Empty
        Me.MyEQButton1.Name = "MyEQButton1"
        Me.MyEQButton1.Size = New System.Drawing.Size(62, 27)
        Me.MyEQButton1.TabIndex = 4
        Me.MyEQButton1.TabStop = False
        Me.MyEQButton1.Text = " "
        Me.MyEQButton1.Use_Normal_Enabled = False
        Me.MyEQButton1.UseVisualStyleBackColor = True
        '
        'B_ChannelOnOff_Ch_01
        '
        Me.B_ChannelOnOff_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_01.AutoCheck = False
        Me.B_ChannelOnOff_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.Checked = True
        Me.B_ChannelOnOff_Ch_01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.Location = New System.Drawing.Point(589, 38)
        Me.B_ChannelOnOff_Ch_01.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
    End Sub
End Class
