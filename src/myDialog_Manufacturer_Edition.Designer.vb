<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_Manufacturer_Edition
    Inherits LANREVIO.MyDialog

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
        Me.L_CipherText = New System.Windows.Forms.Label()
        Me.TB_CipherText = New System.Windows.Forms.TextBox()
        Me.L_Key_from_MELRILIO = New System.Windows.Forms.Label()
        Me.TB_Key_from_MELRILIO = New System.Windows.Forms.TextBox()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_CipherText
        '
        Me.L_CipherText.AutoSize = True
        Me.L_CipherText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_CipherText.Location = New System.Drawing.Point(12, 40)
        Me.L_CipherText.Name = "L_CipherText"
        Me.L_CipherText.Size = New System.Drawing.Size(260, 15)
        Me.L_CipherText.TabIndex = 26
        Me.L_CipherText.Text = "Send this request code to MELRILIO:"
        '
        'TB_CipherText
        '
        Me.TB_CipherText.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_CipherText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_CipherText.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_CipherText.Location = New System.Drawing.Point(15, 60)
        Me.TB_CipherText.Name = "TB_CipherText"
        Me.TB_CipherText.ReadOnly = True
        Me.TB_CipherText.Size = New System.Drawing.Size(470, 16)
        Me.TB_CipherText.TabIndex = 1
        '
        'L_Key_from_MELRILIO
        '
        Me.L_Key_from_MELRILIO.AutoSize = True
        Me.L_Key_from_MELRILIO.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Key_from_MELRILIO.Location = New System.Drawing.Point(12, 90)
        Me.L_Key_from_MELRILIO.Name = "L_Key_from_MELRILIO"
        Me.L_Key_from_MELRILIO.Size = New System.Drawing.Size(200, 15)
        Me.L_Key_from_MELRILIO.TabIndex = 27
        Me.L_Key_from_MELRILIO.Text = "Enter the key from MELRILIO:"
        '
        'TB_Key_from_MELRILIO
        '
        Me.TB_Key_from_MELRILIO.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Key_from_MELRILIO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Key_from_MELRILIO.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Key_from_MELRILIO.Location = New System.Drawing.Point(15, 110)
        Me.TB_Key_from_MELRILIO.Name = "TB_Key_from_MELRILIO"
        Me.TB_Key_from_MELRILIO.Size = New System.Drawing.Size(470, 16)
        Me.TB_Key_from_MELRILIO.TabIndex = 2
        '
        'OK
        '
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(279, 145)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(385, 145)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 4
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'myDialog_Manufacturer_Edition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(500, 195)
        Me.Controls.Add(Me.L_CipherText)
        Me.Controls.Add(Me.TB_CipherText)
        Me.Controls.Add(Me.L_Key_from_MELRILIO)
        Me.Controls.Add(Me.TB_Key_from_MELRILIO)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Cancle)
        Me.ForeColor = System.Drawing.Color.Gainsboro
        Me.Name = "myDialog_Manufacturer_Edition"
        Me.TopMost = True
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.TB_Key_from_MELRILIO, 0)
        Me.Controls.SetChildIndex(Me.L_Key_from_MELRILIO, 0)
        Me.Controls.SetChildIndex(Me.TB_CipherText, 0)
        Me.Controls.SetChildIndex(Me.L_CipherText, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_CipherText As Label
    Friend WithEvents TB_CipherText As TextBox
    Friend WithEvents L_Key_from_MELRILIO As Label
    Friend WithEvents TB_Key_from_MELRILIO As TextBox
    Friend WithEvents OK As Button
    Friend WithEvents Cancle As Button
End Class
