<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_Password_Set_Change_Erase
    Inherits MyDialog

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
        Me.L_PW2 = New System.Windows.Forms.Label()
        Me.Password1 = New System.Windows.Forms.TextBox()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.L_PW1 = New System.Windows.Forms.Label()
        Me.HidePassword = New LANREVIO.MyCheckBox_cross()
        Me.SetChangePassword = New LANREVIO.MyRadioButton_cross()
        Me.ErasePassword = New LANREVIO.MyRadioButton_cross()
        Me.L_PW3 = New System.Windows.Forms.Label()
        Me.Password2 = New System.Windows.Forms.TextBox()
        Me.L_ID_Name = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_PW2
        '
        Me.L_PW2.AutoSize = True
        Me.L_PW2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_PW2.Location = New System.Drawing.Point(12, 107)
        Me.L_PW2.Name = "L_PW2"
        Me.L_PW2.Size = New System.Drawing.Size(60, 15)
        Me.L_PW2.TabIndex = 26
        Me.L_PW2.Text = "Password:"
        '
        'Password1
        '
        Me.Password1.BackColor = System.Drawing.Color.Gainsboro
        Me.Password1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Password1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Password1.Location = New System.Drawing.Point(123, 106)
        Me.Password1.Name = "Password1"
        Me.Password1.Size = New System.Drawing.Size(42, 16)
        Me.Password1.TabIndex = 1
        Me.Password1.Text = "0000"
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(148, 213)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 90
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(42, 213)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 80
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'L_PW1
        '
        Me.L_PW1.AutoSize = True
        Me.L_PW1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_PW1.Location = New System.Drawing.Point(12, 80)
        Me.L_PW1.Name = "L_PW1"
        Me.L_PW1.Size = New System.Drawing.Size(175, 15)
        Me.L_PW1.TabIndex = 26
        Me.L_PW1.Text = "Please enter 4 digits from 0 to 9:"
        '
        'HidePassword
        '
        Me.HidePassword.AutoSize = True
        Me.HidePassword.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HidePassword.Location = New System.Drawing.Point(185, 106)
        Me.HidePassword.Name = "HidePassword"
        Me.HidePassword.Size = New System.Drawing.Size(49, 19)
        Me.HidePassword.TabIndex = 3
        Me.HidePassword.Text = "hide"
        Me.HidePassword.UseVisualStyleBackColor = True
        '
        'SetChangePassword
        '
        Me.SetChangePassword.AutoSize = True
        Me.SetChangePassword.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.SetChangePassword.Location = New System.Drawing.Point(16, 160)
        Me.SetChangePassword.Name = "SetChangePassword"
        Me.SetChangePassword.Size = New System.Drawing.Size(64, 19)
        Me.SetChangePassword.TabIndex = 4
        Me.SetChangePassword.TabStop = True
        Me.SetChangePassword.Text = "change"
        Me.SetChangePassword.UseVisualStyleBackColor = True
        '
        'ErasePassword
        '
        Me.ErasePassword.AutoSize = True
        Me.ErasePassword.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ErasePassword.Location = New System.Drawing.Point(16, 185)
        Me.ErasePassword.Name = "ErasePassword"
        Me.ErasePassword.Size = New System.Drawing.Size(52, 19)
        Me.ErasePassword.TabIndex = 5
        Me.ErasePassword.TabStop = True
        Me.ErasePassword.Text = "erase"
        Me.ErasePassword.UseVisualStyleBackColor = True
        '
        'L_PW3
        '
        Me.L_PW3.AutoSize = True
        Me.L_PW3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_PW3.Location = New System.Drawing.Point(12, 135)
        Me.L_PW3.Name = "L_PW3"
        Me.L_PW3.Size = New System.Drawing.Size(87, 15)
        Me.L_PW3.TabIndex = 26
        Me.L_PW3.Text = "New Password:"
        '
        'Password2
        '
        Me.Password2.BackColor = System.Drawing.Color.Gainsboro
        Me.Password2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Password2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Password2.Location = New System.Drawing.Point(123, 134)
        Me.Password2.Name = "Password2"
        Me.Password2.Size = New System.Drawing.Size(42, 16)
        Me.Password2.TabIndex = 2
        Me.Password2.Text = "0000"
        '
        'L_ID_Name
        '
        Me.L_ID_Name.AutoSize = True
        Me.L_ID_Name.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.L_ID_Name.Location = New System.Drawing.Point(10, 38)
        Me.L_ID_Name.Name = "L_ID_Name"
        Me.L_ID_Name.Size = New System.Drawing.Size(49, 28)
        Me.L_ID_Name.TabIndex = 26
        Me.L_ID_Name.Text = "RENBELIX"
        '
        'myDialog_Password_Set_Change_Erase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(261, 262)
        Me.Controls.Add(Me.ErasePassword)
        Me.Controls.Add(Me.SetChangePassword)
        Me.Controls.Add(Me.HidePassword)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Password2)
        Me.Controls.Add(Me.Password1)
        Me.Controls.Add(Me.L_ID_Name)
        Me.Controls.Add(Me.L_PW1)
        Me.Controls.Add(Me.L_PW3)
        Me.Controls.Add(Me.L_PW2)
        Me.ForeColor = System.Drawing.Color.Gainsboro
        Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Name = "myDialog_Password_Set_Change_Erase"
        Me.TopMost = True
        Me.Controls.SetChildIndex(Me.L_PW2, 0)
        Me.Controls.SetChildIndex(Me.L_PW3, 0)
        Me.Controls.SetChildIndex(Me.L_PW1, 0)
        Me.Controls.SetChildIndex(Me.L_ID_Name, 0)
        Me.Controls.SetChildIndex(Me.Password1, 0)
        Me.Controls.SetChildIndex(Me.Password2, 0)
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.HidePassword, 0)
        Me.Controls.SetChildIndex(Me.SetChangePassword, 0)
        Me.Controls.SetChildIndex(Me.ErasePassword, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_PW2 As Label
    Friend WithEvents Password1 As TextBox
    Friend WithEvents Cancle As Button
    Friend WithEvents OK As Button
    Friend WithEvents L_PW1 As Label
    Friend WithEvents HidePassword As MyCheckBox_cross
    Friend WithEvents SetChangePassword As MyRadioButton_cross
    Friend WithEvents ErasePassword As MyRadioButton_cross
    Friend WithEvents L_PW3 As Label
    Friend WithEvents Password2 As TextBox
    Friend WithEvents L_ID_Name As Label
End Class
