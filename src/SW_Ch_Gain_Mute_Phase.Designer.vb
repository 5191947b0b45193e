<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SW_Ch_Gain_Mute_Phase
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
        ' SW_Ch_Gain_Mute_Phase
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        ClientSize = New Size(69, 198)
        My_Button_Pin_is_Visible = True
        My_Form_Header_Heigth = 19
        My_Form_Header_Text_Align = ContentAlignment.MiddleLeft
        Name = "SW_Ch_Gain_Mute_Phase"
        Text = "Volume"
        ResumeLayout(False)
    End Sub

    Friend WithEvents ToolTip1 As ToolTip
End Class
