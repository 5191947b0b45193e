<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Group_Control_In_Volume
    Inherits Group_Control_Base

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TB_Volume = New LANREVIO.MyTrackBar()
        Me.CB_Mute = New LANREVIO.MyCheckBox_std()
        Me.MyTrackBar21 = New LANREVIO.myTrackBar2()
        CType(Me.TB_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB_Volume
        '
        Me.TB_Volume.LargeChange = 1
        Me.TB_Volume.Location = New System.Drawing.Point(20, 53)
        Me.TB_Volume.Maximum = 59
        Me.TB_Volume.My_dB = 0!
        Me.TB_Volume.My_is_Custom = False
        Me.TB_Volume.My_Is_Mixer = False
        Me.TB_Volume.My_Is_Volume = False
        Me.TB_Volume.Name = "TB_Volume"
        Me.TB_Volume.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_Volume.Size = New System.Drawing.Size(45, 268)
        Me.TB_Volume.TabIndex = 6
        Me.TB_Volume.TickFrequency = 30
        Me.TB_Volume.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TB_Volume.Value = 59
        '
        'CB_Mute
        '
        Me.CB_Mute.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Mute.BackColor = System.Drawing.Color.White
        Me.CB_Mute.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Mute.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_Mute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Mute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_Mute.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Mute.Location = New System.Drawing.Point(3, 327)
        Me.CB_Mute.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_Mute.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mute.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mute.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mute.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Mute.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mute.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Mute.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Mute.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Mute.My_Enabled = False
        Me.CB_Mute.My_Text = "Mute"
        Me.CB_Mute.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Mute.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Mute.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Mute.Name = "CB_Mute"
        Me.CB_Mute.Size = New System.Drawing.Size(99, 40)
        Me.CB_Mute.TabIndex = 7
        Me.CB_Mute.TabStop = False
        Me.CB_Mute.Text = "Master Mute"
        Me.CB_Mute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Mute.UseVisualStyleBackColor = False
        Me.CB_Mute.Visible = False
        '
        'MyTrackBar21
        '
        Me.MyTrackBar21.Location = New System.Drawing.Point(89, 228)
        Me.MyTrackBar21.Name = "MyTrackBar21"
        Me.MyTrackBar21.Size = New System.Drawing.Size(99, 50)
        Me.MyTrackBar21.TabIndex = 8
        Me.MyTrackBar21.Text = "MyTrackBar21"
        Me.MyTrackBar21.Visible = False
        '
        'Group_Control_In_Volume
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MyTrackBar21)
        Me.Controls.Add(Me.CB_Mute)
        Me.Controls.Add(Me.TB_Volume)
        Me.Name = "Group_Control_In_Volume"
        Me.Size = New System.Drawing.Size(135, 405)
        Me.Controls.SetChildIndex(Me.TB_Volume, 0)
        Me.Controls.SetChildIndex(Me.CB_Mute, 0)
        Me.Controls.SetChildIndex(Me.MyTrackBar21, 0)
        CType(Me.TB_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TB_Volume As MyTrackBar
    Friend WithEvents CB_Mute As MyCheckBox_std
    Friend WithEvents MyTrackBar21 As LANREVIO.myTrackBar2

End Class
