<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class myDialog_ChangeLayerName
    Inherits MyDialog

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
        Me.Header = New System.Windows.Forms.Label()
        Me.TB_Name = New System.Windows.Forms.TextBox()
        Me.L_Label = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(100, 23)
        Me.Header.TabIndex = 0
        '
        'TB_Name
        '
        Me.TB_Name.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Name.Location = New System.Drawing.Point(91, 40)
        Me.TB_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_Name.MaxLength = 64
        Me.TB_Name.Name = "TB_Name"
        Me.TB_Name.Size = New System.Drawing.Size(202, 16)
        Me.TB_Name.TabIndex = 1
        '
        'L_Label
        '
        Me.L_Label.AutoSize = True
        Me.L_Label.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Label.ForeColor = System.Drawing.Color.Gainsboro
        Me.L_Label.Location = New System.Drawing.Point(13, 40)
        Me.L_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L_Label.Name = "L_Label"
        Me.L_Label.Size = New System.Drawing.Size(70, 15)
        Me.L_Label.TabIndex = 26
        Me.L_Label.Text = "Layer Name"
        '
        'myDialog_ChangeLayerName
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(311, 76)
        Me.Controls.Add(Me.TB_Name)
        Me.Controls.Add(Me.L_Label)
        Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "myDialog_ChangeLayerName"
        Me.Controls.SetChildIndex(Me.L_Label, 0)
        Me.Controls.SetChildIndex(Me.TB_Name, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Header As Windows.Forms.Label
    Friend WithEvents TB_Name As Windows.Forms.TextBox
    Friend WithEvents L_Label As Windows.Forms.Label
End Class
