<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MyForm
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
        Me.components = New System.ComponentModel.Container()
        Me.B_Close = New LANREVIO.MyButton_focus()
        Me.B_TopMost = New LANREVIO.MyButton_focus()
        Me.B_Pin = New LANREVIO.MyButton_focus()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'B_Close
        '
        Me.B_Close.BackColor = System.Drawing.Color.Transparent
        Me.B_Close.FlatAppearance.BorderSize = 0
        Me.B_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Close.Image = My.Resources.Resources.New_Close_17_17_white
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(23, 23)
        Me.B_Close.TabStop = False
        Me.B_Close.UseVisualStyleBackColor = False
        '
        'B_TopMost
        '
        Me.B_TopMost.BackColor = System.Drawing.Color.Transparent
        Me.B_TopMost.FlatAppearance.BorderSize = 0
        Me.B_TopMost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_TopMost.Image = My.Resources.Resources.New_TopMost_Off_15x15
        Me.B_TopMost.Name = "B_TopMost"
        Me.B_TopMost.Size = New System.Drawing.Size(23, 23)
        Me.B_TopMost.TabStop = False
        Me.B_TopMost.UseVisualStyleBackColor = False
        Me.B_TopMost.Visible = False
        '
        'B_Pin
        '
        Me.B_Pin.BackColor = System.Drawing.Color.Transparent
        Me.B_Pin.FlatAppearance.BorderSize = 0
        Me.B_Pin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Pin.Image = My.Resources.Resources.PinnedUn_Transparent
        Me.B_Pin.Name = "B_Pin"
        Me.B_Pin.Size = New System.Drawing.Size(23, 23)
        Me.B_Pin.TabStop = False
        Me.B_Pin.UseVisualStyleBackColor = False
        Me.B_Pin.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'MyForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(244, 147)
        Me.Controls.Add(Me.B_Pin)
        Me.Controls.Add(Me.B_TopMost)
        Me.Controls.Add(Me.B_Close)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MyForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents B_Close As MyButton_focus
    Friend WithEvents B_TopMost As MyButton_focus
    Friend WithEvents B_Pin As MyButton_focus
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
