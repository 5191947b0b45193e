<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class W_Group_Overview
    Inherits LANREVIO.MyForm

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
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_Store_Names = New LANREVIO.MyButton()
        Me.SuspendLayout()
        '
        'B_Store_Names
        '
        Me.B_Store_Names.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Store_Names.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Store_Names.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Store_Names.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Store_Names.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Store_Names.Location = New System.Drawing.Point(5, 30)
        Me.B_Store_Names.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.B_Store_Names.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Store_Names.My_Channel = Nothing
        Me.B_Store_Names.My_Check_PW = False
        Me.B_Store_Names.My_Delay_Percent = 0!
        Me.B_Store_Names.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Store_Names.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Store_Names.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Store_Names.My_Enabled = False
        Me.B_Store_Names.My_FilterAndEQ = Nothing
        Me.B_Store_Names.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Store_Names.My_InputEQ = Nothing
        Me.B_Store_Names.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Store_Names.My_Suppress_Wheel = True
        Me.B_Store_Names.My_Text = Nothing
        Me.B_Store_Names.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Store_Names.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Store_Names.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Store_Names.Name = "B_Store_Names"
        Me.B_Store_Names.Size = New System.Drawing.Size(91, 23)
        Me.B_Store_Names.TabIndex = 2
        Me.B_Store_Names.Text = "Store Names"
        Me.B_Store_Names.Use_Normal_Enabled = False
        Me.B_Store_Names.UseVisualStyleBackColor = False
        '
        'W_Group_Overview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(253, 198)
        Me.Controls.Add(Me.B_Store_Names)
        Me.My_Button_Pin_is_Visible = True
        Me.My_Form_Header_Heigth = 19
        Me.My_Form_Header_Text_Align = System.Drawing.ContentAlignment.MiddleLeft
        Me.Name = "W_Group_Overview"
        Me.Text = "Group Overview"
        Me.Controls.SetChildIndex(Me.B_Store_Names, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents B_Store_Names As MyButton
End Class
