<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class myDialog_ResetInCh
    Inherits MyDialog

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.Label1InCh = New System.Windows.Forms.Label()
        Me.InChNr = New System.Windows.Forms.ComboBox()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.Label2InCh = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1InCh
        '
        Me.Label1InCh.AutoSize = True
        Me.Label1InCh.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label1InCh.Location = New System.Drawing.Point(5, 39)
        Me.Label1InCh.Name = "Label1InCh"
        Me.Label1InCh.Size = New System.Drawing.Size(85, 15)
        Me.Label1InCh.TabIndex = 26
        Me.Label1InCh.Text = "Select Channel"
        '
        'InChNr
        '
        Me.InChNr.DisplayMember = "1"
        Me.InChNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.InChNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InChNr.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.InChNr.FormattingEnabled = True
        Me.InChNr.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.InChNr.Location = New System.Drawing.Point(111, 36)
        Me.InChNr.Name = "InChNr"
        Me.InChNr.Size = New System.Drawing.Size(104, 23)
        Me.InChNr.TabIndex = 1
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(149, 111)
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
        Me.OK.Location = New System.Drawing.Point(43, 111)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Label2InCh
        '
        Me.Label2InCh.AutoSize = True
        Me.Label2InCh.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label2InCh.Location = New System.Drawing.Point(5, 65)
        Me.Label2InCh.Name = "Label2InCh"
        Me.Label2InCh.Size = New System.Drawing.Size(179, 15)
        Me.Label2InCh.TabIndex = 26
        Me.Label2InCh.Text = "Selected channels will be muted."
        '
        'myDialog_ResetInCh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(261, 160)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.InChNr)
        Me.Controls.Add(Me.Label2InCh)
        Me.Controls.Add(Me.Label1InCh)
        Me.Name = "Dialog_ResetInCh"
        Me.Controls.SetChildIndex(Me.Label1InCh, 0)
        Me.Controls.SetChildIndex(Me.Label2InCh, 0)
        Me.Controls.SetChildIndex(Me.InChNr, 0)
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1InCh As Label
    Friend WithEvents InChNr As ComboBox
    Friend WithEvents Cancle As Button
    Friend WithEvents OK As Button
    Friend WithEvents Label2InCh As Label
End Class
