<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_Password_Group_Protect
    Inherits MyDialog

    'System.Windows.Forms.Form überschreibt die Dispose-Methode.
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
        Me.L_PW2 = New System.Windows.Forms.Label()
        Me.Password1 = New System.Windows.Forms.TextBox()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.L_PW1 = New System.Windows.Forms.Label()
        Me.ShowPassword = New MyCheckBox_cross()
        Me.CB_Start_with_last_Group_Control = New MyCheckBox_cross()
        Me.CB_disable_File_Open = New MyCheckBox_cross()
        Me.CB_disable_Store_Volumina = New MyCheckBox_cross()
        Me.CB_disable_Element_reposition = New MyCheckBox_cross()
        Me.SuspendLayout()
        '
        'L_PW2
        '
        Me.L_PW2.AutoSize = True
        Me.L_PW2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_PW2.Location = New System.Drawing.Point(12, 186)
        Me.L_PW2.Name = "L_PW2"
        Me.L_PW2.Size = New System.Drawing.Size(130, 15)
        Me.L_PW2.TabIndex = 26
        Me.L_PW2.Text = "Password (4 Digits: 0-9)"
        '
        'Password1
        '
        Me.Password1.BackColor = System.Drawing.Color.Gainsboro
        Me.Password1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Password1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Password1.Location = New System.Drawing.Point(148, 186)
        Me.Password1.Name = "Password1"
        Me.Password1.Size = New System.Drawing.Size(42, 16)
        Me.Password1.TabIndex = 2
        Me.Password1.Text = "0000"
        Me.Password1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(225, 220)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 4
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(119, 220)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'L_PW1
        '
        Me.L_PW1.AutoSize = True
        Me.L_PW1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_PW1.Location = New System.Drawing.Point(7, 43)
        Me.L_PW1.Name = "L_PW1"
        Me.L_PW1.Size = New System.Drawing.Size(127, 15)
        Me.L_PW1.TabIndex = 26
        Me.L_PW1.Text = "Select Protect Options:"
        '
        'ShowPassword
        '
        Me.ShowPassword.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ShowPassword.Location = New System.Drawing.Point(202, 185)
        Me.ShowPassword.Name = "ShowPassword"
        Me.ShowPassword.Size = New System.Drawing.Size(96, 15)
        Me.ShowPassword.TabIndex = 29
        Me.ShowPassword.Text = "hide"
        Me.ShowPassword.UseVisualStyleBackColor = True
        '
        'CB_Start_with_last_Group_Control
        '
        Me.CB_Start_with_last_Group_Control.Checked = True
        Me.CB_Start_with_last_Group_Control.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Start_with_last_Group_Control.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_Start_with_last_Group_Control.Location = New System.Drawing.Point(25, 69)
        Me.CB_Start_with_last_Group_Control.Name = "CB_Start_with_last_Group_Control"
        Me.CB_Start_with_last_Group_Control.Size = New System.Drawing.Size(286, 15)
        Me.CB_Start_with_last_Group_Control.TabIndex = 29
        Me.CB_Start_with_last_Group_Control.Text = "Start with last Group Control"
        Me.CB_Start_with_last_Group_Control.UseVisualStyleBackColor = True
        '
        'CB_disable_File_Open
        '
        Me.CB_disable_File_Open.Checked = True
        Me.CB_disable_File_Open.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_disable_File_Open.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_disable_File_Open.Location = New System.Drawing.Point(25, 94)
        Me.CB_disable_File_Open.Name = "CB_disable_File_Open"
        Me.CB_disable_File_Open.Size = New System.Drawing.Size(286, 15)
        Me.CB_disable_File_Open.TabIndex = 29
        Me.CB_disable_File_Open.Text = "disable File Open"
        Me.CB_disable_File_Open.UseVisualStyleBackColor = True
        '
        'CB_disable_Store_Volumina
        '
        Me.CB_disable_Store_Volumina.Checked = True
        Me.CB_disable_Store_Volumina.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_disable_Store_Volumina.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_disable_Store_Volumina.Location = New System.Drawing.Point(25, 119)
        Me.CB_disable_Store_Volumina.Name = "CB_disable_Store_Volumina"
        Me.CB_disable_Store_Volumina.Size = New System.Drawing.Size(300, 15)
        Me.CB_disable_Store_Volumina.TabIndex = 29
        Me.CB_disable_Store_Volumina.Text = "disable Store Volumina and Save Group Control"
        Me.CB_disable_Store_Volumina.UseVisualStyleBackColor = True
        '
        'CB_disable_Element_reposition
        '
        Me.CB_disable_Element_reposition.Checked = True
        Me.CB_disable_Element_reposition.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_disable_Element_reposition.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_disable_Element_reposition.Location = New System.Drawing.Point(25, 144)
        Me.CB_disable_Element_reposition.Name = "CB_disable_Element_reposition"
        Me.CB_disable_Element_reposition.Size = New System.Drawing.Size(286, 15)
        Me.CB_disable_Element_reposition.TabIndex = 29
        Me.CB_disable_Element_reposition.Text = "disable Element reposition"
        Me.CB_disable_Element_reposition.UseVisualStyleBackColor = True
        '
        'myDialog_Password_Group_Protect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(337, 269)
        Me.Controls.Add(Me.CB_disable_Element_reposition)
        Me.Controls.Add(Me.CB_disable_Store_Volumina)
        Me.Controls.Add(Me.CB_disable_File_Open)
        Me.Controls.Add(Me.CB_Start_with_last_Group_Control)
        Me.Controls.Add(Me.ShowPassword)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Password1)
        Me.Controls.Add(Me.L_PW1)
        Me.Controls.Add(Me.L_PW2)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Name = "myDialog_Password_Group_Protect"
        Me.TopMost = True
        Me.Controls.SetChildIndex(Me.L_PW2, 0)
        Me.Controls.SetChildIndex(Me.L_PW1, 0)
        Me.Controls.SetChildIndex(Me.Password1, 0)
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.ShowPassword, 0)
        Me.Controls.SetChildIndex(Me.CB_Start_with_last_Group_Control, 0)
        Me.Controls.SetChildIndex(Me.CB_disable_File_Open, 0)
        Me.Controls.SetChildIndex(Me.CB_disable_Store_Volumina, 0)
        Me.Controls.SetChildIndex(Me.CB_disable_Element_reposition, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_PW2 As Label
    Friend WithEvents Password1 As TextBox
    Friend WithEvents Cancle As Button
    Friend WithEvents OK As Button
    Friend WithEvents L_PW1 As Label
    Friend WithEvents ShowPassword As MyCheckBox_cross
    Friend WithEvents CB_Start_with_last_Group_Control As MyCheckBox_cross
    Friend WithEvents CB_disable_File_Open As MyCheckBox_cross
    Friend WithEvents CB_disable_Store_Volumina As MyCheckBox_cross
    Friend WithEvents CB_disable_Element_reposition As MyCheckBox_cross
End Class
