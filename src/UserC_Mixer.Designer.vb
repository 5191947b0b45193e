<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Mixer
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
        Me.Level_8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_Group1 = New System.Windows.Forms.Label()
        Me.Level_7 = New System.Windows.Forms.Label()
        Me.Level_6 = New System.Windows.Forms.Label()
        Me.Level_5 = New System.Windows.Forms.Label()
        Me.Level_4 = New System.Windows.Forms.Label()
        Me.Level_3 = New System.Windows.Forms.Label()
        Me.Level_2 = New System.Windows.Forms.Label()
        Me.Level_1 = New System.Windows.Forms.Label()
        Me.MyTrackBar1 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar8 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar7 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar4 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar6 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar2 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar3 = New LANREVIO.MyTrackBar()
        Me.MyTrackBar5 = New LANREVIO.MyTrackBar()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MyTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Level_8
        '
        Me.Level_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_8.Location = New System.Drawing.Point(127, 330)
        Me.Level_8.Name = "Level_8"
        Me.Level_8.Size = New System.Drawing.Size(54, 18)
        Me.Level_8.TabIndex = 4
        Me.Level_8.Text = "+15.5"
        Me.Level_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Level_7)
        Me.GroupBox1.Controls.Add(Me.Level_6)
        Me.GroupBox1.Controls.Add(Me.Level_5)
        Me.GroupBox1.Controls.Add(Me.Level_4)
        Me.GroupBox1.Controls.Add(Me.Level_3)
        Me.GroupBox1.Controls.Add(Me.Level_2)
        Me.GroupBox1.Controls.Add(Me.Level_1)
        Me.GroupBox1.Controls.Add(Me.Level_8)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar1)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar8)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar7)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar4)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar6)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar2)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar3)
        Me.GroupBox1.Controls.Add(Me.MyTrackBar5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.L_Group1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 359)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Location = New System.Drawing.Point(181, 331)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 19)
        Me.Label7.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Location = New System.Drawing.Point(181, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 19)
        Me.Label5.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SeaGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Location = New System.Drawing.Point(181, 287)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 19)
        Me.Label6.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Location = New System.Drawing.Point(181, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 19)
        Me.Label2.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SeaGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Location = New System.Drawing.Point(181, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 19)
        Me.Label4.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SeaGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Location = New System.Drawing.Point(181, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 19)
        Me.Label1.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Yellow
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Location = New System.Drawing.Point(181, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 19)
        Me.Label3.TabIndex = 5
        '
        'L_Group1
        '
        Me.L_Group1.BackColor = System.Drawing.Color.Yellow
        Me.L_Group1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Group1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.L_Group1.Location = New System.Drawing.Point(181, 21)
        Me.L_Group1.Name = "L_Group1"
        Me.L_Group1.Size = New System.Drawing.Size(19, 19)
        Me.L_Group1.TabIndex = 5
        '
        'Level_7
        '
        Me.Level_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_7.Location = New System.Drawing.Point(127, 286)
        Me.Level_7.Name = "Level_7"
        Me.Level_7.Size = New System.Drawing.Size(54, 18)
        Me.Level_7.TabIndex = 4
        Me.Level_7.Text = "+15.5"
        Me.Level_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Level_6
        '
        Me.Level_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_6.Location = New System.Drawing.Point(127, 242)
        Me.Level_6.Name = "Level_6"
        Me.Level_6.Size = New System.Drawing.Size(54, 18)
        Me.Level_6.TabIndex = 4
        Me.Level_6.Text = "+15.5"
        Me.Level_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Level_5
        '
        Me.Level_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_5.Location = New System.Drawing.Point(127, 198)
        Me.Level_5.Name = "Level_5"
        Me.Level_5.Size = New System.Drawing.Size(54, 18)
        Me.Level_5.TabIndex = 4
        Me.Level_5.Text = "+15.5"
        Me.Level_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Level_4
        '
        Me.Level_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_4.Location = New System.Drawing.Point(127, 152)
        Me.Level_4.Name = "Level_4"
        Me.Level_4.Size = New System.Drawing.Size(54, 18)
        Me.Level_4.TabIndex = 4
        Me.Level_4.Text = "+15.5"
        Me.Level_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Level_3
        '
        Me.Level_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_3.Location = New System.Drawing.Point(127, 108)
        Me.Level_3.Name = "Level_3"
        Me.Level_3.Size = New System.Drawing.Size(54, 18)
        Me.Level_3.TabIndex = 4
        Me.Level_3.Text = "+15.5"
        Me.Level_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Level_2
        '
        Me.Level_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_2.Location = New System.Drawing.Point(127, 64)
        Me.Level_2.Name = "Level_2"
        Me.Level_2.Size = New System.Drawing.Size(54, 18)
        Me.Level_2.TabIndex = 4
        Me.Level_2.Text = "-40 dB"
        Me.Level_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Level_1
        '
        Me.Level_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Level_1.Location = New System.Drawing.Point(127, 20)
        Me.Level_1.Name = "Level_1"
        Me.Level_1.Size = New System.Drawing.Size(54, 18)
        Me.Level_1.TabIndex = 4
        Me.Level_1.Text = "+15.5 dB"
        Me.Level_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MyTrackBar1
        '
        Me.MyTrackBar1.AutoSize = False
        Me.MyTrackBar1.My_Is_Mixer = False
        Me.MyTrackBar1.LargeChange = 1
        Me.MyTrackBar1.Location = New System.Drawing.Point(1, 10)
        Me.MyTrackBar1.Maximum = 150
        Me.MyTrackBar1.Minimum = -150
        Me.MyTrackBar1.Name = "MyTrackBar1"
        Me.MyTrackBar1.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar1.TabIndex = 3
        Me.MyTrackBar1.TickFrequency = 30
        Me.MyTrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar8
        '
        Me.MyTrackBar8.AutoSize = False
        Me.MyTrackBar8.My_Is_Mixer = False
        Me.MyTrackBar8.LargeChange = 1
        Me.MyTrackBar8.Location = New System.Drawing.Point(1, 319)
        Me.MyTrackBar8.Maximum = 150
        Me.MyTrackBar8.Minimum = -150
        Me.MyTrackBar8.Name = "MyTrackBar8"
        Me.MyTrackBar8.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar8.TabIndex = 3
        Me.MyTrackBar8.TickFrequency = 30
        Me.MyTrackBar8.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar7
        '
        Me.MyTrackBar7.AutoSize = False
        Me.MyTrackBar7.My_Is_Mixer = False
        Me.MyTrackBar7.LargeChange = 1
        Me.MyTrackBar7.Location = New System.Drawing.Point(1, 275)
        Me.MyTrackBar7.Maximum = 150
        Me.MyTrackBar7.Minimum = -150
        Me.MyTrackBar7.Name = "MyTrackBar7"
        Me.MyTrackBar7.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar7.TabIndex = 3
        Me.MyTrackBar7.TickFrequency = 30
        Me.MyTrackBar7.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar4
        '
        Me.MyTrackBar4.AutoSize = False
        Me.MyTrackBar4.My_Is_Mixer = False
        Me.MyTrackBar4.LargeChange = 1
        Me.MyTrackBar4.Location = New System.Drawing.Point(1, 142)
        Me.MyTrackBar4.Maximum = 150
        Me.MyTrackBar4.Minimum = -150
        Me.MyTrackBar4.Name = "MyTrackBar4"
        Me.MyTrackBar4.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar4.TabIndex = 3
        Me.MyTrackBar4.TickFrequency = 30
        Me.MyTrackBar4.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar6
        '
        Me.MyTrackBar6.AutoSize = False
        Me.MyTrackBar6.My_Is_Mixer = False
        Me.MyTrackBar6.LargeChange = 1
        Me.MyTrackBar6.Location = New System.Drawing.Point(1, 231)
        Me.MyTrackBar6.Maximum = 150
        Me.MyTrackBar6.Minimum = -150
        Me.MyTrackBar6.Name = "MyTrackBar6"
        Me.MyTrackBar6.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar6.TabIndex = 3
        Me.MyTrackBar6.TickFrequency = 30
        Me.MyTrackBar6.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar2
        '
        Me.MyTrackBar2.AutoSize = False
        Me.MyTrackBar2.My_Is_Mixer = False
        Me.MyTrackBar2.LargeChange = 1
        Me.MyTrackBar2.Location = New System.Drawing.Point(1, 54)
        Me.MyTrackBar2.Maximum = 150
        Me.MyTrackBar2.Minimum = -150
        Me.MyTrackBar2.Name = "MyTrackBar2"
        Me.MyTrackBar2.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar2.TabIndex = 3
        Me.MyTrackBar2.TickFrequency = 30
        Me.MyTrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar3
        '
        Me.MyTrackBar3.AutoSize = False
        Me.MyTrackBar3.My_Is_Mixer = False
        Me.MyTrackBar3.LargeChange = 1
        Me.MyTrackBar3.Location = New System.Drawing.Point(1, 98)
        Me.MyTrackBar3.Maximum = 150
        Me.MyTrackBar3.Minimum = -150
        Me.MyTrackBar3.Name = "MyTrackBar3"
        Me.MyTrackBar3.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar3.TabIndex = 3
        Me.MyTrackBar3.TickFrequency = 30
        Me.MyTrackBar3.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'MyTrackBar5
        '
        Me.MyTrackBar5.AutoSize = False
        Me.MyTrackBar5.My_Is_Mixer = False
        Me.MyTrackBar5.LargeChange = 1
        Me.MyTrackBar5.Location = New System.Drawing.Point(1, 187)
        Me.MyTrackBar5.Maximum = 150
        Me.MyTrackBar5.Minimum = -150
        Me.MyTrackBar5.Name = "MyTrackBar5"
        Me.MyTrackBar5.Size = New System.Drawing.Size(133, 32)
        Me.MyTrackBar5.TabIndex = 3
        Me.MyTrackBar5.TickFrequency = 30
        Me.MyTrackBar5.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'UC_Mixer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "UC_Mixer"
        Me.Size = New System.Drawing.Size(293, 385)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.MyTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Level_8 As System.Windows.Forms.Label
    Friend WithEvents MyTrackBar8 As MyTrackBar
    Friend WithEvents MyTrackBar1 As MyTrackBar
    Friend WithEvents MyTrackBar2 As MyTrackBar
    Friend WithEvents MyTrackBar3 As MyTrackBar
    Friend WithEvents MyTrackBar4 As MyTrackBar
    Friend WithEvents MyTrackBar5 As MyTrackBar
    Friend WithEvents MyTrackBar6 As MyTrackBar
    Friend WithEvents MyTrackBar7 As MyTrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Level_7 As System.Windows.Forms.Label
    Friend WithEvents Level_6 As System.Windows.Forms.Label
    Friend WithEvents Level_5 As System.Windows.Forms.Label
    Friend WithEvents Level_4 As System.Windows.Forms.Label
    Friend WithEvents Level_3 As System.Windows.Forms.Label
    Friend WithEvents Level_2 As System.Windows.Forms.Label
    Friend WithEvents Level_1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_Group1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
