<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_Info
    Inherits MyDialog

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        OK = New Button()
        TB_Info = New Label()
        Cancle = New Button()
        No = New Button()
        Yes = New Button()
        SuspendLayout()
        ' 
        ' OK
        ' 
        OK.DialogResult = DialogResult.OK
        OK.FlatAppearance.BorderColor = Color.Silver
        OK.FlatStyle = FlatStyle.Flat
        OK.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel)
        OK.Location = New Point(11, 217)
        OK.Name = "OK"
        OK.Size = New Size(126, 37)
        OK.TabIndex = 2
        OK.Text = "OK"
        OK.UseVisualStyleBackColor = True
        ' 
        ' TB_Info
        ' 
        TB_Info.AutoSize = True
        TB_Info.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel, CByte(0))
        TB_Info.Location = New Point(11, 37)
        TB_Info.Name = "TB_Info"
        TB_Info.Size = New Size(41, 15)
        TB_Info.TabIndex = 30
        TB_Info.Text = "Label1"
        ' 
        ' Cancle
        ' 
        Cancle.DialogResult = DialogResult.Cancel
        Cancle.FlatAppearance.BorderColor = Color.Silver
        Cancle.FlatStyle = FlatStyle.Flat
        Cancle.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel)
        Cancle.Location = New Point(184, 217)
        Cancle.Name = "Cancle"
        Cancle.Size = New Size(126, 37)
        Cancle.TabIndex = 31
        Cancle.Text = "Cancel"
        Cancle.UseVisualStyleBackColor = True
        ' 
        ' No
        ' 
        No.DialogResult = DialogResult.No
        No.FlatAppearance.BorderColor = Color.Silver
        No.FlatStyle = FlatStyle.Flat
        No.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel)
        No.Location = New Point(184, 174)
        No.Name = "No"
        No.Size = New Size(126, 37)
        No.TabIndex = 2
        No.Text = "No"
        No.UseVisualStyleBackColor = True
        ' 
        ' Yes
        ' 
        Yes.DialogResult = DialogResult.Yes
        Yes.FlatAppearance.BorderColor = Color.Silver
        Yes.FlatStyle = FlatStyle.Flat
        Yes.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel)
        Yes.Location = New Point(11, 174)
        Yes.Name = "Yes"
        Yes.Size = New Size(126, 37)
        Yes.TabIndex = 2
        Yes.Text = "Yes"
        Yes.UseVisualStyleBackColor = True
        ' 
        ' myDialog_Info
        ' 
        AutoScaleDimensions = New SizeF(8F, 19F)
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        ClientSize = New Size(322, 265)
        Controls.Add(Cancle)
        Controls.Add(TB_Info)
        Controls.Add(Yes)
        Controls.Add(No)
        Controls.Add(OK)
        Location = New Point(100, 100)
        Margin = New Padding(5, 4, 5, 4)
        Name = "myDialog_Info"
        StartPosition = FormStartPosition.Manual
        Controls.SetChildIndex(Me.OK, 0)
        Controls.SetChildIndex(Me.No, 0)
        Controls.SetChildIndex(Me.Yes, 0)
        Controls.SetChildIndex(Me.TB_Info, 0)
        Controls.SetChildIndex(Me.Cancle, 0)
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents OK As Button
    Friend WithEvents TB_Info As Label
    Friend WithEvents Cancle As Button
    Friend WithEvents No As Button
    Friend WithEvents Yes As Button
End Class
