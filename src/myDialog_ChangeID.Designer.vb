<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_ChangeID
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
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.TB_ChangeID = New System.Windows.Forms.Label()
        Me.NUD_ID = New System.Windows.Forms.NumericUpDown()
        CType(Me.NUD_ID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(9, 92)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 2
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(115, 92)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 3
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'TB_ChangeID
        '
        Me.TB_ChangeID.AutoSize = True
        Me.TB_ChangeID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_ChangeID.Location = New System.Drawing.Point(6, 53)
        Me.TB_ChangeID.Name = "TB_ChangeID"
        Me.TB_ChangeID.Size = New System.Drawing.Size(88, 15)
        Me.TB_ChangeID.TabIndex = 29
        Me.TB_ChangeID.Text = "New ID [0-255]:"
        '
        'NUD_ID
        '
        Me.NUD_ID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.NUD_ID.Location = New System.Drawing.Point(100, 51)
        Me.NUD_ID.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NUD_ID.Name = "NUD_ID"
        Me.NUD_ID.Size = New System.Drawing.Size(51, 23)
        Me.NUD_ID.TabIndex = 31
        Me.NUD_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'myDialog_ChangeID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(225, 141)
        Me.Controls.Add(Me.NUD_ID)
        Me.Controls.Add(Me.TB_ChangeID)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Name = "myDialog_ChangeID"
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.TB_ChangeID, 0)
        Me.Controls.SetChildIndex(Me.NUD_ID, 0)
        CType(Me.NUD_ID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents TB_ChangeID As System.Windows.Forms.Label
    Friend WithEvents NUD_ID As System.Windows.Forms.NumericUpDown
End Class
