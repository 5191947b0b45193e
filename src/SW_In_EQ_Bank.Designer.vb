<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SW_In_EQ_Bank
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
        ' PU_In_EQ_Bank
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        ClientSize = New Size(541, 206)
        My_Form_Header_Heigth = 19
        Name = "PU_In_EQ_Bank"
        Text = "In_EQ"
        ResumeLayout(False)
    End Sub

    Friend WithEvents ToolTip1 As ToolTip
End Class
