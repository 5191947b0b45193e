Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'B_Channel_Ch_06
        '
        Me.B_Channel_Ch_06.My_Check_PW = False
        Me.B_Channel_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Channel_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Channel_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Channel_Ch_06.My_Enabled = True
        Me.B_Channel_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Channel_Ch_06.My_Text = "Channel F"
        Me.B_Channel_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Channel_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Channel_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Channel_Ch_06.Name = "B_Channel_Ch_06"
        Me.B_Channel_Ch_06.Size = New System.Drawing.Size(72, 24)
        Me.B_Channel_Ch_06.TabIndex = 29
        Me.B_Channel_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Channel_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Channel_Ch_06.Use_Normal_Enabled = False
        Me.B_Channel_Ch_06.Use_Separator = False
        Me.B_Channel_Ch_06.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_08
        '
        Me.B_DelayOnOff_In_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_08.AutoCheck = False
        Me.B_DelayOnOff_In_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_08.Location = New System.Drawing.Point(132, 346)
        Me.B_DelayOnOff_In_08.My_Check_PW = True
        Me.B_DelayOnOff_In_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_Enabled = True
        Me.B_DelayOnOff_In_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_08.My_Text = "Off"
        Me.B_DelayOnOff_In_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_08.Name = "B_DelayOnOff_In_08"
        Me.B_DelayOnOff_In_08.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_08.TabIndex = 38
        Me.B_DelayOnOff_In_08.TabStop = False
        Me.B_DelayOnOff_In_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_08.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_08.Use_Separator = False
        Me.B_DelayOnOff_In_08.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_07
        '
        Me.B_DelayOnOff_In_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_07.AutoCheck = False
        Me.B_DelayOnOff_In_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_07.Location = New System.Drawing.Point(132, 302)
        Me.B_DelayOnOff_In_07.My_Check_PW = True
        Me.B_DelayOnOff_In_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_Enabled = True
        Me.B_DelayOnOff_In_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_07.My_Text = "Off"
        Me.B_DelayOnOff_In_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_07.Name = "B_DelayOnOff_In_07"
        Me.B_DelayOnOff_In_07.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_07.TabIndex = 37
        Me.B_DelayOnOff_In_07.TabStop = False
        Me.B_DelayOnOff_In_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_07.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_07.Use_Separator = False
        Me.B_DelayOnOff_In_07.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_06
        '
        Me.B_DelayOnOff_In_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_06.AutoCheck = False
        Me.B_DelayOnOff_In_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_06.Location = New System.Drawing.Point(132, 258)
        Me.B_DelayOnOff_In_06.My_Check_PW = True
        Me.B_DelayOnOff_In_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_Enabled = True
        Me.B_DelayOnOff_In_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_06.My_Text = "Off"
        Me.B_DelayOnOff_In_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_06.Name = "B_DelayOnOff_In_06"
        Me.B_DelayOnOff_In_06.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_06.TabIndex = 36
        Me.B_DelayOnOff_In_06.TabStop = False
        Me.B_DelayOnOff_In_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_06.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_06.Use_Separator = False
        Me.B_DelayOnOff_In_06.UseVisualStyleBackColor = False
        '
        'CB_Mono78
        '
        Me.CB_Mono78.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Mono78.AutoCheck = False
        Me.CB_Mono78.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono78.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono78.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono78.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Mono78.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Mono78.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Mono78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono78.Location = New System.Drawing.Point(96, 302)
        Me.CB_Mono78.My_Check_PW = True
        Me.CB_Mono78.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono78.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono78.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono78.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono78.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono78.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono78.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono78.My_Enabled = True
        Me.CB_Mono78.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Mono78.My_Text = "Off"
        Me.CB_Mono78.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono78.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono78.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono78.Name = "CB_Mono78"
        Me.CB_Mono78.Size = New System.Drawing.Size(27, 71)
        Me.CB_Mono78.TabIndex = 35
        Me.CB_Mono78.TabStop = False
        Me.CB_Mono78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Mono78.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_Mono78.Use_Normal_Enabled = False
        Me.CB_Mono78.Use_Separator = False
        Me.CB_Mono78.UseVisualStyleBackColor = False
        '
        'CB_Mono56
        '
        Me.CB_Mono56.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Mono56.AutoCheck = False
        Me.CB_Mono56.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono56.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono56.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono56.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Mono56.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Mono56.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Mono56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono56.Location = New System.Drawing.Point(96, 214)
        Me.CB_Mono56.My_Check_PW = True
        Me.CB_Mono56.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Mono56.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono56.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono56.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono56.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono56.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mono56.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mono56.My_Enabled = True
        Me.CB_Mono56.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Mono56.My_Text = "Off"
        Me.CB_Mono56.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mono56.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mono56.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mono56.Name = "CB_Mono56"
        Me.CB_Mono56.Size = New System.Drawing.Size(27, 71)
        Me.CB_Mono56.TabIndex = 39
        Me.CB_Mono56.TabStop = False
        Me.CB_Mono56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Mono56.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_Mono56.Use_Normal_Enabled = False
        Me.CB_Mono56.Use_Separator = False
        Me.CB_Mono56.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_In_05
        '
        Me.B_DelayOnOff_In_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_In_05.AutoCheck = False
        Me.B_DelayOnOff_In_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_In_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_In_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_05.Location = New System.Drawing.Point(132, 214)
        Me.B_DelayOnOff_In_05.My_Check_PW = True
        Me.B_DelayOnOff_In_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_Enabled = True
        Me.B_DelayOnOff_In_05.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_In_05.My_Text = "Off"
        Me.B_DelayOnOff_In_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_In_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_In_05.Name = "B_DelayOnOff_In_05"
        Me.B_DelayOnOff_In_05.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_In_05.TabIndex = 41
        Me.B_DelayOnOff_In_05.TabStop = False
        Me.B_DelayOnOff_In_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_In_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_In_05.Use_Normal_Enabled = False
        Me.B_DelayOnOff_In_05.Use_Separator = False
        Me.B_DelayOnOff_In_05.UseVisualStyleBackColor = False
        '
        'B_DelayOnOff_Ch_05
        '
        Me.B_DelayOnOff_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_DelayOnOff_Ch_05.AutoCheck = False
        Me.B_DelayOnOff_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_DelayOnOff_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.Location = New System.Drawing.Point(1142, 214)
        Me.B_DelayOnOff_Ch_05.My_Check_PW = True
        Me.B_DelayOnOff_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_Enabled = True
        Me.B_DelayOnOff_Ch_05.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_DelayOnOff_Ch_05.My_Text = "Off"
        Me.B_DelayOnOff_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_DelayOnOff_Ch_05.Name = "B_DelayOnOff_Ch_05"
        Me.B_DelayOnOff_Ch_05.Size = New System.Drawing.Size(27, 27)
        Me.B_DelayOnOff_Ch_05.TabIndex = 52
        Me.B_DelayOnOff_Ch_05.TabStop = False
        Me.B_DelayOnOff_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_DelayOnOff_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_DelayOnOff_Ch_05.Use_Normal_Enabled = False
        Me.B_DelayOnOff_Ch_05.Use_Separator = False
        Me.B_DelayOnOff_Ch_05.UseVisualStyleBackColor = False
        '
        'B_MuteOnOff_In_08
        '
        Me.B_MuteOnOff_In_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_08.AutoCheck = False
        Me.B_MuteOnOff_In_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_08.Location = New System.Drawing.Point(64, 344)
        Me.B_MuteOnOff_In_08.My_Check_PW = True
        Me.B_MuteOnOff_In_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_Enabled = True
        Me.B_MuteOnOff_In_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_08.My_Text = "Off"
        Me.B_MuteOnOff_In_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_08.Name = "B_MuteOnOff_In_08"
        Me.B_MuteOnOff_In_08.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_08.TabIndex = 43
        Me.B_MuteOnOff_In_08.TabStop = False
        Me.B_MuteOnOff_In_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_08.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_08.Use_Separator = False
        Me.B_MuteOnOff_In_08.UseVisualStyleBackColor = False
        '
        'B_MuteOnOff_In_07
        '
        Me.B_MuteOnOff_In_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_07.AutoCheck = False
        Me.B_MuteOnOff_In_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_07.Location = New System.Drawing.Point(64, 300)
        Me.B_MuteOnOff_In_07.My_Check_PW = True
        Me.B_MuteOnOff_In_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_Enabled = True
        Me.B_MuteOnOff_In_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_07.My_Text = "Off"
        Me.B_MuteOnOff_In_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_07.Name = "B_MuteOnOff_In_07"
        Me.B_MuteOnOff_In_07.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_07.TabIndex = 44
        Me.B_MuteOnOff_In_07.TabStop = False
        Me.B_MuteOnOff_In_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_07.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_07.Use_Separator = False
        Me.B_MuteOnOff_In_07.UseVisualStyleBackColor = False
        '
        'B_MuteOnOff_In_06
        '
        Me.B_MuteOnOff_In_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_MuteOnOff_In_06.AutoCheck = False
        Me.B_MuteOnOff_In_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_MuteOnOff_In_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_MuteOnOff_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MuteOnOff_In_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_06.Location = New System.Drawing.Point(64, 256)
        Me.B_MuteOnOff_In_06.My_Check_PW = True
        Me.B_MuteOnOff_In_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_Enabled = True
        Me.B_MuteOnOff_In_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_MuteOnOff_In_06.My_Text = "Off"
        Me.B_MuteOnOff_In_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_MuteOnOff_In_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_MuteOnOff_In_06.Name = "B_MuteOnOff_In_06"
        Me.B_MuteOnOff_In_06.Size = New System.Drawing.Size(27, 27)
        Me.B_MuteOnOff_In_06.TabIndex = 42
        Me.B_MuteOnOff_In_06.TabStop = False
        Me.B_MuteOnOff_In_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_MuteOnOff_In_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_MuteOnOff_In_06.Use_Normal_Enabled = False
        Me.B_MuteOnOff_In_06.Use_Separator = False
        Me.B_MuteOnOff_In_06.UseVisualStyleBackColor = False
        '
        'B_Input_In_08
        '
        Me.B_Input_In_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_08.FlatAppearance.BorderSize = 0
        Me.B_Input_In_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_08.Location = New System.Drawing.Point(10, 347)
        Me.B_Input_In_08.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_08.My_Check_PW = False
        Me.B_Input_In_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_08.My_Enabled = True
        Me.B_Input_In_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_08.My_Text = "Input 8"
        Me.B_Input_In_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_08.Name = "B_Input_In_08"
        Me.B_Input_In_08.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_08.TabIndex = 24
        Me.B_Input_In_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_08.Use_Normal_Enabled = False
        Me.B_Input_In_08.Use_Separator = False
        Me.B_Input_In_08.UseVisualStyleBackColor = False
        '
        'B_Input_In_07
        '
        Me.B_Input_In_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_07.FlatAppearance.BorderSize = 0
        Me.B_Input_In_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_07.Location = New System.Drawing.Point(10, 303)
        Me.B_Input_In_07.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_07.My_Check_PW = False
        Me.B_Input_In_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_07.My_Enabled = True
        Me.B_Input_In_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_07.My_Text = "Input 7"
        Me.B_Input_In_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_07.Name = "B_Input_In_07"
        Me.B_Input_In_07.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_07.TabIndex = 26
        Me.B_Input_In_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_07.Use_Normal_Enabled = False
        Me.B_Input_In_07.Use_Separator = False
        Me.B_Input_In_07.UseVisualStyleBackColor = False
        '
        'B_Input_In_06
        '
        Me.B_Input_In_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_06.FlatAppearance.BorderSize = 0
        Me.B_Input_In_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_06.Location = New System.Drawing.Point(10, 259)
        Me.B_Input_In_06.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_06.My_Check_PW = False
        Me.B_Input_In_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_06.My_Enabled = True
        Me.B_Input_In_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_06.My_Text = "Input 6"
        Me.B_Input_In_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_06.Name = "B_Input_In_06"
        Me.B_Input_In_06.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_06.TabIndex = 27
        Me.B_Input_In_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_06.Use_Normal_Enabled = False
        Me.B_Input_In_06.Use_Separator = False
        Me.B_Input_In_06.UseVisualStyleBackColor = False
        '
        'B_Delay_In_06
        '
        Me.B_Delay_In_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_06.Location = New System.Drawing.Point(159, 258)
        Me.B_Delay_In_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_06.My_Channel = Nothing
        Me.B_Delay_In_06.My_Check_PW = False
        Me.B_Delay_In_06.My_Delay_Percent = 0!
        Me.B_Delay_In_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_06.My_Enabled = False
        Me.B_Delay_In_06.My_FilterAndEQ = Nothing
        Me.B_Delay_In_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_06.My_InputEQ = Nothing
        Me.B_Delay_In_06.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_06.My_Suppress_Wheel = False
        Me.B_Delay_In_06.My_Text = Nothing
        Me.B_Delay_In_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_06.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_06.Name = "B_Delay_In_06"
        Me.B_Delay_In_06.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_06.TabIndex = 16
        Me.B_Delay_In_06.TabStop = False
        Me.B_Delay_In_06.Use_Normal_Enabled = False
        Me.B_Delay_In_06.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_In_06
        '
        Me.B_EQOnOff_In_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_06.AutoCheck = False
        Me.B_EQOnOff_In_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_06.Location = New System.Drawing.Point(222, 258)
        Me.B_EQOnOff_In_06.My_Check_PW = True
        Me.B_EQOnOff_In_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_06.My_Enabled = True
        Me.B_EQOnOff_In_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_06.My_Text = "Off"
        Me.B_EQOnOff_In_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_06.Name = "B_EQOnOff_In_06"
        Me.B_EQOnOff_In_06.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_06.TabIndex = 46
        Me.B_EQOnOff_In_06.TabStop = False
        Me.B_EQOnOff_In_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_06.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_06.Use_Separator = False
        Me.B_EQOnOff_In_06.UseVisualStyleBackColor = False
        '
        'B_Delay_In_07
        '
        Me.B_Delay_In_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_07.Location = New System.Drawing.Point(159, 302)
        Me.B_Delay_In_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_07.My_Channel = Nothing
        Me.B_Delay_In_07.My_Check_PW = False
        Me.B_Delay_In_07.My_Delay_Percent = 0!
        Me.B_Delay_In_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_07.My_Enabled = False
        Me.B_Delay_In_07.My_FilterAndEQ = Nothing
        Me.B_Delay_In_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_07.My_InputEQ = Nothing
        Me.B_Delay_In_07.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_07.My_Suppress_Wheel = False
        Me.B_Delay_In_07.My_Text = Nothing
        Me.B_Delay_In_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_07.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_07.Name = "B_Delay_In_07"
        Me.B_Delay_In_07.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_07.TabIndex = 12
        Me.B_Delay_In_07.TabStop = False
        Me.B_Delay_In_07.Use_Normal_Enabled = False
        Me.B_Delay_In_07.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_In_07
        '
        Me.B_EQOnOff_In_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_07.AutoCheck = False
        Me.B_EQOnOff_In_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_07.Location = New System.Drawing.Point(222, 302)
        Me.B_EQOnOff_In_07.My_Check_PW = True
        Me.B_EQOnOff_In_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_07.My_Enabled = True
        Me.B_EQOnOff_In_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_07.My_Text = "Off"
        Me.B_EQOnOff_In_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_07.Name = "B_EQOnOff_In_07"
        Me.B_EQOnOff_In_07.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_07.TabIndex = 48
        Me.B_EQOnOff_In_07.TabStop = False
        Me.B_EQOnOff_In_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_07.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_07.Use_Separator = False
        Me.B_EQOnOff_In_07.UseVisualStyleBackColor = False
        '
        'B_Delay_In_08
        '
        Me.B_Delay_In_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delay_In_08.Location = New System.Drawing.Point(159, 346)
        Me.B_Delay_In_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Delay_In_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Delay_In_08.My_Channel = Nothing
        Me.B_Delay_In_08.My_Check_PW = False
        Me.B_Delay_In_08.My_Delay_Percent = 0!
        Me.B_Delay_In_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Delay_In_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Delay_In_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Delay_In_08.My_Enabled = False
        Me.B_Delay_In_08.My_FilterAndEQ = Nothing
        Me.B_Delay_In_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Delay_In_08.My_InputEQ = Nothing
        Me.B_Delay_In_08.My_Style = MyButton.eMyButtonStyle.Delay
        Me.B_Delay_In_08.My_Suppress_Wheel = False
        Me.B_Delay_In_08.My_Text = Nothing
        Me.B_Delay_In_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Delay_In_08.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_Delay_In_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Delay_In_08.Name = "B_Delay_In_08"
        Me.B_Delay_In_08.Size = New System.Drawing.Size(55, 27)
        Me.B_Delay_In_08.TabIndex = 13
        Me.B_Delay_In_08.TabStop = False
        Me.B_Delay_In_08.Use_Normal_Enabled = False
        Me.B_Delay_In_08.UseVisualStyleBackColor = True
        '
        'B_EQOnOff_In_08
        '
        Me.B_EQOnOff_In_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_08.AutoCheck = False
        Me.B_EQOnOff_In_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_08.Location = New System.Drawing.Point(222, 346)
        Me.B_EQOnOff_In_08.My_Check_PW = True
        Me.B_EQOnOff_In_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQOnOff_In_08.My_Enabled = True
        Me.B_EQOnOff_In_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_EQOnOff_In_08.My_Text = "Off"
        Me.B_EQOnOff_In_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_08.Name = "B_EQOnOff_In_08"
        Me.B_EQOnOff_In_08.Size = New System.Drawing.Size(27, 27)
        Me.B_EQOnOff_In_08.TabIndex = 50
        Me.B_EQOnOff_In_08.TabStop = False
        Me.B_EQOnOff_In_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_EQOnOff_In_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_EQOnOff_In_08.Use_Normal_Enabled = False
        Me.B_EQOnOff_In_08.Use_Separator = False
        Me.B_EQOnOff_In_08.UseVisualStyleBackColor = False
        '
        'B_Input_In_05
        '
        Me.B_Input_In_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Input_In_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_05.FlatAppearance.BorderSize = 0
        Me.B_Input_In_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Input_In_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Input_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Input_In_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_05.Location = New System.Drawing.Point(10, 215)
        Me.B_Input_In_05.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Input_In_05.My_Check_PW = False
        Me.B_Input_In_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Input_In_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Input_In_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Input_In_05.My_Enabled = True
        Me.B_Input_In_05.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Input_In_05.My_Text = "Input 5"
        Me.B_Input_In_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Input_In_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Input_In_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Input_In_05.Name = "B_Input_In_05"
        Me.B_Input_In_05.Size = New System.Drawing.Size(72, 24)
        Me.B_Input_In_05.TabIndex = 30
        Me.B_Input_In_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_Input_In_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Input_In_05.Use_Normal_Enabled = False
        Me.B_Input_In_05.Use_Separator = False
        Me.B_Input_In_05.UseVisualStyleBackColor = False
        '
        'B_EQOnOff_In_05
        '
        Me.B_EQOnOff_In_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_EQOnOff_In_05.AutoCheck = False
        Me.B_EQOnOff_In_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQOnOff_In_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_EQOnOff_In_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_EQOnOff_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQOnOff_In_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_05.Location = New System.Drawing.Point(222, 214)
        Me.B_EQOnOff_In_05.My_Check_PW = True
        Me.B_EQOnOff_In_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_EQOnOff_In_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQOnOff_In_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQOnOff_In_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
    End Sub

End Class
