Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()

        Me.B_ChannelOnOff_Ch_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_Enabled = True
        Me.B_ChannelOnOff_Ch_01.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_01.My_Text = "On"
        Me.B_ChannelOnOff_Ch_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_01.Name = "B_ChannelOnOff_Ch_01"
        Me.B_ChannelOnOff_Ch_01.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_01.TabIndex = 4
        Me.B_ChannelOnOff_Ch_01.TabStop = False
        Me.B_ChannelOnOff_Ch_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_01.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_01.Use_Separator = False
        Me.B_ChannelOnOff_Ch_01.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_02
        '
        Me.B_ChannelOnOff_Ch_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_02.AutoCheck = False
        Me.B_ChannelOnOff_Ch_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.Checked = True
        Me.B_ChannelOnOff_Ch_02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.Location = New System.Drawing.Point(589, 82)
        Me.B_ChannelOnOff_Ch_02.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_Enabled = True
        Me.B_ChannelOnOff_Ch_02.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_02.My_Text = "On"
        Me.B_ChannelOnOff_Ch_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_02.Name = "B_ChannelOnOff_Ch_02"
        Me.B_ChannelOnOff_Ch_02.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_02.TabIndex = 4
        Me.B_ChannelOnOff_Ch_02.TabStop = False
        Me.B_ChannelOnOff_Ch_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_02.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_02.Use_Separator = False
        Me.B_ChannelOnOff_Ch_02.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_03
        '
        Me.B_ChannelOnOff_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_03.AutoCheck = False
        Me.B_ChannelOnOff_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.Checked = True
        Me.B_ChannelOnOff_Ch_03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.Location = New System.Drawing.Point(589, 126)
        Me.B_ChannelOnOff_Ch_03.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_Enabled = True
        Me.B_ChannelOnOff_Ch_03.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_03.My_Text = "On"
        Me.B_ChannelOnOff_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_03.Name = "B_ChannelOnOff_Ch_03"
        Me.B_ChannelOnOff_Ch_03.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_03.TabIndex = 4
        Me.B_ChannelOnOff_Ch_03.TabStop = False
        Me.B_ChannelOnOff_Ch_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_03.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_03.Use_Separator = False
        Me.B_ChannelOnOff_Ch_03.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_04
        '
        Me.B_ChannelOnOff_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_04.AutoCheck = False
        Me.B_ChannelOnOff_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.Checked = True
        Me.B_ChannelOnOff_Ch_04.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.Location = New System.Drawing.Point(589, 170)
        Me.B_ChannelOnOff_Ch_04.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_Enabled = True
        Me.B_ChannelOnOff_Ch_04.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_04.My_Text = "On"
        Me.B_ChannelOnOff_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_04.Name = "B_ChannelOnOff_Ch_04"
        Me.B_ChannelOnOff_Ch_04.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_04.TabIndex = 4
        Me.B_ChannelOnOff_Ch_04.TabStop = False
        Me.B_ChannelOnOff_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_04.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_04.Use_Separator = False
        Me.B_ChannelOnOff_Ch_04.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_05
        '
        Me.B_ChannelOnOff_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_05.AutoCheck = False
        Me.B_ChannelOnOff_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.Checked = True
        Me.B_ChannelOnOff_Ch_05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.Location = New System.Drawing.Point(589, 214)
        Me.B_ChannelOnOff_Ch_05.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_Enabled = True
        Me.B_ChannelOnOff_Ch_05.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_05.My_Text = "On"
        Me.B_ChannelOnOff_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_05.Name = "B_ChannelOnOff_Ch_05"
        Me.B_ChannelOnOff_Ch_05.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_05.TabIndex = 49
        Me.B_ChannelOnOff_Ch_05.TabStop = False
        Me.B_ChannelOnOff_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_05.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_05.Use_Separator = False
        Me.B_ChannelOnOff_Ch_05.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_06
        '
        Me.B_ChannelOnOff_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_06.AutoCheck = False
        Me.B_ChannelOnOff_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.Checked = True
        Me.B_ChannelOnOff_Ch_06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.Location = New System.Drawing.Point(589, 258)
        Me.B_ChannelOnOff_Ch_06.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_Enabled = True
        Me.B_ChannelOnOff_Ch_06.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_06.My_Text = "On"
        Me.B_ChannelOnOff_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_06.Name = "B_ChannelOnOff_Ch_06"
        Me.B_ChannelOnOff_Ch_06.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_06.TabIndex = 42
        Me.B_ChannelOnOff_Ch_06.TabStop = False
        Me.B_ChannelOnOff_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_06.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_06.Use_Separator = False
        Me.B_ChannelOnOff_Ch_06.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_07
        '
        Me.B_ChannelOnOff_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_07.AutoCheck = False
        Me.B_ChannelOnOff_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.Checked = True
        Me.B_ChannelOnOff_Ch_07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.Location = New System.Drawing.Point(589, 302)
        Me.B_ChannelOnOff_Ch_07.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_Enabled = True
        Me.B_ChannelOnOff_Ch_07.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_07.My_Text = "On"
        Me.B_ChannelOnOff_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_07.Name = "B_ChannelOnOff_Ch_07"
        Me.B_ChannelOnOff_Ch_07.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_07.TabIndex = 44
        Me.B_ChannelOnOff_Ch_07.TabStop = False
        Me.B_ChannelOnOff_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_07.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_07.Use_Separator = False
        Me.B_ChannelOnOff_Ch_07.UseVisualStyleBackColor = False
        '
        'B_ChannelOnOff_Ch_08
        '
        Me.B_ChannelOnOff_Ch_08.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_ChannelOnOff_Ch_08.AutoCheck = False
        Me.B_ChannelOnOff_Ch_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.Checked = True
        Me.B_ChannelOnOff_Ch_08.CheckState = System.Windows.Forms.CheckState.Checked
        Me.B_ChannelOnOff_Ch_08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_ChannelOnOff_Ch_08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.Location = New System.Drawing.Point(589, 346)
        Me.B_ChannelOnOff_Ch_08.My_Check_PW = True
        Me.B_ChannelOnOff_Ch_08.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_Enabled = True
        Me.B_ChannelOnOff_Ch_08.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_ChannelOnOff_Ch_08.My_Text = "On"
        Me.B_ChannelOnOff_Ch_08.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_ChannelOnOff_Ch_08.Name = "B_ChannelOnOff_Ch_08"
        Me.B_ChannelOnOff_Ch_08.Size = New System.Drawing.Size(27, 27)
        Me.B_ChannelOnOff_Ch_08.TabIndex = 43
        Me.B_ChannelOnOff_Ch_08.TabStop = False
        Me.B_ChannelOnOff_Ch_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ChannelOnOff_Ch_08.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_ChannelOnOff_Ch_08.Use_Normal_Enabled = False
        Me.B_ChannelOnOff_Ch_08.Use_Separator = False
        Me.B_ChannelOnOff_Ch_08.UseVisualStyleBackColor = False
        '
        'L_Ch_OnOff
        '
        Me.L_Ch_OnOff.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_OnOff.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Ch_OnOff.ForeColor = System.Drawing.Color.White
        Me.L_Ch_OnOff.Location = New System.Drawing.Point(586, 0)
        Me.L_Ch_OnOff.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_OnOff.Name = "L_Ch_OnOff"
        Me.L_Ch_OnOff.Size = New System.Drawing.Size(41, 21)
        Me.L_Ch_OnOff.TabIndex = 2
        Me.L_Ch_OnOff.Text = "Ch."
        Me.L_Ch_OnOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserC_Overview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.UC_Mixer1)
        Me.Controls.Add(Me.B_LinkAH_Ch_04)
        Me.Controls.Add(Me.B_Link18_In_04)
        Me.Controls.Add(Me.B_Routing_Ch_08)
        Me.Controls.Add(Me.B_Routing_Ch_07)
        Me.Controls.Add(Me.B_Routing_Ch_06)
        Me.Controls.Add(Me.B_Routing_Ch_05)
        Me.Controls.Add(Me.B_Link56_In_05)
        Me.Controls.Add(Me.B_Link58_In_06)
        Me.Controls.Add(Me.B_Link78_In_07)
        Me.Controls.Add(Me.B_EQ_In_08)
        Me.Controls.Add(Me.B_EQ_In_07)
        Me.Controls.Add(Me.B_EQ_In_06)
        Me.Controls.Add(Me.B_EQ_In_05)
        Me.Controls.Add(Me.B_EQ_Ch_08)
        Me.Controls.Add(Me.B_EQ_Ch_07)
        Me.Controls.Add(Me.B_EQ_Ch_06)
        Me.Controls.Add(Me.B_EQ_Ch_05)
        Me.Controls.Add(Me.B_LinkGH_Ch_07)
        Me.Controls.Add(Me.B_LinkEH_Ch_06)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_05)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_06)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_07)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_08)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_05)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_06)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_07)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_08)
        Me.Controls.Add(Me.B_LinkEF_Ch_05)
        Me.Controls.Add(Me.B_LPF_Ch_08)
        Me.Controls.Add(Me.B_EQOnOff_Ch_08)
        Me.Controls.Add(Me.B_Channel_Ch_08)
        Me.Controls.Add(Me.B_HPF_Ch_08)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_08)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_08)
        Me.Controls.Add(Me.B_Delay_Ch_08)
        Me.Controls.Add(Me.B_Limiter_Ch_08)
        Me.Controls.Add(Me.B_LPF_Ch_07)
        Me.Controls.Add(Me.B_EQOnOff_Ch_07)
        Me.Controls.Add(Me.B_Channel_Ch_07)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_07)
        Me.Controls.Add(Me.B_Delay_Ch_07)
        Me.Controls.Add(Me.B_Limiter_Ch_07)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_07)
        Me.Controls.Add(Me.B_HPF_Ch_07)
        Me.Controls.Add(Me.B_LPF_Ch_06)
        Me.Controls.Add(Me.B_EQOnOff_Ch_06)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_06)
        Me.Controls.Add(Me.B_Limiter_Ch_06)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_06)
        Me.Controls.Add(Me.B_HPF_Ch_06)
        Me.Controls.Add(Me.B_Delay_Ch_06)
        Me.Controls.Add(Me.B_Channel_Ch_06)
        Me.Controls.Add(Me.B_DelayOnOff_In_08)
        Me.Controls.Add(Me.B_DelayOnOff_In_07)
        Me.Controls.Add(Me.B_DelayOnOff_In_06)
        Me.Controls.Add(Me.CB_Mono78)
        Me.Controls.Add(Me.CB_Mono56)
        Me.Controls.Add(Me.B_DelayOnOff_In_05)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_05)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_08)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_07)
        Me.Controls.Add(Me.B_MuteOnOff_In_08)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_06)
        Me.Controls.Add(Me.B_MuteOnOff_In_07)
        Me.Controls.Add(Me.B_MuteOnOff_In_06)
        Me.Controls.Add(Me.B_Input_In_08)
        Me.Controls.Add(Me.B_Input_In_07)
        Me.Controls.Add(Me.B_Input_In_06)
        Me.Controls.Add(Me.B_Delay_In_06)
        Me.Controls.Add(Me.B_EQOnOff_In_06)
        Me.Controls.Add(Me.B_Delay_In_07)
        Me.Controls.Add(Me.B_EQOnOff_In_07)
        Me.Controls.Add(Me.B_Delay_In_08)
        Me.Controls.Add(Me.B_EQOnOff_In_08)
        Me.Controls.Add(Me.B_Input_In_05)
        Me.Controls.Add(Me.B_EQOnOff_In_05)
        Me.Controls.Add(Me.B_Delay_In_05)
        Me.Controls.Add(Me.B_Channel_Ch_05)
        Me.Controls.Add(Me.B_Delay_Ch_05)
        Me.Controls.Add(Me.B_HPF_Ch_05)
        Me.Controls.Add(Me.B_LPF_Ch_05)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_05)
        Me.Controls.Add(Me.B_Limiter_Ch_05)
        Me.Controls.Add(Me.B_MuteOnOff_In_05)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_05)
        Me.Controls.Add(Me.B_EQOnOff_Ch_05)
        Me.Controls.Add(Me.B_GainDB_Ch_08)
        Me.Controls.Add(Me.B_GainDB_Ch_07)
        Me.Controls.Add(Me.B_GainDB_Ch_06)
        Me.Controls.Add(Me.B_GainDB_Ch_05)
        Me.Controls.Add(Me.B_FxLink_Ch_08)
        Me.Controls.Add(Me.B_Routing_Ch_04)
        Me.Controls.Add(Me.B_Routing_Ch_03)
        Me.Controls.Add(Me.B_Routing_Ch_02)
        Me.Controls.Add(Me.B_Routing_Ch_01)
        Me.Controls.Add(Me.L_In_Link)
        Me.Controls.Add(Me.B_Link12_In_01)
        Me.Controls.Add(Me.B_Link14_In_02)
        Me.Controls.Add(Me.B_Link34_In_03)
        Me.Controls.Add(Me.B_EQ_In_04)
        Me.Controls.Add(Me.B_EQ_In_03)
        Me.Controls.Add(Me.B_EQ_In_02)
        Me.Controls.Add(Me.B_EQ_In_01)
        Me.Controls.Add(Me.B_EQ_Ch_04)
        Me.Controls.Add(Me.B_EQ_Ch_03)
        Me.Controls.Add(Me.B_EQ_Ch_02)
        Me.Controls.Add(Me.B_EQ_Ch_01)
        Me.Controls.Add(Me.L_XOVER_Warning)
        Me.Controls.Add(Me.L_Ch_Link)
        Me.Controls.Add(Me.B_LinkCD_Ch_03)
        Me.Controls.Add(Me.B_LinkAD_Ch_02)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_01)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_02)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_03)
        Me.Controls.Add(Me.B_HPFOnOff_Ch_04)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_01)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_02)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_03)
        Me.Controls.Add(Me.B_LPFOnOff_Ch_04)
        Me.Controls.Add(Me.B_LinkAB_Ch_01)
        Me.Controls.Add(Me.B_LPF_Ch_04)
        Me.Controls.Add(Me.B_EQOnOff_Ch_04)
        Me.Controls.Add(Me.B_Channel_Ch_04)
        Me.Controls.Add(Me.B_HPF_Ch_04)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_04)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_04)
        Me.Controls.Add(Me.B_Delay_Ch_04)
        Me.Controls.Add(Me.B_Limiter_Ch_04)
        Me.Controls.Add(Me.B_LPF_Ch_03)
        Me.Controls.Add(Me.B_EQOnOff_Ch_03)
        Me.Controls.Add(Me.B_Channel_Ch_03)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_03)
        Me.Controls.Add(Me.B_Delay_Ch_03)
        Me.Controls.Add(Me.B_Limiter_Ch_03)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_03)
        Me.Controls.Add(Me.B_HPF_Ch_03)
        Me.Controls.Add(Me.B_LPF_Ch_02)
        Me.Controls.Add(Me.B_EQOnOff_Ch_02)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_02)
        Me.Controls.Add(Me.B_Limiter_Ch_02)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_02)
        Me.Controls.Add(Me.B_HPF_Ch_02)
        Me.Controls.Add(Me.B_Delay_Ch_02)
        Me.Controls.Add(Me.B_Channel_Ch_02)
        Me.Controls.Add(Me.B_DelayOnOff_In_04)
        Me.Controls.Add(Me.B_DelayOnOff_In_03)
        Me.Controls.Add(Me.B_DelayOnOff_In_02)
        Me.Controls.Add(Me.CB_Mono34)
        Me.Controls.Add(Me.CB_Mono12)
        Me.Controls.Add(Me.B_DelayOnOff_In_01)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_04)
        Me.Controls.Add(Me.B_DelayOnOff_Ch_01)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_03)
        Me.Controls.Add(Me.B_MuteOnOff_In_04)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_02)
        Me.Controls.Add(Me.B_MuteOnOff_In_03)
        Me.Controls.Add(Me.B_MuteOnOff_In_02)
        Me.Controls.Add(Me.B_Input_In_04)
        Me.Controls.Add(Me.B_Input_In_03)
        Me.Controls.Add(Me.B_Input_In_02)
        Me.Controls.Add(Me.B_Delay_In_02)
        Me.Controls.Add(Me.B_EQOnOff_In_02)
        Me.Controls.Add(Me.B_Delay_In_03)
        Me.Controls.Add(Me.B_EQOnOff_In_03)
        Me.Controls.Add(Me.B_Delay_In_04)
        Me.Controls.Add(Me.B_EQOnOff_In_04)
        Me.Controls.Add(Me.B_Input_In_01)
        Me.Controls.Add(Me.L_XX_Fader)
        Me.Controls.Add(Me.L_Ch_Routing)
        Me.Controls.Add(Me.L_In_Mono)
        Me.Controls.Add(Me.L_In_EQ)
        Me.Controls.Add(Me.B_EQOnOff_In_01)
        Me.Controls.Add(Me.L_In_Delay)
        Me.Controls.Add(Me.B_Delay_In_01)
        Me.Controls.Add(Me.B_Channel_Ch_01)
        Me.Controls.Add(Me.B_Delay_Ch_01)
        Me.Controls.Add(Me.L_Ch_Delay)
        Me.Controls.Add(Me.L_Ch_HPF)
        Me.Controls.Add(Me.B_HPF_Ch_01)
        Me.Controls.Add(Me.B_LPF_Ch_01)
        Me.Controls.Add(Me.L_Ch_LPF)
        Me.Controls.Add(Me.B_ChannelOnOff_Ch_01)
        Me.Controls.Add(Me.B_Limiter_Ch_01)
        Me.Controls.Add(Me.B_MuteOnOff_In_01)
        Me.Controls.Add(Me.B_LimiterOnOff_Ch_01)
        Me.Controls.Add(Me.B_EQOnOff_Ch_01)
        Me.Controls.Add(Me.L_Ch_OnOff)
        Me.Controls.Add(Me.L_In_Mute)
        Me.Controls.Add(Me.L_Ch_Limiter)
        Me.Controls.Add(Me.L_Ch_EQ)
        Me.Controls.Add(Me.L_Ch_Gain_Phase)
        Me.Controls.Add(Me.B_GainDB_Ch_04)
        Me.Controls.Add(Me.B_GainDB_Ch_03)
        Me.Controls.Add(Me.B_GainDB_Ch_02)
        Me.Controls.Add(Me.B_GainDB_Ch_01)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Name = "UserC_Overview"
        Me.Size = New System.Drawing.Size(1316, 395)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenu_EQ.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
