<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Group_Control_Ch_Gain
    Inherits Group_Control_Base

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
        Me.TB_Gain = New LANREVIO.MyTrackBar()
        CType(Me.TB_Gain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB_Gain
        '
        Me.TB_Gain.My_Is_Mixer = False
        Me.TB_Gain.LargeChange = 1
        Me.TB_Gain.Location = New System.Drawing.Point(20, 53)
        Me.TB_Gain.Maximum = 150
        Me.TB_Gain.Minimum = -150
        Me.TB_Gain.Name = "TB_Gain"
        Me.TB_Gain.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TB_Gain.Size = New System.Drawing.Size(45, 268)
        Me.TB_Gain.TabIndex = 6
        Me.TB_Gain.TickFrequency = 30
        Me.TB_Gain.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Group_Control_Ch_Gain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TB_Gain)
        Me.Name = "Group_Control_Ch_Gain"
        Me.Size = New System.Drawing.Size(85, 359)
        CType(Me.TB_Gain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TB_Gain As MyTrackBar
End Class
