Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'B_EQ_Ch_01
        '
        Me.B_EQ_Ch_01.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_01.My_Enabled = False
        Me.B_EQ_Ch_01.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_01.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_01.My_InputEQ = Nothing
        Me.B_EQ_Ch_01.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_01.My_Suppress_Wheel = False
        Me.B_EQ_Ch_01.My_Text = Nothing
        Me.B_EQ_Ch_01.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_01.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_01.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_01.Name = "B_EQ_Ch_01"
        Me.B_EQ_Ch_01.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_01.TabIndex = 4
        Me.B_EQ_Ch_01.TabStop = False
        Me.B_EQ_Ch_01.Use_Normal_Enabled = False
        Me.B_EQ_Ch_01.UseVisualStyleBackColor = True
        '
        'B_HPFOnOff_Ch_01
        '
        Me.B_HPFOnOff_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_01.AutoCheck = False
        Me.B_HPFOnOff_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.Location = New System.Drawing.Point(710, 35)
        Me.B_HPFOnOff_Ch_01.My_Check_PW = True
        Me.B_HPFOnOff_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_Enabled = True
        Me.B_HPFOnOff_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_01.My_Text = "Off"
        Me.B_HPFOnOff_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_01.Name = "B_HPFOnOff_Ch_01"
        Me.B_HPFOnOff_Ch_01.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_01.TabIndex = 4
        Me.B_HPFOnOff_Ch_01.TabStop = False
        Me.B_HPFOnOff_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_01.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_01.Use_Separator = False
        Me.B_HPFOnOff_Ch_01.UseVisualStyleBackColor = False
        '
        'B_HPFOnOff_Ch_02
        '
        Me.B_HPFOnOff_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_02.AutoCheck = False
        Me.B_HPFOnOff_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.Location = New System.Drawing.Point(710, 79)
        Me.B_HPFOnOff_Ch_02.My_Check_PW = True
        Me.B_HPFOnOff_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_Enabled = True
        Me.B_HPFOnOff_Ch_02.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_02.My_Text = "Off"
        Me.B_HPFOnOff_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_02.Name = "B_HPFOnOff_Ch_02"
        Me.B_HPFOnOff_Ch_02.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_02.TabIndex = 4
        Me.B_HPFOnOff_Ch_02.TabStop = False
        Me.B_HPFOnOff_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_02.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_02.Use_Separator = False
        Me.B_HPFOnOff_Ch_02.UseVisualStyleBackColor = False
        '
        'B_HPFOnOff_Ch_03
        '
        Me.B_HPFOnOff_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_03.AutoCheck = False
        Me.B_HPFOnOff_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.Location = New System.Drawing.Point(710, 123)
        Me.B_HPFOnOff_Ch_03.My_Check_PW = True
        Me.B_HPFOnOff_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_Enabled = True
        Me.B_HPFOnOff_Ch_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_03.My_Text = "Off"
        Me.B_HPFOnOff_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_03.Name = "B_HPFOnOff_Ch_03"
        Me.B_HPFOnOff_Ch_03.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_03.TabIndex = 4
        Me.B_HPFOnOff_Ch_03.TabStop = False
        Me.B_HPFOnOff_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_03.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_03.Use_Separator = False
        Me.B_HPFOnOff_Ch_03.UseVisualStyleBackColor = False
        '
        'B_HPFOnOff_Ch_04
        '
        Me.B_HPFOnOff_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_04.AutoCheck = False
        Me.B_HPFOnOff_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.Location = New System.Drawing.Point(710, 167)
        Me.B_HPFOnOff_Ch_04.My_Check_PW = True
        Me.B_HPFOnOff_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_Enabled = True
        Me.B_HPFOnOff_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_04.My_Text = "Off"
        Me.B_HPFOnOff_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_04.Name = "B_HPFOnOff_Ch_04"
        Me.B_HPFOnOff_Ch_04.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_04.TabIndex = 4
        Me.B_HPFOnOff_Ch_04.TabStop = False
        Me.B_HPFOnOff_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_04.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_04.Use_Separator = False
        Me.B_HPFOnOff_Ch_04.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_01
        '
        Me.B_LPFOnOff_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_01.AutoCheck = False
        Me.B_LPFOnOff_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.Location = New System.Drawing.Point(835, 35)
        Me.B_LPFOnOff_Ch_01.My_Check_PW = True
        Me.B_LPFOnOff_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_Enabled = True
        Me.B_LPFOnOff_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_01.My_Text = "Off"
        Me.B_LPFOnOff_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_01.Name = "B_LPFOnOff_Ch_01"
        Me.B_LPFOnOff_Ch_01.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_01.TabIndex = 4
        Me.B_LPFOnOff_Ch_01.TabStop = False
        Me.B_LPFOnOff_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_01.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_01.Use_Separator = False
        Me.B_LPFOnOff_Ch_01.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_02
        '
        Me.B_LPFOnOff_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_02.AutoCheck = False
        Me.B_LPFOnOff_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.Location = New System.Drawing.Point(835, 79)
        Me.B_LPFOnOff_Ch_02.My_Check_PW = True
        Me.B_LPFOnOff_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_Enabled = True
        Me.B_LPFOnOff_Ch_02.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_02.My_Text = "Off"
        Me.B_LPFOnOff_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_02.Name = "B_LPFOnOff_Ch_02"
        Me.B_LPFOnOff_Ch_02.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_02.TabIndex = 4
        Me.B_LPFOnOff_Ch_02.TabStop = False
        Me.B_LPFOnOff_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_02.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_02.Use_Separator = False
        Me.B_LPFOnOff_Ch_02.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_03
        '
        Me.B_LPFOnOff_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_03.AutoCheck = False
        Me.B_LPFOnOff_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.Location = New System.Drawing.Point(835, 123)
        Me.B_LPFOnOff_Ch_03.My_Check_PW = True
        Me.B_LPFOnOff_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_Enabled = True
        Me.B_LPFOnOff_Ch_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_03.My_Text = "Off"
        Me.B_LPFOnOff_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_03.Name = "B_LPFOnOff_Ch_03"
        Me.B_LPFOnOff_Ch_03.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_03.TabIndex = 4
        Me.B_LPFOnOff_Ch_03.TabStop = False
        Me.B_LPFOnOff_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_03.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_03.Use_Separator = False
        Me.B_LPFOnOff_Ch_03.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_04
        '
        Me.B_LPFOnOff_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_04.AutoCheck = False
        Me.B_LPFOnOff_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.Location = New System.Drawing.Point(835, 167)
        Me.B_LPFOnOff_Ch_04.My_Check_PW = True
        Me.B_LPFOnOff_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_Enabled = True
        Me.B_LPFOnOff_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_04.My_Text = "Off"
        Me.B_LPFOnOff_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_04.Name = "B_LPFOnOff_Ch_04"
        Me.B_LPFOnOff_Ch_04.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_04.TabIndex = 4
        Me.B_LPFOnOff_Ch_04.TabStop = False
        Me.B_LPFOnOff_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_04.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_04.Use_Separator = False
        Me.B_LPFOnOff_Ch_04.UseVisualStyleBackColor = False
        '
        'B_LPF_Ch_04
        '
        Me.B_LPF_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_04.Location = New System.Drawing.Point(862, 167)
        Me.B_LPF_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_04.My_Channel = Nothing
        Me.B_LPF_Ch_04.My_Check_PW = False
        Me.B_LPF_Ch_04.My_Delay_Percent = 0!
        Me.B_LPF_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_04.My_Enabled = False
        Me.B_LPF_Ch_04.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_04.My_InputEQ = Nothing
        Me.B_LPF_Ch_04.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_04.My_Suppress_Wheel = False
        Me.B_LPF_Ch_04.My_Text = Nothing
        Me.B_LPF_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_04.Name = "B_LPF_Ch_04"
        Me.B_LPF_Ch_04.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_04.TabIndex = 4
        Me.B_LPF_Ch_04.TabStop = False
        Me.B_LPF_Ch_04.Use_Normal_Enabled = False
        Me.B_LPF_Ch_04.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_Ch_04
        '
        Me.B_EQOnOff_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_04.AutoCheck = False
        Me.B_EQOnOff_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_04.Location = New System.Drawing.Point(960, 170)
        Me.B_EQOnOff_Ch_04.My_Check_PW = True
        Me.B_EQOnOff_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_Enabled = True
        Me.B_EQOnOff_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_04.My_Text = "Off"
        Me.B_EQOnOff_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_04.Name = "B_EQOnOff_Ch_04"
        Me.B_EQOnOff_Ch_04.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_04.TabIndex = 4
        Me.B_EQOnOff_Ch_04.TabStop = False
        Me.B_EQOnOff_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_04.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_04.Use_Separator = False
        Me.B_EQOnOff_Ch_04.UseVisualStyleBackColor = False
        '
        'B_Channel_Ch_04
        '
        Me.B_Channel_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_04.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_04.Location = New System.Drawing.Point(1234, 171)
        Me.B_Channel_Ch_04.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_04.My_Check_PW = False
        Me.B_Channel_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_04.My_Enabled = True
        Me.B_Channel_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_04.My_Text = "Channel D"
        Me.B_Channel_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_04.Name = "B_Channel_Ch_04"
        Me.B_Channel_Ch_04.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_04.TabIndex = 2
        Me.B_Channel_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_04.Use_Normal_Enabled = False
        Me.B_Channel_Ch_04.Use_Separator = False
        Me.B_Channel_Ch_04.UseVisualStyleBackColor = False
        '
        'B_HPF_Ch_04
        '
        Me.B_HPF_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HPF_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPF_Ch_04.Location = New System.Drawing.Point(736, 167)
        Me.B_HPF_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPF_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPF_Ch_04.My_Channel = Nothing
        Me.B_HPF_Ch_04.My_Check_PW = False
        Me.B_HPF_Ch_04.My_Delay_Percent = 0!
        Me.B_HPF_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPF_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_HPF_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPF_Ch_04.My_Enabled = False
        Me.B_HPF_Ch_04.My_FilterAndEQ = Nothing
        Me.B_HPF_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPF_Ch_04.My_InputEQ = Nothing
        Me.B_HPF_Ch_04.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_HPF_Ch_04.My_Suppress_Wheel = False
        Me.B_HPF_Ch_04.My_Text = Nothing
        Me.B_HPF_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_HPF_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_HPF_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_HPF_Ch_04.Name = "B_HPF_Ch_04"
        Me.B_HPF_Ch_04.Size = New System.Drawing.Size(90, 33)
        Me.B_HPF_Ch_04.TabIndex = 4
        Me.B_HPF_Ch_04.TabStop = False
        Me.B_HPF_Ch_04.Use_Normal_Enabled = False
        Me.B_HPF_Ch_04.UseVisualStyleBackColor = True
        '
        'B_LimiterOnOff_Ch_04
        '
        Me.B_LimiterOnOff_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_04.AutoCheck = False
        Me.B_LimiterOnOff_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.Location = New System.Drawing.Point(1057, 170)
        Me.B_LimiterOnOff_Ch_04.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_Enabled = True
        Me.B_LimiterOnOff_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_04.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_04.Name = "B_LimiterOnOff_Ch_04"
        Me.B_LimiterOnOff_Ch_04.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_04.TabIndex = 4
        Me.B_LimiterOnOff_Ch_04.TabStop = False
        Me.B_LimiterOnOff_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_04.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_04.Use_Separator = False
        Me.B_LimiterOnOff_Ch_04.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_Ch_04
        '
        Me.B_DelayOnOff_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_04.AutoCheck = False
        Me.B_DelayOnOff_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.Location = New System.Drawing.Point(1142, 170)
        Me.B_DelayOnOff_Ch_04.My_Check_PW = True
        Me.B_DelayOnOff_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_Enabled = True
        Me.B_DelayOnOff_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_04.My_Text = "Off"
        Me.B_DelayOnOff_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_04.Name = "B_DelayOnOff_Ch_04"
        Me.B_DelayOnOff_Ch_04.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_04.TabIndex = 4
        Me.B_DelayOnOff_Ch_04.TabStop = False
        Me.B_DelayOnOff_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_04.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_04.Use_Separator = False
        Me.B_DelayOnOff_Ch_04.UseVisualStyleBackColor = False
        '
        'B_Delay_Ch_04
        '
        Me.B_Delay_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_04.Location = New System.Drawing.Point(1168, 170)
        Me.B_Delay_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_04.My_Channel = Nothing
        Me.B_Delay_Ch_04.My_Check_PW = False
        Me.B_Delay_Ch_04.My_Delay_Percent = 0!
        Me.B_Delay_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_04.My_Enabled = False
        Me.B_Delay_Ch_04.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_04.My_InputEQ = Nothing
        Me.B_Delay_Ch_04.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_04.My_Suppress_Wheel = False
        Me.B_Delay_Ch_04.My_Text = Nothing
        Me.B_Delay_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_04.Name = "B_Delay_Ch_04"
        Me.B_Delay_Ch_04.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_04.TabIndex = 1
        Me.B_Delay_Ch_04.TabStop = False
        Me.B_Delay_Ch_04.Use_Normal_Enabled = False
        Me.B_Delay_Ch_04.UseVisualStyleBackColor = True
        '
        'B_Limiter_Ch_04
        '
        Me.B_Limiter_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_04.Location = New System.Drawing.Point(1084, 170)
        Me.B_Limiter_Ch_04.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_04.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_04.My_Channel = Nothing
        Me.B_Limiter_Ch_04.My_Check_PW = False
        Me.B_Limiter_Ch_04.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_04.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_04.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_04.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_04.My_Enabled = False
        Me.B_Limiter_Ch_04.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_04.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_04.My_InputEQ = Nothing
        Me.B_Limiter_Ch_04.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_04.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_04.My_Text = Nothing
        Me.B_Limiter_Ch_04.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_04.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Limiter_Ch_04.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Limiter_Ch_04.Name = "B_Limiter_Ch_04"
        Me.B_Limiter_Ch_04.Size = New System.Drawing.Size(50, 27)
        Me.B_Limiter_Ch_04.TabIndex = 1
        Me.B_Limiter_Ch_04.TabStop = False
        Me.B_Limiter_Ch_04.Use_Normal_Enabled = False
        Me.B_Limiter_Ch_04.UseVisualStyleBackColor = True
        '
        'B_LPF_Ch_03
        '
        Me.B_LPF_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_LPF_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPF_Ch_03.Location = New System.Drawing.Point(862, 123)
        Me.B_LPF_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPF_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPF_Ch_03.My_Channel = Nothing
        Me.B_LPF_Ch_03.My_Check_PW = False
        Me.B_LPF_Ch_03.My_Delay_Percent = 0!
        Me.B_LPF_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPF_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_LPF_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPF_Ch_03.My_Enabled = False
        Me.B_LPF_Ch_03.My_FilterAndEQ = Nothing
        Me.B_LPF_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPF_Ch_03.My_InputEQ = Nothing
        Me.B_LPF_Ch_03.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_LPF_Ch_03.My_Suppress_Wheel = False
        Me.B_LPF_Ch_03.My_Text = Nothing
        Me.B_LPF_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_LPF_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_LPF_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_LPF_Ch_03.Name = "B_LPF_Ch_03"
        Me.B_LPF_Ch_03.Size = New System.Drawing.Size(90, 33)
        Me.B_LPF_Ch_03.TabIndex = 4
        Me.B_LPF_Ch_03.TabStop = False
        Me.B_LPF_Ch_03.Use_Normal_Enabled = False
        Me.B_LPF_Ch_03.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_Ch_03
        '
        Me.B_EQOnOff_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_Ch_03.AutoCheck = False
        Me.B_EQOnOff_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_03.Location = New System.Drawing.Point(960, 126)
        Me.B_EQOnOff_Ch_03.My_Check_PW = True
        Me.B_EQOnOff_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_Enabled = True
        Me.B_EQOnOff_Ch_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_Ch_03.My_Text = "Off"
        Me.B_EQOnOff_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_Ch_03.Name = "B_EQOnOff_Ch_03"
        Me.B_EQOnOff_Ch_03.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_Ch_03.TabIndex = 4
        Me.B_EQOnOff_Ch_03.TabStop = False
        Me.B_EQOnOff_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_Ch_03.Use_Normal_Enabled = False
        Me.B_EQOnOff_Ch_03.Use_Separator = False
        Me.B_EQOnOff_Ch_03.UseVisualStyleBackColor = False
        '
        'B_Channel_Ch_03
        '
        Me.B_Channel_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Channel_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_03.FlatAppearance.BorderSize = 0
        Me.B_Channel_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Channel_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Channel_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Channel_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_03.Location = New System.Drawing.Point(1234, 127)
        Me.B_Channel_Ch_03.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Channel_Ch_03.My_Check_PW = False
        Me.B_Channel_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_03.My_Enabled = True
        Me.B_Channel_Ch_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_03.My_Text = "Channel C"
        Me.B_Channel_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_03.Name = "B_Channel_Ch_03"
        Me.B_Channel_Ch_03.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_03.TabIndex = 2
        Me.B_Channel_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_03.Use_Normal_Enabled = False
        Me.B_Channel_Ch_03.Use_Separator = False
        Me.B_Channel_Ch_03.UseVisualStyleBackColor = False
        '
        'B_LimiterOnOff_Ch_03
        '
        Me.B_LimiterOnOff_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LimiterOnOff_Ch_03.AutoCheck = False
        Me.B_LimiterOnOff_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LimiterOnOff_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.Location = New System.Drawing.Point(1057, 126)
        Me.B_LimiterOnOff_Ch_03.My_Check_PW = True
        Me.B_LimiterOnOff_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_Enabled = True
        Me.B_LimiterOnOff_Ch_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LimiterOnOff_Ch_03.My_Text = "Off"
        Me.B_LimiterOnOff_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LimiterOnOff_Ch_03.Name = "B_LimiterOnOff_Ch_03"
        Me.B_LimiterOnOff_Ch_03.Size = New System.Drawing.Size(27, 27)
        Me.B_LimiterOnOff_Ch_03.TabIndex = 4
        Me.B_LimiterOnOff_Ch_03.TabStop = False
        Me.B_LimiterOnOff_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LimiterOnOff_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LimiterOnOff_Ch_03.Use_Normal_Enabled = False
        Me.B_LimiterOnOff_Ch_03.Use_Separator = False
        Me.B_LimiterOnOff_Ch_03.UseVisualStyleBackColor = False
        '
        'B_Delay_Ch_03
        '
        Me.B_Delay_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_Ch_03.Location = New System.Drawing.Point(1168, 126)
        Me.B_Delay_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_Ch_03.My_Channel = Nothing
        Me.B_Delay_Ch_03.My_Check_PW = False
        Me.B_Delay_Ch_03.My_Delay_Percent = 0!
        Me.B_Delay_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_Ch_03.My_Enabled = False
        Me.B_Delay_Ch_03.My_FilterAndEQ = Nothing
        Me.B_Delay_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_Ch_03.My_InputEQ = Nothing
        Me.B_Delay_Ch_03.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_Ch_03.My_Suppress_Wheel = False
        Me.B_Delay_Ch_03.My_Text = Nothing
        Me.B_Delay_Ch_03.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_Ch_03.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Delay_Ch_03.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_Ch_03.Name = "B_Delay_Ch_03"
        Me.B_Delay_Ch_03.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_Ch_03.TabIndex = 1
        Me.B_Delay_Ch_03.TabStop = False
        Me.B_Delay_Ch_03.Use_Normal_Enabled = False
        Me.B_Delay_Ch_03.UseVisualStyleBackColor = True
        '
        'B_Limiter_Ch_03
        '
        Me.B_Limiter_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Limiter_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Limiter_Ch_03.Location = New System.Drawing.Point(1084, 126)
        Me.B_Limiter_Ch_03.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Limiter_Ch_03.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Limiter_Ch_03.My_Channel = Nothing
        Me.B_Limiter_Ch_03.My_Check_PW = False
        Me.B_Limiter_Ch_03.My_Delay_Percent = 0!
        Me.B_Limiter_Ch_03.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Limiter_Ch_03.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Limiter_Ch_03.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Limiter_Ch_03.My_Enabled = False
        Me.B_Limiter_Ch_03.My_FilterAndEQ = Nothing
        Me.B_Limiter_Ch_03.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Limiter_Ch_03.My_InputEQ = Nothing
        Me.B_Limiter_Ch_03.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Limiter_Ch_03.My_Suppress_Wheel = False
        Me.B_Limiter_Ch_03.My_Text = Nothing
    End Sub

End Class
