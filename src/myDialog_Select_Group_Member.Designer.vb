<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_Select_Group_Member
    Inherits LANREVIO.MyDialog

    'Form overrides dispose to clean up the component list.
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
        Me.MyLabel = New System.Windows.Forms.Label()
        Me.LB_Availble_DSCs = New System.Windows.Forms.ListBox()
        Me.CB_Clear = New LANREVIO.MyCheckBox_std()
        Me.CB_Copy = New LANREVIO.MyCheckBox_std()
        Me.CB_Rename = New LANREVIO.MyCheckBox_std()
        Me.SuspendLayout()
        '
        'MyLabel
        '
        Me.MyLabel.AutoSize = True
        Me.MyLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MyLabel.Location = New System.Drawing.Point(13, 40)
        Me.MyLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MyLabel.Name = "MyLabel"
        Me.MyLabel.Size = New System.Drawing.Size(85, 15)
        Me.MyLabel.TabIndex = 26
        Me.MyLabel.Text = "Available DSCs"
        '
        'LB_Availble_DSCs
        '
        Me.LB_Availble_DSCs.BackColor = System.Drawing.Color.White
        Me.LB_Availble_DSCs.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LB_Availble_DSCs.FormattingEnabled = True
        Me.LB_Availble_DSCs.ItemHeight = 15
        Me.LB_Availble_DSCs.Location = New System.Drawing.Point(16, 61)
        Me.LB_Availble_DSCs.Margin = New System.Windows.Forms.Padding(2)
        Me.LB_Availble_DSCs.Name = "LB_Availble_DSCs"
        Me.LB_Availble_DSCs.Size = New System.Drawing.Size(196, 169)
        Me.LB_Availble_DSCs.TabIndex = 27
        '
        'CB_Clear
        '
        Me.CB_Clear.AutoCheck = False
        Me.CB_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear.Location = New System.Drawing.Point(162, 235)
        Me.CB_Clear.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Clear.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Clear.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear.My_Enabled = True
        Me.CB_Clear.My_Text = Nothing
        Me.CB_Clear.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear.Name = "CB_Clear"
        Me.CB_Clear.Size = New System.Drawing.Size(52, 35)
        Me.CB_Clear.TabIndex = 38
        Me.CB_Clear.Text = "Delete"
        Me.CB_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear.UseVisualStyleBackColor = True
        '
        'CB_Copy
        '
        Me.CB_Copy.AutoCheck = False
        Me.CB_Copy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy.Location = New System.Drawing.Point(-1, 235)
        Me.CB_Copy.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Copy.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Copy.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy.My_Enabled = True
        Me.CB_Copy.My_Text = Nothing
        Me.CB_Copy.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy.Name = "CB_Copy"
        Me.CB_Copy.Size = New System.Drawing.Size(52, 35)
        Me.CB_Copy.TabIndex = 38
        Me.CB_Copy.Text = "Copy"
        Me.CB_Copy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy.UseVisualStyleBackColor = True
        '
        'CB_Rename
        '
        Me.CB_Rename.AutoCheck = False
        Me.CB_Rename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Rename.Location = New System.Drawing.Point(74, 235)
        Me.CB_Rename.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Rename.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Rename.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Rename.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Rename.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Rename.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Rename.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Rename.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Rename.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Rename.My_Enabled = True
        Me.CB_Rename.My_Text = Nothing
        Me.CB_Rename.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Rename.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Rename.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Rename.Name = "CB_rename"
        Me.CB_Rename.Size = New System.Drawing.Size(52, 35)
        Me.CB_Rename.TabIndex = 38
        Me.CB_Rename.Text = "Rename"
        Me.CB_Rename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Rename.UseVisualStyleBackColor = True
        '
        'myDialog_Select_Group_Member
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(226, 292)
        Me.Controls.Add(Me.CB_Copy)
        Me.Controls.Add(Me.CB_Rename)
        Me.Controls.Add(Me.CB_Clear)
        Me.Controls.Add(Me.LB_Availble_DSCs)
        Me.Controls.Add(Me.MyLabel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "myDialog_Select_Group_Member"
        Me.TopMost = True
        Me.Controls.SetChildIndex(Me.MyLabel, 0)
        Me.Controls.SetChildIndex(Me.LB_Availble_DSCs, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear, 0)
        Me.Controls.SetChildIndex(Me.CB_Rename, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MyLabel As System.Windows.Forms.Label
    Friend WithEvents LB_Availble_DSCs As System.Windows.Forms.ListBox
    Friend WithEvents CB_Clear As LANREVIO.MyCheckBox_std
    Friend WithEvents CB_Copy As LANREVIO.MyCheckBox_std
    Friend WithEvents CB_Rename As LANREVIO.MyCheckBox_std
End Class
