<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_RENBELIX_Preset_Access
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
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.GB_Preset_Access_User = New System.Windows.Forms.GroupBox()
        Me.RB_Preset_Access_User_denied = New MyRadioButton_cross()
        Me.RB_Preset_Access_User_allowed_from_Menu = New MyRadioButton_cross()
        Me.RB_Preset_Access_User_allowed_from_Root = New MyRadioButton_cross()
        Me.GB_Preset_Access_User.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(240, 143)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 18
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(134, 143)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 17
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'GB_Preset_Access_User
        '
        Me.GB_Preset_Access_User.Controls.Add(Me.RB_Preset_Access_User_denied)
        Me.GB_Preset_Access_User.Controls.Add(Me.RB_Preset_Access_User_allowed_from_Menu)
        Me.GB_Preset_Access_User.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GB_Preset_Access_User.Location = New System.Drawing.Point(9, 57)
        Me.GB_Preset_Access_User.Margin = New System.Windows.Forms.Padding(2)
        Me.GB_Preset_Access_User.Name = "GB_Preset_Access_User"
        Me.GB_Preset_Access_User.Padding = New System.Windows.Forms.Padding(2)
        Me.GB_Preset_Access_User.Size = New System.Drawing.Size(331, 74)
        Me.GB_Preset_Access_User.TabIndex = 37
        Me.GB_Preset_Access_User.TabStop = False
        Me.GB_Preset_Access_User.Text = "Access to preset during Password Protection"
        '
        'RB_Preset_Access_User_denied
        '
        Me.RB_Preset_Access_User_denied.Location = New System.Drawing.Point(12, 19)
        Me.RB_Preset_Access_User_denied.Margin = New System.Windows.Forms.Padding(2)
        Me.RB_Preset_Access_User_denied.Name = "RB_Preset_Access_User_denied"
        Me.RB_Preset_Access_User_denied.Size = New System.Drawing.Size(248, 20)
        Me.RB_Preset_Access_User_denied.TabIndex = 37
        Me.RB_Preset_Access_User_denied.TabStop = True
        Me.RB_Preset_Access_User_denied.Text = "denied"
        Me.RB_Preset_Access_User_denied.UseVisualStyleBackColor = True
        '
        'RB_Preset_Access_User_allowed_from_Menu
        '
        Me.RB_Preset_Access_User_allowed_from_Menu.AutoSize = True
        Me.RB_Preset_Access_User_allowed_from_Menu.Location = New System.Drawing.Point(12, 43)
        Me.RB_Preset_Access_User_allowed_from_Menu.Margin = New System.Windows.Forms.Padding(2)
        Me.RB_Preset_Access_User_allowed_from_Menu.Name = "RB_Preset_Access_User_allowed_from_Menu"
        Me.RB_Preset_Access_User_allowed_from_Menu.Size = New System.Drawing.Size(66, 19)
        Me.RB_Preset_Access_User_allowed_from_Menu.TabIndex = 37
        Me.RB_Preset_Access_User_allowed_from_Menu.TabStop = True
        Me.RB_Preset_Access_User_allowed_from_Menu.Text = "allowed"
        Me.RB_Preset_Access_User_allowed_from_Menu.UseVisualStyleBackColor = True
        '
        'RB_Preset_Access_User_allowed_from_Root
        '
        Me.RB_Preset_Access_User_allowed_from_Root.Location = New System.Drawing.Point(9, 151)
        Me.RB_Preset_Access_User_allowed_from_Root.Margin = New System.Windows.Forms.Padding(2)
        Me.RB_Preset_Access_User_allowed_from_Root.Name = "RB_Preset_Access_User_allowed_from_Root"
        Me.RB_Preset_Access_User_allowed_from_Root.Size = New System.Drawing.Size(248, 20)
        Me.RB_Preset_Access_User_allowed_from_Root.TabIndex = 37
        Me.RB_Preset_Access_User_allowed_from_Root.TabStop = True
        Me.RB_Preset_Access_User_allowed_from_Root.Text = "Preset select from Root Menu"
        Me.RB_Preset_Access_User_allowed_from_Root.UseVisualStyleBackColor = True
        Me.RB_Preset_Access_User_allowed_from_Root.Visible = False
        '
        'myDialog_RENBELIX_Preset_Access
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(349, 192)
        Me.Controls.Add(Me.GB_Preset_Access_User)
        Me.Controls.Add(Me.RB_Preset_Access_User_allowed_from_Root)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Name = "myDialog_RENBELIX_Preset_Access"
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.RB_Preset_Access_User_allowed_from_Root, 0)
        Me.Controls.SetChildIndex(Me.GB_Preset_Access_User, 0)
        Me.GB_Preset_Access_User.ResumeLayout(False)
        Me.GB_Preset_Access_User.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents GB_Preset_Access_User As System.Windows.Forms.GroupBox
    Friend WithEvents RB_Preset_Access_User_allowed_from_Root As MyRadioButton_cross
    Friend WithEvents RB_Preset_Access_User_denied As MyRadioButton_cross
    Friend WithEvents RB_Preset_Access_User_allowed_from_Menu As MyRadioButton_cross
End Class
