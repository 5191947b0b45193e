<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Source
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TB_Delay = New LANREVIO.MyTextBox()
        Me.L_Delay_and_Unit = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RB_meter = New LANREVIO.MyRadioButton()
        Me.RB_feet = New LANREVIO.MyRadioButton()
        Me.RB_ms = New LANREVIO.MyRadioButton()
        Me.RB_Sample = New LANREVIO.MyRadioButton()
        Me.GB_Units = New LANREVIO.MyGroupBox()
        Me.CB_OnOff_In_Delay = New LANREVIO.MyCheckBox()
        Me.GB_Units.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Delay
        '
        Me.TB_Delay.BackColor = System.Drawing.Color.LightGray
        Me.TB_Delay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Delay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TB_Delay.Location = New System.Drawing.Point(72, 152)
        Me.TB_Delay.MyFormat = "0.0"
        Me.TB_Delay.MyMax = 3.0R
        Me.TB_Delay.MyMin = 0R
        Me.TB_Delay.MyStyle = LANREVIO.MyTextBox.eStyle.Standard
        Me.TB_Delay.MyValue = 0R
        Me.TB_Delay.Name = "TB_Delay"
        Me.TB_Delay.Size = New System.Drawing.Size(44, 16)
        Me.TB_Delay.TabIndex = 6
        Me.TB_Delay.Text = "3"
        Me.TB_Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_Delay, "Delay Time")
        '
        'L_Delay_and_Unit
        '
        Me.L_Delay_and_Unit.Location = New System.Drawing.Point(3, 152)
        Me.L_Delay_and_Unit.Name = "L_Delay_and_Unit"
        Me.L_Delay_and_Unit.Size = New System.Drawing.Size(63, 15)
        Me.L_Delay_and_Unit.TabIndex = 7
        Me.L_Delay_and_Unit.Text = "Delay [m]"
        Me.L_Delay_and_Unit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RB_meter
        '
        Me.RB_meter.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_meter.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.RB_meter.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.RB_meter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB_meter.Location = New System.Drawing.Point(0, 0)
        Me.RB_meter.My_Check_PW = False
        Me.RB_meter.My_Checked_BackColor = System.Drawing.Color.Empty
        Me.RB_meter.My_Style = LANREVIO.MyRadioButton.eMyCheckBoxStyle.Standard
        Me.RB_meter.My_Text = "meter"
        Me.RB_meter.Name = "RB_meter"
        Me.RB_meter.Size = New System.Drawing.Size(110, 25)
        Me.RB_meter.TabIndex = 5
        Me.RB_meter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RB_meter.UseVisualStyleBackColor = True
        '
        'RB_feet
        '
        Me.RB_feet.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_feet.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.RB_feet.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.RB_feet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB_feet.Location = New System.Drawing.Point(0, 24)
        Me.RB_feet.My_Check_PW = False
        Me.RB_feet.My_Checked_BackColor = System.Drawing.Color.Empty
        Me.RB_feet.My_Style = LANREVIO.MyRadioButton.eMyCheckBoxStyle.Standard
        Me.RB_feet.My_Text = "feet"
        Me.RB_feet.Name = "RB_feet"
        Me.RB_feet.Size = New System.Drawing.Size(110, 25)
        Me.RB_feet.TabIndex = 5
        Me.RB_feet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RB_feet.UseVisualStyleBackColor = True
        '
        'RB_ms
        '
        Me.RB_ms.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_ms.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.RB_ms.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.RB_ms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB_ms.Location = New System.Drawing.Point(0, 48)
        Me.RB_ms.My_Check_PW = False
        Me.RB_ms.My_Checked_BackColor = System.Drawing.Color.Empty
        Me.RB_ms.My_Style = LANREVIO.MyRadioButton.eMyCheckBoxStyle.Standard
        Me.RB_ms.My_Text = "ms"
        Me.RB_ms.Name = "RB_ms"
        Me.RB_ms.Size = New System.Drawing.Size(110, 25)
        Me.RB_ms.TabIndex = 5
        Me.RB_ms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RB_ms.UseVisualStyleBackColor = True
        '
        'RB_Sample
        '
        Me.RB_Sample.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_Sample.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.RB_Sample.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.RB_Sample.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB_Sample.Location = New System.Drawing.Point(0, 72)
        Me.RB_Sample.My_Check_PW = False
        Me.RB_Sample.My_Checked_BackColor = System.Drawing.Color.Empty
        Me.RB_Sample.My_Style = LANREVIO.MyRadioButton.eMyCheckBoxStyle.Standard
        Me.RB_Sample.My_Text = "sample"
        Me.RB_Sample.Name = "RB_Sample"
        Me.RB_Sample.Size = New System.Drawing.Size(110, 25)
        Me.RB_Sample.TabIndex = 5
        Me.RB_Sample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RB_Sample.UseVisualStyleBackColor = True
        '
        'GB_Units
        '
        Me.GB_Units.Controls.Add(Me.RB_meter)
        Me.GB_Units.Controls.Add(Me.RB_feet)
        Me.GB_Units.Controls.Add(Me.RB_ms)
        Me.GB_Units.Controls.Add(Me.RB_Sample)
        Me.GB_Units.Location = New System.Drawing.Point(6, 50)
        Me.GB_Units.My_Body_Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.GB_Units.My_Border_Color = System.Drawing.Color.Gainsboro
        Me.GB_Units.My_Border_Enable = False
        Me.GB_Units.My_Border_Size = 1
        Me.GB_Units.My_Header_Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GB_Units.Name = "GB_Units"
        Me.GB_Units.Size = New System.Drawing.Size(110, 100)
        Me.GB_Units.TabIndex = 9
        Me.GB_Units.TabStop = False
        Me.GB_Units.Text = "MyGroupBox22"
        '
        'CB_OnOff_In_Delay
        '
        Me.CB_OnOff_In_Delay.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_OnOff_In_Delay.AutoCheck = False
        Me.CB_OnOff_In_Delay.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_OnOff_In_Delay.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_OnOff_In_Delay.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_OnOff_In_Delay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_OnOff_In_Delay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_OnOff_In_Delay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_OnOff_In_Delay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_OnOff_In_Delay.Location = New System.Drawing.Point(8, 12)
        Me.CB_OnOff_In_Delay.My_Check_PW = True
        Me.CB_OnOff_In_Delay.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_Enabled = True
        Me.CB_OnOff_In_Delay.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_OnOff_In_Delay.My_Text = "Off"
        Me.CB_OnOff_In_Delay.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_OnOff_In_Delay.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_OnOff_In_Delay.Name = "CB_OnOff_In_Delay"
        Me.CB_OnOff_In_Delay.Size = New System.Drawing.Size(110, 27)
        Me.CB_OnOff_In_Delay.TabIndex = 36
        Me.CB_OnOff_In_Delay.TabStop = False
        Me.CB_OnOff_In_Delay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_OnOff_In_Delay.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_OnOff_In_Delay.Use_Normal_Enabled = False
        Me.CB_OnOff_In_Delay.Use_Separator = False
        Me.CB_OnOff_In_Delay.UseVisualStyleBackColor = True
        '
        'UC_Group_Delay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CB_OnOff_In_Delay)
        Me.Controls.Add(Me.GB_Units)
        Me.Controls.Add(Me.L_Delay_and_Unit)
        Me.Controls.Add(Me.TB_Delay)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Name = "UC_Group_Delay"
        Me.Size = New System.Drawing.Size(124, 198)
        Me.GB_Units.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RB_meter As MyRadioButton
    Friend WithEvents RB_feet As MyRadioButton
    Friend WithEvents RB_ms As MyRadioButton
    Friend WithEvents RB_Sample As MyRadioButton
    Friend WithEvents TB_Delay As MyTextBox
    Friend WithEvents L_Delay_and_Unit As System.Windows.Forms.Label
    Friend WithEvents GB_Units As MyGroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CB_OnOff_In_Delay As MyCheckBox

End Class
