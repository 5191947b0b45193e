<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class W_Group_Overview_Graph
    Inherits MyForm

    'System.Windows.Forms.Form überschreibt die Dispose-Methode.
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.UC_Group_Overview_Graph = New LANREVIO.UserC_Graph()
        Me.SuspendLayout()
        '
        'UC_Group_Overview_Graph
        '
        Me.UC_Group_Overview_Graph.BackColor = System.Drawing.Color.FromArgb(CType(CType(30,Byte),Integer), CType(CType(30,Byte),Integer), CType(CType(30,Byte),Integer))
        Me.UC_Group_Overview_Graph.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.UC_Group_Overview_Graph.Location = New System.Drawing.Point(12, 25)
        Me.UC_Group_Overview_Graph.Name = "UC_Group_Overview_Graph"
        Me.UC_Group_Overview_Graph.Size = New System.Drawing.Size(868, 622)
        Me.UC_Group_Overview_Graph.TabIndex = 77
        Me.UC_Group_Overview_Graph.TabStop = false
        '
        'W_Group_Overview_Graph
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(892, 659)
        Me.Controls.Add(Me.UC_Group_Overview_Graph)
        Me.My_Button_Close_is_Visible = true
        Me.My_Form_Header_Color = System.Drawing.Color.Firebrick
        Me.My_Form_Header_Heigth = 19
        Me.My_Form_Header_Text = "Group Overview - Graph"
        Me.My_Form_Header_Text_Align = System.Drawing.ContentAlignment.MiddleCenter
        Me.Name = "W_Group_Overview_Graph"
        Me.Text = "Group Overview - Graph"
        Me.Controls.SetChildIndex(Me.UC_Group_Overview_Graph, 0)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents UC_Group_Overview_Graph As UserC_Graph
End Class
