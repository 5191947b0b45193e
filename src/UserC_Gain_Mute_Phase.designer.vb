<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Gain_Mute_Phase
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TB_Gain = New LANREVIO.MyTrackBar()
        Me.L_Gain = New System.Windows.Forms.Label()
        Me.L_Phase = New System.Windows.Forms.Label()
        Me.CB_Phase___OnOff = New LANREVIO.MyCheckBox()
        Me.CB_Channel_OnOff = New LANREVIO.MyCheckBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.L_dB = New System.Windows.Forms.Label()
        Me.L_Gain2 = New System.Windows.Forms.Label()
        CType(Me.TB_Gain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB_Gain
        '
        Me.TB_Gain.AutoSize = False
        Me.TB_Gain.LargeChange = 1
        Me.TB_Gain.Location = New System.Drawing.Point(16, 69)
        Me.TB_Gain.Maximum = 150
        Me.TB_Gain.Minimum = -150
        Me.TB_Gain.My_dB = -100!
        Me.TB_Gain.My_is_Custom = False
        Me.TB_Gain.My_Is_Mixer = False
        Me.TB_Gain.My_Is_Volume = False
        Me.TB_Gain.Name = "TB_Gain"
        Me.TB_Gain.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_Gain.Size = New System.Drawing.Size(40, 101)
        Me.TB_Gain.TabIndex = 1
        Me.TB_Gain.TickFrequency = 30
        Me.TB_Gain.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'L_Gain
        '
        Me.L_Gain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Gain.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Gain.Location = New System.Drawing.Point(11, 33)
        Me.L_Gain.Name = "L_Gain"
        Me.L_Gain.Size = New System.Drawing.Size(57, 33)
        Me.L_Gain.TabIndex = 2
        Me.L_Gain.Text = "+15 dB"
        Me.L_Gain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip2.SetToolTip(Me.L_Gain, "Click to reset to 0dB")
        '
        'L_Phase
        '
        Me.L_Phase.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Phase.Location = New System.Drawing.Point(2, 155)
        Me.L_Phase.Name = "L_Phase"
        Me.L_Phase.Size = New System.Drawing.Size(40, 15)
        Me.L_Phase.TabIndex = 2
        Me.L_Phase.Text = "Phase"
        Me.L_Phase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CB_Phase___OnOff
        '
        Me.CB_Phase___OnOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Phase___OnOff.AutoCheck = False
        Me.CB_Phase___OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Phase___OnOff.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Phase___OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Phase___OnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Phase___OnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Phase___OnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Phase___OnOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Phase___OnOff.Location = New System.Drawing.Point(3, 174)
        Me.CB_Phase___OnOff.My_Check_PW = True
        Me.CB_Phase___OnOff.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Phase___OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Phase___OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Phase___OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Phase___OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Phase___OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Phase___OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Phase___OnOff.My_Enabled = True
        Me.CB_Phase___OnOff.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Phase___OnOff.My_Text = "Off"
        Me.CB_Phase___OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Phase___OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Phase___OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Phase___OnOff.Name = "CB_Phase___OnOff"
        Me.CB_Phase___OnOff.Size = New System.Drawing.Size(40, 25)
        Me.CB_Phase___OnOff.TabIndex = 5
        Me.CB_Phase___OnOff.TabStop = False
        Me.CB_Phase___OnOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Phase___OnOff.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_Phase___OnOff.Use_Normal_Enabled = False
        Me.CB_Phase___OnOff.Use_Separator = False
        Me.CB_Phase___OnOff.UseVisualStyleBackColor = True
        '
        'CB_Channel_OnOff
        '
        Me.CB_Channel_OnOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Channel_OnOff.AutoCheck = False
        Me.CB_Channel_OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Channel_OnOff.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Channel_OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Channel_OnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Channel_OnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Channel_OnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Channel_OnOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Channel_OnOff.Location = New System.Drawing.Point(3, 3)
        Me.CB_Channel_OnOff.My_Check_PW = True
        Me.CB_Channel_OnOff.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Channel_OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Channel_OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Channel_OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Channel_OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Channel_OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Channel_OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Channel_OnOff.My_Enabled = True
        Me.CB_Channel_OnOff.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Channel_OnOff.My_Text = "Off"
        Me.CB_Channel_OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Channel_OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Channel_OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Channel_OnOff.Name = "CB_Channel_OnOff"
        Me.CB_Channel_OnOff.Size = New System.Drawing.Size(56, 27)
        Me.CB_Channel_OnOff.TabIndex = 37
        Me.CB_Channel_OnOff.TabStop = False
        Me.CB_Channel_OnOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Channel_OnOff.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_Channel_OnOff.Use_Normal_Enabled = False
        Me.CB_Channel_OnOff.Use_Separator = False
        Me.CB_Channel_OnOff.UseVisualStyleBackColor = True
        '
        'L_dB
        '
        Me.L_dB.BackColor = System.Drawing.Color.Transparent
        Me.L_dB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_dB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_dB.Location = New System.Drawing.Point(69, 45)
        Me.L_dB.Name = "L_dB"
        Me.L_dB.Size = New System.Drawing.Size(25, 16)
        Me.L_dB.TabIndex = 2
        Me.L_dB.Text = "dB"
        Me.L_dB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Gain2
        '
        Me.L_Gain2.BackColor = System.Drawing.Color.Transparent
        Me.L_Gain2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Gain2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Gain2.Location = New System.Drawing.Point(69, 69)
        Me.L_Gain2.Name = "L_Gain2"
        Me.L_Gain2.Size = New System.Drawing.Size(25, 16)
        Me.L_Gain2.TabIndex = 2
        Me.L_Gain2.Text = "Gain"
        Me.L_Gain2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserC_Gain_Mute_Phase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CB_Channel_OnOff)
        Me.Controls.Add(Me.CB_Phase___OnOff)
        Me.Controls.Add(Me.TB_Gain)
        Me.Controls.Add(Me.L_Phase)
        Me.Controls.Add(Me.L_Gain2)
        Me.Controls.Add(Me.L_dB)
        Me.Controls.Add(Me.L_Gain)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Name = "UserC_Gain_Mute_Phase"
        Me.Size = New System.Drawing.Size(97, 216)
        CType(Me.TB_Gain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TB_Gain As MyTrackBar
    Friend WithEvents L_Gain As Label
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents L_Phase As Label
    Friend WithEvents CB_Phase___OnOff As MyCheckBox
    Friend WithEvents CB_Channel_OnOff As MyCheckBox
    Friend WithEvents L_dB As Label
    Friend WithEvents L_Gain2 As Label
End Class
