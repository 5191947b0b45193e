<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SW_Ch_HPF
    Inherits MyForm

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
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        SuspendLayout()
        ' 
        ' PU_Ch_HPF
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        ClientSize = New Size(125, 241)
        My_Form_Header_Heigth = 19
        My_Form_Header_Text_Align = ContentAlignment.MiddleLeft
        Name = "PU_Ch_HPF"
        Text = "Volume"
        ResumeLayout(False)
    End Sub

    Friend WithEvents ToolTip1 As ToolTip
End Class
