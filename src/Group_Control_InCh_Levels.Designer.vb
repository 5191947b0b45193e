<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Group_Control_InCh_Levels
    Inherits Group_Control_Base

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
        Me.T_Refresh = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'T_Refresh
        '
        Me.T_Refresh.Interval = 10
        '
        'Group_Control_InCh_Bargraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "Group_Control_InCh_Bargraph"
        Me.Size = New System.Drawing.Size(180, 405)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents T_Refresh As System.Windows.Forms.Timer
End Class
