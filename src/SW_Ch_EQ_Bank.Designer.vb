<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SW_Ch_EQ_Bank
    Inherits MyForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PB_enhanced_View = New System.Windows.Forms.PictureBox()
        CType(Me.PB_enhanced_View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PB_enhanced_View
        '
        Me.PB_enhanced_View.Image = My.Resources.Arrow_Down
        Me.PB_enhanced_View.Location = New System.Drawing.Point(351, 4)
        Me.PB_enhanced_View.Name = "PB_enhanced_View"
        Me.PB_enhanced_View.Size = New System.Drawing.Size(17, 17)
        Me.PB_enhanced_View.TabIndex = 19
        Me.PB_enhanced_View.TabStop = False
        Me.PB_enhanced_View.Visible = False
        '
        'SW_Ch_EQ_Bank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(388, 197)
        Me.Controls.Add(Me.PB_enhanced_View)
        Me.My_Form_Header_Heigth = 19
        Me.Name = "PU_Ch_EQ_Bank"
        Me.Text = "Ch_EQ"
        Me.Controls.SetChildIndex(Me.PB_enhanced_View, 0)
        CType(Me.PB_enhanced_View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PB_enhanced_View As PictureBox
End Class
