<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Single_PEQ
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
        Me.TB_Fc = New System.Windows.Forms.TextBox()
        Me.L_Fc = New LANREVIO.MyLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.L_Gain = New LANREVIO.MyLabel()
        Me.TB_Gain = New System.Windows.Forms.TextBox()
        Me.TB_Q = New System.Windows.Forms.TextBox()
        Me.L_Q = New LANREVIO.MyLabel()
        Me.CB_EQ_OnOff = New LANREVIO.MyCheckBox()
        Me.B_Type = New LANREVIO.MyButton()
        Me.SuspendLayout()
        '
        'TB_Fc
        '
        Me.TB_Fc.BackColor = System.Drawing.Color.LightGray
        Me.TB_Fc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Fc.Location = New System.Drawing.Point(28, 59)
        Me.TB_Fc.Name = "TB_Fc"
        Me.TB_Fc.Size = New System.Drawing.Size(43, 16)
        Me.TB_Fc.TabIndex = 6
        Me.TB_Fc.Text = "20.000"
        Me.TB_Fc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_Fc, "Corner Frequency")
        '
        'L_Fc
        '
        Me.L_Fc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_Fc.Location = New System.Drawing.Point(0, 58)
        Me.L_Fc.My_BorderColor = System.Drawing.Color.Empty
        Me.L_Fc.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_Fc.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_Fc.Name = "L_Fc"
        Me.L_Fc.Size = New System.Drawing.Size(28, 16)
        Me.L_Fc.TabIndex = 7
        Me.L_Fc.Text = "Fc"
        Me.L_Fc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.L_Fc, "Corner / Center Frequency in Hz")
        '
        'L_Gain
        '
        Me.L_Gain.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_Gain.Location = New System.Drawing.Point(0, 80)
        Me.L_Gain.My_BorderColor = System.Drawing.Color.Empty
        Me.L_Gain.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_Gain.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_Gain.Name = "L_Gain"
        Me.L_Gain.Size = New System.Drawing.Size(28, 16)
        Me.L_Gain.TabIndex = 7
        Me.L_Gain.Text = "Gain"
        Me.L_Gain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.L_Gain, "Gain in dB")
        '
        'TB_Gain
        '
        Me.TB_Gain.BackColor = System.Drawing.Color.LightGray
        Me.TB_Gain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Gain.Location = New System.Drawing.Point(28, 81)
        Me.TB_Gain.Name = "TB_Gain"
        Me.TB_Gain.Size = New System.Drawing.Size(43, 16)
        Me.TB_Gain.TabIndex = 6
        Me.TB_Gain.Text = "+15.0"
        Me.TB_Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_Q
        '
        Me.TB_Q.BackColor = System.Drawing.Color.LightGray
        Me.TB_Q.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Q.Location = New System.Drawing.Point(28, 103)
        Me.TB_Q.Name = "TB_Q"
        Me.TB_Q.Size = New System.Drawing.Size(43, 16)
        Me.TB_Q.TabIndex = 6
        Me.TB_Q.Text = "7.7"
        Me.TB_Q.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L_Q
        '
        Me.L_Q.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_Q.Location = New System.Drawing.Point(0, 101)
        Me.L_Q.My_BorderColor = System.Drawing.Color.Empty
        Me.L_Q.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_Q.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_Q.Name = "L_Q"
        Me.L_Q.Size = New System.Drawing.Size(28, 16)
        Me.L_Q.TabIndex = 7
        Me.L_Q.Text = "Q"
        Me.L_Q.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB_EQ_OnOff
        '
        Me.CB_EQ_OnOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_EQ_OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_EQ_OnOff.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_EQ_OnOff.FlatAppearance.BorderSize = 0
        Me.CB_EQ_OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_EQ_OnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_EQ_OnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_EQ_OnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_EQ_OnOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_EQ_OnOff.Location = New System.Drawing.Point(0, 0)
        Me.CB_EQ_OnOff.My_Check_PW = True
        Me.CB_EQ_OnOff.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_EQ_OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_EQ_OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_EQ_OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_EQ_OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_EQ_OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_EQ_OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_EQ_OnOff.My_Enabled = True
        Me.CB_EQ_OnOff.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_EQ_OnOff.My_Text = "E1: off"
        Me.CB_EQ_OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_EQ_OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_EQ_OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_EQ_OnOff.Name = "CB_EQ_OnOff"
        Me.CB_EQ_OnOff.Size = New System.Drawing.Size(70, 25)
        Me.CB_EQ_OnOff.TabIndex = 5
        Me.CB_EQ_OnOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_EQ_OnOff.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_EQ_OnOff.Use_Normal_Enabled = False
        Me.CB_EQ_OnOff.Use_Separator = False
        Me.CB_EQ_OnOff.UseVisualStyleBackColor = True
        Me.CB_EQ_OnOff.AutoCheck = False
        '
        'B_Type
        '
        Me.B_Type.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Type.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Type.FlatAppearance.BorderSize = 0
        Me.B_Type.FlatAppearance.CheckedBackColor = System.Drawing.Color.Peru
        Me.B_Type.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Type.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B_Type.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Type.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Type.Location = New System.Drawing.Point(0, 27)
        Me.B_Type.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Type.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Type.My_Channel = Nothing
        Me.B_Type.My_Check_PW = False
        Me.B_Type.My_Delay_Percent = 0!
        Me.B_Type.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Type.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Type.My_Enabled = True
        Me.B_Type.My_FilterAndEQ = Nothing
        Me.B_Type.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Type.My_InputEQ = Nothing
        Me.B_Type.My_Style = LANREVIO.MyButton.eMyButtonStyle.Standard
        Me.B_Type.My_Suppress_Wheel = True
        Me.B_Type.My_Text = "BW"
        Me.B_Type.MySpecialColor = System.Drawing.Color.DarkGray
        Me.B_Type.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Type.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Type.Name = "B_Type"
        Me.B_Type.Size = New System.Drawing.Size(70, 25)
        Me.B_Type.TabIndex = 5
        Me.B_Type.Use_Normal_Enabled = False
        Me.B_Type.UseVisualStyleBackColor = False
        '
        'UC_Single_EQ_new
        '
        Me.AutoSize = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CB_EQ_OnOff)
        Me.Controls.Add(Me.B_Type)
        Me.Controls.Add(Me.L_Q)
        Me.Controls.Add(Me.L_Gain)
        Me.Controls.Add(Me.TB_Q)
        Me.Controls.Add(Me.TB_Gain)
        Me.Controls.Add(Me.L_Fc)
        Me.Controls.Add(Me.TB_Fc)
        Me.Name = "UC_Single_EQ_new"
        Me.Size = New System.Drawing.Size(70, 129)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TB_Fc As TextBox
    Friend WithEvents L_Fc As MyLabel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents L_Gain As MyLabel
    Friend WithEvents TB_Gain As TextBox
    Friend WithEvents TB_Q As TextBox
    Friend WithEvents L_Q As MyLabel
    Friend WithEvents B_Type As MyButton
    Friend WithEvents CB_EQ_OnOff As MyCheckBox
End Class
