Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'B_LinkCD_Ch_03
        '
        Me.B_LinkCD_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkCD_Ch_03.Name = "B_LinkCD_Ch_03"
        Me.B_LinkCD_Ch_03.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkCD_Ch_03.TabIndex = 2
        Me.B_LinkCD_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkCD_Ch_03, "Links the Settings of Channel C and D")
        Me.B_LinkCD_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkCD_Ch_03.Use_Normal_Enabled = False
        Me.B_LinkCD_Ch_03.Use_Separator = False
        Me.B_LinkCD_Ch_03.UseVisualStyleBackColor = False
        '
        'B_LinkAD_Ch_02
        '
        Me.B_LinkAD_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkAD_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkAD_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAD_Ch_02.FlatAppearance.BorderSize = 0
        Me.B_LinkAD_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkAD_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkAD_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkAD_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkAD_Ch_02.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkAD_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAD_Ch_02.Location = New System.Drawing.Point(1250, 107)
        Me.B_LinkAD_Ch_02.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkAD_Ch_02.My_Check_PW = False
        Me.B_LinkAD_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_Enabled = True
        Me.B_LinkAD_Ch_02.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkAD_Ch_02.My_Text = "A-D"
        Me.B_LinkAD_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAD_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAD_Ch_02.Name = "B_LinkAD_Ch_02"
        Me.B_LinkAD_Ch_02.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkAD_Ch_02.TabIndex = 2
        Me.B_LinkAD_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkAD_Ch_02, "Links the Settings of Channel A to D")
        Me.B_LinkAD_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkAD_Ch_02.Use_Normal_Enabled = False
        Me.B_LinkAD_Ch_02.Use_Separator = False
        Me.B_LinkAD_Ch_02.UseVisualStyleBackColor = False
        '
        'B_LinkAB_Ch_01
        '
        Me.B_LinkAB_Ch_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkAB_Ch_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkAB_Ch_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAB_Ch_01.FlatAppearance.BorderSize = 0
        Me.B_LinkAB_Ch_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkAB_Ch_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkAB_Ch_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkAB_Ch_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkAB_Ch_01.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkAB_Ch_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAB_Ch_01.Location = New System.Drawing.Point(1250, 63)
        Me.B_LinkAB_Ch_01.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkAB_Ch_01.My_Check_PW = False
        Me.B_LinkAB_Ch_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_Enabled = True
        Me.B_LinkAB_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkAB_Ch_01.My_Text = "A+B"
        Me.B_LinkAB_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAB_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAB_Ch_01.Name = "B_LinkAB_Ch_01"
        Me.B_LinkAB_Ch_01.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkAB_Ch_01.TabIndex = 2
        Me.B_LinkAB_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkAB_Ch_01, "Links the Settings of Channel A and B")
        Me.B_LinkAB_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkAB_Ch_01.Use_Normal_Enabled = False
        Me.B_LinkAB_Ch_01.Use_Separator = False
        Me.B_LinkAB_Ch_01.UseVisualStyleBackColor = False
        '
        'ContextMenu_EQ
        '
        Me.ContextMenu_EQ.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenu_EQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_EQ_Clear, Me.Context_EQ_Copy})
        Me.ContextMenu_EQ.Name = "ContextMenuStrip1"
        Me.ContextMenu_EQ.Size = New System.Drawing.Size(121, 48)
        '
        'Context_EQ_Clear
        '
        Me.Context_EQ_Clear.Name = "Context_EQ_Clear"
        Me.Context_EQ_Clear.Size = New System.Drawing.Size(120, 22)
        Me.Context_EQ_Clear.Text = "Clear EQ"
        '
        'Context_EQ_Copy
        '
        Me.Context_EQ_Copy.Name = "Context_EQ_Copy"
        Me.Context_EQ_Copy.Size = New System.Drawing.Size(120, 22)
        Me.Context_EQ_Copy.Text = "Copy EQ"
        '
        'L_In_Mono
        '
        Me.L_In_Mono.BackColor = System.Drawing.Color.Transparent
        Me.L_In_Mono.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_In_Mono.ForeColor = System.Drawing.Color.White
        Me.L_In_Mono.Location = New System.Drawing.Point(93, 0)
        Me.L_In_Mono.Margin = New System.Windows.Forms.Padding(0)
        Me.L_In_Mono.Name = "L_In_Mono"
        Me.L_In_Mono.Size = New System.Drawing.Size(52, 21)
        Me.L_In_Mono.TabIndex = 2
        Me.L_In_Mono.Text = "Mono"
        Me.L_In_Mono.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_XOVER_Warning
        '
        Me.L_XOVER_Warning.BackColor = System.Drawing.Color.Transparent
        Me.L_XOVER_Warning.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.L_XOVER_Warning.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.L_XOVER_Warning.Location = New System.Drawing.Point(998, 21)
        Me.L_XOVER_Warning.Margin = New System.Windows.Forms.Padding(0)
        Me.L_XOVER_Warning.Name = "L_XOVER_Warning"
        Me.L_XOVER_Warning.Size = New System.Drawing.Size(237, 17)
        Me.L_XOVER_Warning.TabIndex = 2
        Me.L_XOVER_Warning.Text = "Channel A and B on different Input-Routing"
        Me.L_XOVER_Warning.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_XOVER_Warning.Visible = False
        '
        'L_XX_Fader
        '
        Me.L_XX_Fader.BackColor = System.Drawing.Color.Transparent
        Me.L_XX_Fader.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_XX_Fader.ForeColor = System.Drawing.Color.White
        Me.L_XX_Fader.Location = New System.Drawing.Point(401, 0)
        Me.L_XX_Fader.Margin = New System.Windows.Forms.Padding(0)
        Me.L_XX_Fader.Name = "L_XX_Fader"
        Me.L_XX_Fader.Size = New System.Drawing.Size(55, 21)
        Me.L_XX_Fader.TabIndex = 2
        Me.L_XX_Fader.Text = "Fader"
        Me.L_XX_Fader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_XX_Fader.Visible = False
        '
        'UC_Mixer1
        '
        Me.UC_Mixer1.Location = New System.Drawing.Point(338, 26)
        Me.UC_Mixer1.Name = "UC_Mixer1"
        Me.UC_Mixer1.Size = New System.Drawing.Size(208, 362)
        Me.UC_Mixer1.TabIndex = 91
        '
        'B_Routing_Ch_08
        '
        Me.B_Routing_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_08.Location = New System.Drawing.Point(552, 346)
        Me.B_Routing_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_08.My_Channel = Nothing
        Me.B_Routing_Ch_08.My_Check_PW = False
        Me.B_Routing_Ch_08.My_Delay_Percent = 0!
        Me.B_Routing_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_08.My_Enabled = True
        Me.B_Routing_Ch_08.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_08.My_InputEQ = Nothing
        Me.B_Routing_Ch_08.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_08.My_Suppress_Wheel = False
        Me.B_Routing_Ch_08.My_Text = "R"
        Me.B_Routing_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_08.Name = "B_Routing_Ch_08"
        Me.B_Routing_Ch_08.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_08.TabIndex = 88
        Me.B_Routing_Ch_08.TabStop = False
        Me.B_Routing_Ch_08.Use_Normal_Enabled = False
        Me.B_Routing_Ch_08.UseVisualStyleBackColor = True
        '
        'B_Routing_Ch_07
        '
        Me.B_Routing_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_07.Location = New System.Drawing.Point(552, 302)
        Me.B_Routing_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_07.My_Channel = Nothing
        Me.B_Routing_Ch_07.My_Check_PW = False
        Me.B_Routing_Ch_07.My_Delay_Percent = 0!
        Me.B_Routing_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_07.My_Enabled = True
        Me.B_Routing_Ch_07.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_07.My_InputEQ = Nothing
        Me.B_Routing_Ch_07.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_07.My_Suppress_Wheel = False
        Me.B_Routing_Ch_07.My_Text = "R"
        Me.B_Routing_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_07.Name = "B_Routing_Ch_07"
        Me.B_Routing_Ch_07.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_07.TabIndex = 56
        Me.B_Routing_Ch_07.TabStop = False
        Me.B_Routing_Ch_07.Use_Normal_Enabled = False
        Me.B_Routing_Ch_07.UseVisualStyleBackColor = True
        '
        'B_Routing_Ch_06
        '
        Me.B_Routing_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_06.Location = New System.Drawing.Point(552, 258)
        Me.B_Routing_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_06.My_Channel = Nothing
        Me.B_Routing_Ch_06.My_Check_PW = False
        Me.B_Routing_Ch_06.My_Delay_Percent = 0!
        Me.B_Routing_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_06.My_Enabled = True
        Me.B_Routing_Ch_06.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_06.My_InputEQ = Nothing
        Me.B_Routing_Ch_06.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_06.My_Suppress_Wheel = False
        Me.B_Routing_Ch_06.My_Text = "R"
        Me.B_Routing_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_06.Name = "B_Routing_Ch_06"
        Me.B_Routing_Ch_06.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_06.TabIndex = 57
        Me.B_Routing_Ch_06.TabStop = False
        Me.B_Routing_Ch_06.Use_Normal_Enabled = False
        Me.B_Routing_Ch_06.UseVisualStyleBackColor = True
        '
        'B_Routing_Ch_05
        '
        Me.B_Routing_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Routing_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Routing_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Routing_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_05.Location = New System.Drawing.Point(552, 214)
        Me.B_Routing_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Routing_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Routing_Ch_05.My_Channel = Nothing
        Me.B_Routing_Ch_05.My_Check_PW = False
        Me.B_Routing_Ch_05.My_Delay_Percent = 0!
        Me.B_Routing_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Routing_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Routing_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Routing_Ch_05.My_Enabled = True
        Me.B_Routing_Ch_05.My_FilterAndEQ = Nothing
        Me.B_Routing_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Routing_Ch_05.My_InputEQ = Nothing
        Me.B_Routing_Ch_05.My_Style = MyButton.eMyButtonStyle.Standard
        Me.B_Routing_Ch_05.My_Suppress_Wheel = False
        Me.B_Routing_Ch_05.My_Text = "R"
        Me.B_Routing_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Routing_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Routing_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Routing_Ch_05.Name = "B_Routing_Ch_05"
        Me.B_Routing_Ch_05.Size = New System.Drawing.Size(31, 27)
        Me.B_Routing_Ch_05.TabIndex = 58
        Me.B_Routing_Ch_05.TabStop = False
        Me.B_Routing_Ch_05.Use_Normal_Enabled = False
        Me.B_Routing_Ch_05.UseVisualStyleBackColor = True
        '
        'B_EQ_In_08
        '
        Me.B_EQ_In_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_08.Location = New System.Drawing.Point(249, 346)
        Me.B_EQ_In_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_08.My_Channel = Nothing
        Me.B_EQ_In_08.My_Check_PW = False
        Me.B_EQ_In_08.My_Delay_Percent = 0!
        Me.B_EQ_In_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_08.My_Enabled = False
        Me.B_EQ_In_08.My_FilterAndEQ = Nothing
        Me.B_EQ_In_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_08.My_InputEQ = Nothing
        Me.B_EQ_In_08.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_08.My_Suppress_Wheel = False
        Me.B_EQ_In_08.My_Text = Nothing
        Me.B_EQ_In_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_08.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_08.Name = "B_EQ_In_08"
        Me.B_EQ_In_08.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_08.TabIndex = 59
        Me.B_EQ_In_08.TabStop = False
        Me.B_EQ_In_08.Use_Normal_Enabled = False
        Me.B_EQ_In_08.UseVisualStyleBackColor = True
        '
        'B_EQ_In_07
        '
        Me.B_EQ_In_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_07.Location = New System.Drawing.Point(249, 302)
        Me.B_EQ_In_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_07.My_Channel = Nothing
        Me.B_EQ_In_07.My_Check_PW = False
        Me.B_EQ_In_07.My_Delay_Percent = 0!
        Me.B_EQ_In_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_07.My_Enabled = False
        Me.B_EQ_In_07.My_FilterAndEQ = Nothing
        Me.B_EQ_In_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_07.My_InputEQ = Nothing
        Me.B_EQ_In_07.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_07.My_Suppress_Wheel = False
        Me.B_EQ_In_07.My_Text = Nothing
        Me.B_EQ_In_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_07.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_07.Name = "B_EQ_In_07"
        Me.B_EQ_In_07.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_07.TabIndex = 60
        Me.B_EQ_In_07.TabStop = False
        Me.B_EQ_In_07.Use_Normal_Enabled = False
        Me.B_EQ_In_07.UseVisualStyleBackColor = True
        '
        'B_EQ_In_06
        '
        Me.B_EQ_In_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_06.Location = New System.Drawing.Point(249, 258)
        Me.B_EQ_In_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_06.My_Channel = Nothing
        Me.B_EQ_In_06.My_Check_PW = False
        Me.B_EQ_In_06.My_Delay_Percent = 0!
        Me.B_EQ_In_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_06.My_Enabled = False
        Me.B_EQ_In_06.My_FilterAndEQ = Nothing
        Me.B_EQ_In_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_06.My_InputEQ = Nothing
        Me.B_EQ_In_06.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_06.My_Suppress_Wheel = False
        Me.B_EQ_In_06.My_Text = Nothing
        Me.B_EQ_In_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_06.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_06.Name = "B_EQ_In_06"
        Me.B_EQ_In_06.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_06.TabIndex = 61
        Me.B_EQ_In_06.TabStop = False
        Me.B_EQ_In_06.Use_Normal_Enabled = False
        Me.B_EQ_In_06.UseVisualStyleBackColor = True
        '
        'B_EQ_In_05
        '
        Me.B_EQ_In_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_In_05.Location = New System.Drawing.Point(249, 214)
        Me.B_EQ_In_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_In_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_In_05.My_Channel = Nothing
        Me.B_EQ_In_05.My_Check_PW = False
        Me.B_EQ_In_05.My_Delay_Percent = 0!
        Me.B_EQ_In_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_In_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_In_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_In_05.My_Enabled = False
        Me.B_EQ_In_05.My_FilterAndEQ = Nothing
        Me.B_EQ_In_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_In_05.My_InputEQ = Nothing
        Me.B_EQ_In_05.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_In_05.My_Suppress_Wheel = False
        Me.B_EQ_In_05.My_Text = Nothing
        Me.B_EQ_In_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_In_05.MySpecialColorEQandP = System.Drawing.Color.Goldenrod
        Me.B_EQ_In_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_In_05.Name = "B_EQ_In_05"
        Me.B_EQ_In_05.Size = New System.Drawing.Size(82, 27)
        Me.B_EQ_In_05.TabIndex = 62
        Me.B_EQ_In_05.TabStop = False
        Me.B_EQ_In_05.Use_Normal_Enabled = False
        Me.B_EQ_In_05.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_08
        '
        Me.B_EQ_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_08.Location = New System.Drawing.Point(987, 346)
        Me.B_EQ_Ch_08.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_08.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_08.My_Channel = Nothing
        Me.B_EQ_Ch_08.My_Check_PW = False
        Me.B_EQ_Ch_08.My_Delay_Percent = 0!
        Me.B_EQ_Ch_08.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_08.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_08.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_08.My_Enabled = False
        Me.B_EQ_Ch_08.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_08.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_08.My_InputEQ = Nothing
        Me.B_EQ_Ch_08.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_08.My_Suppress_Wheel = False
        Me.B_EQ_Ch_08.My_Text = Nothing
        Me.B_EQ_Ch_08.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_08.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_08.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_08.Name = "B_EQ_Ch_08"
        Me.B_EQ_Ch_08.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_08.TabIndex = 63
        Me.B_EQ_Ch_08.TabStop = False
        Me.B_EQ_Ch_08.Use_Normal_Enabled = False
        Me.B_EQ_Ch_08.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_07
        '
        Me.B_EQ_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_07.Location = New System.Drawing.Point(987, 302)
        Me.B_EQ_Ch_07.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_07.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_07.My_Channel = Nothing
        Me.B_EQ_Ch_07.My_Check_PW = False
        Me.B_EQ_Ch_07.My_Delay_Percent = 0!
        Me.B_EQ_Ch_07.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_07.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_07.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_07.My_Enabled = False
        Me.B_EQ_Ch_07.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_07.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_07.My_InputEQ = Nothing
        Me.B_EQ_Ch_07.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_07.My_Suppress_Wheel = False
        Me.B_EQ_Ch_07.My_Text = Nothing
        Me.B_EQ_Ch_07.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_07.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_07.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_07.Name = "B_EQ_Ch_07"
        Me.B_EQ_Ch_07.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_07.TabIndex = 64
        Me.B_EQ_Ch_07.TabStop = False
        Me.B_EQ_Ch_07.Use_Normal_Enabled = False
        Me.B_EQ_Ch_07.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_06
        '
        Me.B_EQ_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_06.Location = New System.Drawing.Point(987, 258)
        Me.B_EQ_Ch_06.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_06.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_06.My_Channel = Nothing
        Me.B_EQ_Ch_06.My_Check_PW = False
        Me.B_EQ_Ch_06.My_Delay_Percent = 0!
        Me.B_EQ_Ch_06.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_06.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_06.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_06.My_Enabled = False
        Me.B_EQ_Ch_06.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_06.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_06.My_InputEQ = Nothing
        Me.B_EQ_Ch_06.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_06.My_Suppress_Wheel = False
        Me.B_EQ_Ch_06.My_Text = Nothing
        Me.B_EQ_Ch_06.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_06.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_06.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_06.Name = "B_EQ_Ch_06"
        Me.B_EQ_Ch_06.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_06.TabIndex = 65
        Me.B_EQ_Ch_06.TabStop = False
        Me.B_EQ_Ch_06.Use_Normal_Enabled = False
        Me.B_EQ_Ch_06.UseVisualStyleBackColor = True
        '
        'B_EQ_Ch_05
        '
        Me.B_EQ_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_EQ_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_EQ_Ch_05.Location = New System.Drawing.Point(987, 214)
        Me.B_EQ_Ch_05.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_EQ_Ch_05.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_EQ_Ch_05.My_Channel = Nothing
        Me.B_EQ_Ch_05.My_Check_PW = False
        Me.B_EQ_Ch_05.My_Delay_Percent = 0!
        Me.B_EQ_Ch_05.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_EQ_Ch_05.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_EQ_Ch_05.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_EQ_Ch_05.My_Enabled = False
        Me.B_EQ_Ch_05.My_FilterAndEQ = Nothing
        Me.B_EQ_Ch_05.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_EQ_Ch_05.My_InputEQ = Nothing
        Me.B_EQ_Ch_05.My_Style = MyButton.eMyButtonStyle.EQ
        Me.B_EQ_Ch_05.My_Suppress_Wheel = False
        Me.B_EQ_Ch_05.My_Text = Nothing
        Me.B_EQ_Ch_05.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_EQ_Ch_05.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_EQ_Ch_05.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_EQ_Ch_05.Name = "B_EQ_Ch_05"
        Me.B_EQ_Ch_05.Size = New System.Drawing.Size(62, 27)
        Me.B_EQ_Ch_05.TabIndex = 66
        Me.B_EQ_Ch_05.TabStop = False
        Me.B_EQ_Ch_05.Use_Normal_Enabled = False
        Me.B_EQ_Ch_05.UseVisualStyleBackColor = True
        '
        'B_HPFOnOff_Ch_05
        '
        Me.B_HPFOnOff_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_05.AutoCheck = False
        Me.B_HPFOnOff_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.Location = New System.Drawing.Point(710, 211)
        Me.B_HPFOnOff_Ch_05.My_Check_PW = True
        Me.B_HPFOnOff_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_Enabled = True
        Me.B_HPFOnOff_Ch_05.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_05.My_Text = "Off"
        Me.B_HPFOnOff_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_05.Name = "B_HPFOnOff_Ch_05"
        Me.B_HPFOnOff_Ch_05.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_05.TabIndex = 67
        Me.B_HPFOnOff_Ch_05.TabStop = False
        Me.B_HPFOnOff_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_05.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_05.Use_Separator = False
        Me.B_HPFOnOff_Ch_05.UseVisualStyleBackColor = False
        '
        'B_HPFOnOff_Ch_06
        '
        Me.B_HPFOnOff_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_06.AutoCheck = False
        Me.B_HPFOnOff_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.Location = New System.Drawing.Point(710, 255)
        Me.B_HPFOnOff_Ch_06.My_Check_PW = True
        Me.B_HPFOnOff_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_Enabled = True
        Me.B_HPFOnOff_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_06.My_Text = "Off"
        Me.B_HPFOnOff_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_06.Name = "B_HPFOnOff_Ch_06"
        Me.B_HPFOnOff_Ch_06.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_06.TabIndex = 68
        Me.B_HPFOnOff_Ch_06.TabStop = False
        Me.B_HPFOnOff_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_06.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_06.Use_Separator = False
        Me.B_HPFOnOff_Ch_06.UseVisualStyleBackColor = False
        '
        'B_HPFOnOff_Ch_07
        '
        Me.B_HPFOnOff_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_07.AutoCheck = False
        Me.B_HPFOnOff_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.Location = New System.Drawing.Point(710, 299)
        Me.B_HPFOnOff_Ch_07.My_Check_PW = True
        Me.B_HPFOnOff_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_Enabled = True
        Me.B_HPFOnOff_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_07.My_Text = "Off"
        Me.B_HPFOnOff_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_07.Name = "B_HPFOnOff_Ch_07"
        Me.B_HPFOnOff_Ch_07.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_07.TabIndex = 69
        Me.B_HPFOnOff_Ch_07.TabStop = False
        Me.B_HPFOnOff_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_07.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_07.Use_Separator = False
        Me.B_HPFOnOff_Ch_07.UseVisualStyleBackColor = False
        '
        'B_HPFOnOff_Ch_08
        '
        Me.B_HPFOnOff_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_HPFOnOff_Ch_08.AutoCheck = False
        Me.B_HPFOnOff_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HPFOnOff_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.Location = New System.Drawing.Point(710, 343)
        Me.B_HPFOnOff_Ch_08.My_Check_PW = True
        Me.B_HPFOnOff_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_Enabled = True
        Me.B_HPFOnOff_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_HPFOnOff_Ch_08.My_Text = "Off"
        Me.B_HPFOnOff_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_HPFOnOff_Ch_08.Name = "B_HPFOnOff_Ch_08"
        Me.B_HPFOnOff_Ch_08.Size = New System.Drawing.Size(27, 33)
        Me.B_HPFOnOff_Ch_08.TabIndex = 70
        Me.B_HPFOnOff_Ch_08.TabStop = False
        Me.B_HPFOnOff_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_HPFOnOff_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_HPFOnOff_Ch_08.Use_Normal_Enabled = False
        Me.B_HPFOnOff_Ch_08.Use_Separator = False
        Me.B_HPFOnOff_Ch_08.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_05
        '
        Me.B_LPFOnOff_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_05.AutoCheck = False
        Me.B_LPFOnOff_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.Location = New System.Drawing.Point(835, 211)
        Me.B_LPFOnOff_Ch_05.My_Check_PW = True
        Me.B_LPFOnOff_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_Enabled = True
        Me.B_LPFOnOff_Ch_05.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_05.My_Text = "Off"
        Me.B_LPFOnOff_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_05.Name = "B_LPFOnOff_Ch_05"
        Me.B_LPFOnOff_Ch_05.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_05.TabIndex = 71
        Me.B_LPFOnOff_Ch_05.TabStop = False
        Me.B_LPFOnOff_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_05.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_05.Use_Separator = False
        Me.B_LPFOnOff_Ch_05.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_06
        '
        Me.B_LPFOnOff_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_06.AutoCheck = False
        Me.B_LPFOnOff_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.Location = New System.Drawing.Point(835, 255)
        Me.B_LPFOnOff_Ch_06.My_Check_PW = True
        Me.B_LPFOnOff_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_Enabled = True
        Me.B_LPFOnOff_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_06.My_Text = "Off"
        Me.B_LPFOnOff_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_06.Name = "B_LPFOnOff_Ch_06"
        Me.B_LPFOnOff_Ch_06.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_06.TabIndex = 72
        Me.B_LPFOnOff_Ch_06.TabStop = False
        Me.B_LPFOnOff_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_06.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_06.Use_Separator = False
        Me.B_LPFOnOff_Ch_06.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_07
        '
        Me.B_LPFOnOff_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_07.AutoCheck = False
        Me.B_LPFOnOff_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.Location = New System.Drawing.Point(835, 299)
        Me.B_LPFOnOff_Ch_07.My_Check_PW = True
        Me.B_LPFOnOff_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_Enabled = True
        Me.B_LPFOnOff_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_07.My_Text = "Off"
        Me.B_LPFOnOff_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_07.Name = "B_LPFOnOff_Ch_07"
        Me.B_LPFOnOff_Ch_07.Size = New System.Drawing.Size(27, 33)
        Me.B_LPFOnOff_Ch_07.TabIndex = 86
        Me.B_LPFOnOff_Ch_07.TabStop = False
        Me.B_LPFOnOff_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_LPFOnOff_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LPFOnOff_Ch_07.Use_Normal_Enabled = False
        Me.B_LPFOnOff_Ch_07.Use_Separator = False
        Me.B_LPFOnOff_Ch_07.UseVisualStyleBackColor = False
        '
        'B_LPFOnOff_Ch_08
        '
        Me.B_LPFOnOff_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LPFOnOff_Ch_08.AutoCheck = False
        Me.B_LPFOnOff_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LPFOnOff_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.Location = New System.Drawing.Point(835, 343)
        Me.B_LPFOnOff_Ch_08.My_Check_PW = True
        Me.B_LPFOnOff_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LPFOnOff_Ch_08.My_Enabled = True
        Me.B_LPFOnOff_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LPFOnOff_Ch_08.My_Text = "Off"

    End Sub

End Class
