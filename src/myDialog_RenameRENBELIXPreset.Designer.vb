<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class myDialog_RenameRENBELIXPreset
   Inherits MyDialog

   'Dialog überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

   'Wird vom Windows Form-Designer benötigt.
   Private components As System.ComponentModel.IContainer

   'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
   'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
   'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
   <System.Diagnostics.DebuggerStepThrough()>
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Me.Header = New System.Windows.Forms.Label()
      Me.Cancle = New System.Windows.Forms.Button()
      Me.OK = New System.Windows.Forms.Button()
      Me.NewPresetName = New System.Windows.Forms.TextBox()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.SuspendLayout()
      '
      'Header
      '
      Me.Header.Location = New System.Drawing.Point(0, 0)
      Me.Header.Name = "Header"
      Me.Header.Size = New System.Drawing.Size(100, 23)
      Me.Header.TabIndex = 0
      '
      'Cancle
      '
      Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
      Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
      Me.Cancle.Location = New System.Drawing.Point(175, 90)
      Me.Cancle.Name = "Cancle"
      Me.Cancle.Size = New System.Drawing.Size(100, 37)
      Me.Cancle.TabIndex = 4
      Me.Cancle.Text = "Cancel"
      Me.Cancle.UseVisualStyleBackColor = True
      '
      'OK
      '
      Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
      Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
      Me.OK.Location = New System.Drawing.Point(69, 90)
      Me.OK.Name = "OK"
      Me.OK.Size = New System.Drawing.Size(100, 37)
      Me.OK.TabIndex = 3
      Me.OK.Text = "OK"
      Me.OK.UseVisualStyleBackColor = True
      '
      'NewPresetName
      '
      Me.NewPresetName.BackColor = System.Drawing.Color.Gainsboro
      Me.NewPresetName.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.NewPresetName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
      Me.NewPresetName.Location = New System.Drawing.Point(123, 58)
      Me.NewPresetName.Name = "NewPresetName"
      Me.NewPresetName.Size = New System.Drawing.Size(152, 16)
      Me.NewPresetName.TabIndex = 2
      Me.ToolTip1.SetToolTip(Me.NewPresetName, "max 11 characters")
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
      Me.Label2.Location = New System.Drawing.Point(6, 59)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(69, 15)
      Me.Label2.TabIndex = 26
      Me.Label2.Text = "Enter Name"
      '
      'myDialog_RenameRENBELIXPreset
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
      Me.BackColor = System.Drawing.Color.White
      Me.ClientSize = New System.Drawing.Size(289, 140)
      Me.Controls.Add(Me.Cancle)
      Me.Controls.Add(Me.OK)
      Me.Controls.Add(Me.NewPresetName)
      Me.Controls.Add(Me.Label2)
      Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.Name = "myDialog_RenameRENBELIXPreset"
      Me.Controls.SetChildIndex(Me.Label2, 0)
      Me.Controls.SetChildIndex(Me.NewPresetName, 0)
      Me.Controls.SetChildIndex(Me.OK, 0)
      Me.Controls.SetChildIndex(Me.Cancle, 0)
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents Header As Label
   Friend WithEvents Cancle As Button
   Friend WithEvents OK As Button
   Friend WithEvents NewPresetName As TextBox
   Friend WithEvents Label2 As Label
   Friend WithEvents ToolTip1 As ToolTip
End Class
