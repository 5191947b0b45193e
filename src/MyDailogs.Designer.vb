<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MyDialog
    Inherits System.Windows.Forms.Form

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
        Me.B_Close = New LANREVIO.MyButton_focus()
        Me.SuspendLayout()
        '
        'B_Close
        '
        Me.B_Close.BackColor = System.Drawing.Color.Transparent
        Me.B_Close.FlatAppearance.BorderSize = 0
        Me.B_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Close.Image = My.Resources.Resources.New_Close_17_17_white
        Me.B_Close.Location = New System.Drawing.Point(209, 2)
        Me.B_Close.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(24, 24)
        Me.B_Close.TabIndex = 27
        Me.B_Close.TabStop = False
        Me.B_Close.UseVisualStyleBackColor = False
        '
        'MyDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(244, 147)
        Me.Controls.Add(Me.B_Close)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MyDialog"
        Me.Text = "Eingabe"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents B_Close As MyButton_focus
End Class
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class myDialog_CopyInCh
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.InChNrFrom = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.InChNrTo = New System.Windows.Forms.ComboBox()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label1.Location = New System.Drawing.Point(5, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "From"
        '
        'InChNrFrom
        '
        Me.InChNrFrom.DisplayMember = "1"
        Me.InChNrFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.InChNrFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InChNrFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.InChNrFrom.FormattingEnabled = True
        Me.InChNrFrom.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.InChNrFrom.Location = New System.Drawing.Point(128, 35)
        Me.InChNrFrom.Name = "InChNrFrom"
        Me.InChNrFrom.Size = New System.Drawing.Size(55, 23)
        Me.InChNrFrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label2.Location = New System.Drawing.Point(5, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "To"
        '
        'InChNrTo
        '
        Me.InChNrTo.DisplayMember = "1"
        Me.InChNrTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.InChNrTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InChNrTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.InChNrTo.FormattingEnabled = True
        Me.InChNrTo.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.InChNrTo.Location = New System.Drawing.Point(128, 68)
        Me.InChNrTo.Name = "InChNrTo"
        Me.InChNrTo.Size = New System.Drawing.Size(55, 23)
        Me.InChNrTo.TabIndex = 2
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(148, 111)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(101, 37)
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
        Me.OK.Location = New System.Drawing.Point(41, 111)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(101, 37)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'myDialog_CopyInCh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(261, 160)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.InChNrTo)
        Me.Controls.Add(Me.InChNrFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "Dialog_CopyInCh"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.InChNrFrom, 0)
        Me.Controls.SetChildIndex(Me.InChNrTo, 0)
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents InChNrFrom As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents InChNrTo As ComboBox
    Friend WithEvents Cancle As Button
    Friend WithEvents OK As Button
End Class
