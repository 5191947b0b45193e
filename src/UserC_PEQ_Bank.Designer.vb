<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserC_PEQ_Bank
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CB_PEQ_Bank_OnOff = New LANREVIO.MyCheckBox()
        Me.SuspendLayout()
        '
        'CB_PEQ_Bank_OnOff
        '
        Me.CB_PEQ_Bank_OnOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_PEQ_Bank_OnOff.AutoCheck = False
        Me.CB_PEQ_Bank_OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_PEQ_Bank_OnOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.Location = New System.Drawing.Point(13, 23)
        Me.CB_PEQ_Bank_OnOff.My_Check_PW = True
        Me.CB_PEQ_Bank_OnOff.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_Enabled = True
        Me.CB_PEQ_Bank_OnOff.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_PEQ_Bank_OnOff.My_Text = "Off"
        Me.CB_PEQ_Bank_OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_PEQ_Bank_OnOff.Name = "CB_EQ_Bank_OnOff"
        Me.CB_PEQ_Bank_OnOff.Size = New System.Drawing.Size(105, 27)
        Me.CB_PEQ_Bank_OnOff.TabIndex = 37
        Me.CB_PEQ_Bank_OnOff.TabStop = False
        Me.CB_PEQ_Bank_OnOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_PEQ_Bank_OnOff.Use_Checked_for_Not_Cheched_BackColor = False
        Me.CB_PEQ_Bank_OnOff.Use_Normal_Enabled = False
        Me.CB_PEQ_Bank_OnOff.Use_Separator = False
        Me.CB_PEQ_Bank_OnOff.UseVisualStyleBackColor = True
        '
        'UC_EQ_Bank
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.CB_PEQ_Bank_OnOff)
        Me.Name = "UC_EQ_Bank"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CB_PEQ_Bank_OnOff As MyCheckBox

End Class
