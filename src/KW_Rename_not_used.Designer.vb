<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KW_Rename_not_used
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
        B_Reset_All = New MyLabel_PU_Kontext()
        B_Reset_Name = New MyLabel_PU_Kontext()
        B_Rename = New MyLabel_PU_Kontext()
        SuspendLayout()
        ' 
        ' B_Reset_All
        ' 
        B_Reset_All.BackColor = Color.White
        B_Reset_All.My_BorderColor = Color.Gray
        B_Reset_All.FlatStyle = FlatStyle.Flat
        B_Reset_All.Location = New Point(2, 46)
        B_Reset_All.My_Text = Nothing
        B_Reset_All.Name = "B_Reset_All"
        B_Reset_All.Size = New Size(90, 22)
        B_Reset_All.TabIndex = 6
        B_Reset_All.Text = "Reset All"
        B_Reset_All.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' B_Reset_Name
        ' 
        B_Reset_Name.BackColor = Color.White
        B_Reset_Name.My_BorderColor = Color.Gray
        B_Reset_Name.FlatStyle = FlatStyle.Flat
        B_Reset_Name.Location = New Point(2, 24)
        B_Reset_Name.My_Text = Nothing
        B_Reset_Name.Name = "B_Reset_Name"
        B_Reset_Name.Size = New Size(90, 22)
        B_Reset_Name.TabIndex = 6
        B_Reset_Name.Text = "Reset Name"
        B_Reset_Name.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' B_Rename
        ' 
        B_Rename.BackColor = Color.White
        B_Rename.My_BorderColor = Color.Gray
        B_Rename.FlatStyle = FlatStyle.Flat
        B_Rename.Location = New Point(2, 2)
        B_Rename.My_Text = Nothing
        B_Rename.Name = "B_Rename"
        B_Rename.Size = New Size(90, 22)
        B_Rename.TabIndex = 6
        B_Rename.Text = "Rename"
        B_Rename.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' PU_Rename
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        ClientSize = New Size(91, 70)
        Controls.Add(B_Reset_All)
        Controls.Add(B_Reset_Name)
        Controls.Add(B_Rename)
        Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel)
        FormBorderStyle = FormBorderStyle.None
        Name = "PU_Rename"
        Text = "Volume"
        TopMost = True
        ResumeLayout(False)
    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents B_Rename As MyLabel_PU_Kontext
    Friend WithEvents B_Reset_Name As MyLabel_PU_Kontext
    Friend WithEvents B_Reset_All As MyLabel_PU_Kontext
End Class
