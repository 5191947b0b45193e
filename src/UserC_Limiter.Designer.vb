<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Limiter
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CB_OnOff_Ch_Limiter = New LANREVIO.MyCheckBox()
        Me.L_CutOff____Value = New System.Windows.Forms.Label()
        Me.L_Release___Value = New System.Windows.Forms.Label()
        Me.L_Attack____Value = New System.Windows.Forms.Label()
        Me.L_Threshold_Value = New System.Windows.Forms.Label()
        Me.TB_Threshold = New LANREVIO.MyTrackBar()
        Me.TB_Attack___ = New LANREVIO.MyTrackBar()
        Me.TB_Release__ = New LANREVIO.MyTrackBar()
        Me.TB_CutOff___ = New LANREVIO.MyTrackBar()
        Me.L_Threshold = New System.Windows.Forms.Label()
        Me.L_CutOff = New System.Windows.Forms.Label()
        Me.L_Attack = New System.Windows.Forms.Label()
        Me.L_Release = New System.Windows.Forms.Label()
        CType(Me.TB_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_Attack___, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_Release__, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_CutOff___, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CB_OnOff_Ch_Limiter
        '
        Me.CB_OnOff_Ch_Limiter.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_OnOff_Ch_Limiter.AutoCheck = False
        Me.CB_OnOff_Ch_Limiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_OnOff_Ch_Limiter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.Location = New System.Drawing.Point(15, 14)
        Me.CB_OnOff_Ch_Limiter.My_Check_PW = True
        Me.CB_OnOff_Ch_Limiter.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_Enabled = True
        Me.CB_OnOff_Ch_Limiter.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_OnOff_Ch_Limiter.My_Text = "Off"
        Me.CB_OnOff_Ch_Limiter.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_OnOff_Ch_Limiter.Name = "CB_OnOff_Ch_Limiter"
        Me.CB_OnOff_Ch_Limiter.Size = New System.Drawing.Size(175, 27)
        Me.CB_OnOff_Ch_Limiter.TabIndex = 49
        Me.CB_OnOff_Ch_Limiter.TabStop = False
        Me.CB_OnOff_Ch_Limiter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_OnOff_Ch_Limiter.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_OnOff_Ch_Limiter.Use_Normal_Enabled = False
        Me.CB_OnOff_Ch_Limiter.Use_Separator = False
        Me.CB_OnOff_Ch_Limiter.UseVisualStyleBackColor = True
        '
        'L_CutOff____Value
        '
        Me.L_CutOff____Value.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_CutOff____Value.Location = New System.Drawing.Point(143, 79)
        Me.L_CutOff____Value.Name = "L_CutOff_Value"
        Me.L_CutOff____Value.Size = New System.Drawing.Size(46, 16)
        Me.L_CutOff____Value.TabIndex = 46
        Me.L_CutOff____Value.Text = "off"
        Me.L_CutOff____Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Release___Value
        '
        Me.L_Release___Value.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Release___Value.Location = New System.Drawing.Point(95, 79)
        Me.L_Release___Value.Name = "L_Release_Value"
        Me.L_Release___Value.Size = New System.Drawing.Size(46, 16)
        Me.L_Release___Value.TabIndex = 45
        Me.L_Release___Value.Text = "3000ms"
        Me.L_Release___Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Attack____Value
        '
        Me.L_Attack____Value.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Attack____Value.Location = New System.Drawing.Point(53, 79)
        Me.L_Attack____Value.Name = "L_Attack_Value"
        Me.L_Attack____Value.Size = New System.Drawing.Size(46, 16)
        Me.L_Attack____Value.TabIndex = 48
        Me.L_Attack____Value.Text = "250ms"
        Me.L_Attack____Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Threshold_Value
        '
        Me.L_Threshold_Value.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Threshold_Value.Location = New System.Drawing.Point(8, 79)
        Me.L_Threshold_Value.Name = "L_Threshold_Value"
        Me.L_Threshold_Value.Size = New System.Drawing.Size(46, 16)
        Me.L_Threshold_Value.TabIndex = 47
        Me.L_Threshold_Value.Text = "-7,5dB"
        Me.L_Threshold_Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TB_Threshold
        '
        Me.TB_Threshold.AutoSize = False
        Me.TB_Threshold.BackColor = System.Drawing.Color.White
        Me.TB_Threshold.Location = New System.Drawing.Point(14, 92)
        Me.TB_Threshold.My_dB = -100.0!
        Me.TB_Threshold.My_is_Custom = False
        Me.TB_Threshold.My_Is_Mixer = False
        Me.TB_Threshold.My_Is_Volume = False
        Me.TB_Threshold.Name = "TB_Threshold"
        Me.TB_Threshold.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_Threshold.Size = New System.Drawing.Size(23, 109)
        Me.TB_Threshold.TabIndex = 38
        Me.TB_Threshold.TabStop = False
        Me.TB_Threshold.TickFrequency = 3
        '
        'TB_Attack___
        '
        Me.TB_Attack___.AutoSize = False
        Me.TB_Attack___.BackColor = System.Drawing.Color.White
        Me.TB_Attack___.Location = New System.Drawing.Point(60, 92)
        Me.TB_Attack___.My_dB = -100.0!
        Me.TB_Attack___.My_is_Custom = False
        Me.TB_Attack___.My_Is_Mixer = False
        Me.TB_Attack___.My_Is_Volume = False
        Me.TB_Attack___.Name = "TB_Attack"
        Me.TB_Attack___.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_Attack___.Size = New System.Drawing.Size(23, 109)
        Me.TB_Attack___.TabIndex = 40
        Me.TB_Attack___.TabStop = False
        Me.TB_Attack___.TickFrequency = 3
        '
        'TB_Release__
        '
        Me.TB_Release__.AutoSize = False
        Me.TB_Release__.BackColor = System.Drawing.Color.White
        Me.TB_Release__.Location = New System.Drawing.Point(106, 92)
        Me.TB_Release__.My_dB = -100.0!
        Me.TB_Release__.My_is_Custom = False
        Me.TB_Release__.My_Is_Mixer = False
        Me.TB_Release__.My_Is_Volume = False
        Me.TB_Release__.Name = "TB_Release"
        Me.TB_Release__.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_Release__.Size = New System.Drawing.Size(23, 109)
        Me.TB_Release__.TabIndex = 37
        Me.TB_Release__.TabStop = False
        Me.TB_Release__.TickFrequency = 3
        '
        'TB_CutOff___
        '
        Me.TB_CutOff___.AutoSize = False
        Me.TB_CutOff___.BackColor = System.Drawing.Color.White
        Me.TB_CutOff___.Location = New System.Drawing.Point(152, 92)
        Me.TB_CutOff___.My_dB = -100.0!
        Me.TB_CutOff___.My_is_Custom = False
        Me.TB_CutOff___.My_Is_Mixer = False
        Me.TB_CutOff___.My_Is_Volume = False
        Me.TB_CutOff___.Name = "TB_CutOff"
        Me.TB_CutOff___.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_CutOff___.Size = New System.Drawing.Size(23, 109)
        Me.TB_CutOff___.TabIndex = 39
        Me.TB_CutOff___.TabStop = False
        Me.TB_CutOff___.TickFrequency = 3
        '
        'L_Threshold
        '
        Me.L_Threshold.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Threshold.Location = New System.Drawing.Point(14, 54)
        Me.L_Threshold.Name = "L_Threshold"
        Me.L_Threshold.Size = New System.Drawing.Size(46, 16)
        Me.L_Threshold.TabIndex = 41
        Me.L_Threshold.Text = "Thresh."
        Me.L_Threshold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_CutOff
        '
        Me.L_CutOff.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_CutOff.Location = New System.Drawing.Point(148, 54)
        Me.L_CutOff.Name = "L_CutOff"
        Me.L_CutOff.Size = New System.Drawing.Size(46, 16)
        Me.L_CutOff.TabIndex = 42
        Me.L_CutOff.Text = "LowCut"
        Me.L_CutOff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Attack
        '
        Me.L_Attack.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Attack.Location = New System.Drawing.Point(65, 54)
        Me.L_Attack.Name = "L_Attack"
        Me.L_Attack.Size = New System.Drawing.Size(46, 16)
        Me.L_Attack.TabIndex = 43
        Me.L_Attack.Text = "Attack"
        Me.L_Attack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Release
        '
        Me.L_Release.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Release.Location = New System.Drawing.Point(105, 54)
        Me.L_Release.Name = "L_Release"
        Me.L_Release.Size = New System.Drawing.Size(46, 16)
        Me.L_Release.TabIndex = 44
        Me.L_Release.Text = "Release"
        Me.L_Release.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UserC_Limiter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CB_OnOff_Ch_Limiter)
        Me.Controls.Add(Me.L_CutOff____Value)
        Me.Controls.Add(Me.L_Release___Value)
        Me.Controls.Add(Me.L_Attack____Value)
        Me.Controls.Add(Me.L_Threshold_Value)
        Me.Controls.Add(Me.TB_Threshold)
        Me.Controls.Add(Me.TB_Attack___)
        Me.Controls.Add(Me.TB_Release__)
        Me.Controls.Add(Me.TB_CutOff___)
        Me.Controls.Add(Me.L_Threshold)
        Me.Controls.Add(Me.L_CutOff)
        Me.Controls.Add(Me.L_Attack)
        Me.Controls.Add(Me.L_Release)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Name = "UserC_Limiter"
        Me.Size = New System.Drawing.Size(207, 216)
        CType(Me.TB_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_Attack___, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_Release__, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_CutOff___, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents CB_OnOff_Ch_Limiter As MyCheckBox
    Friend WithEvents L_CutOff____Value As Label
    Friend WithEvents L_Release___Value As Label
    Friend WithEvents L_Attack____Value As Label
    Friend WithEvents L_Threshold_Value As Label
    Friend WithEvents TB_Threshold As MyTrackBar
    Friend WithEvents TB_Attack___ As MyTrackBar
    Friend WithEvents TB_Release__ As MyTrackBar
    Friend WithEvents TB_CutOff___ As MyTrackBar
    Friend WithEvents L_Threshold As Label
    Friend WithEvents L_CutOff As Label
    Friend WithEvents L_Attack As Label
    Friend WithEvents L_Release As Label
End Class
