<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_RENBELIX_Info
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
        Me.L_Info = new System.Windows.Forms.Label()
        Me.SuspendLayout
        '
        'L_Info
        '
        Me.L_Info.AutoSize = true
        Me.L_Info.Font = New System.Drawing.Font("Consolas", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.L_Info.Location = New System.Drawing.Point(41, 75)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.Size = New System.Drawing.Size(49, 14)
        Me.L_Info.TabIndex = 27
        Me.L_Info.Text = "Label1"
        '
        'myDialog_RENBELIX_Info
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(306, 151)
        Me.Controls.Add(Me.L_Info)
        Me.Form_Header_Heigth = 24
        Me.Form_Header_Text = "RENBELIX Model Info"
        Me.Name = "myDialog_RENBELIX_Info"
        Me.Controls.SetChildIndex(Me.L_Info, 0)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents L_Info As Label
End Class
