<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class no_use_Dialog_CopySettings
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(no_use_Dialog_CopySettings))
        Me.Header = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_From = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB_To = New System.Windows.Forms.ComboBox()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.CB_Select = New System.Windows.Forms.ComboBox()
        Me.CloseB = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.AutoSize = True
        Me.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Header.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Header.ForeColor = System.Drawing.Color.White
        Me.Header.Location = New System.Drawing.Point(5, 5)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(94, 19)
        Me.Header.TabIndex = 26
        Me.Header.Text = "Copy Settings"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "From"
        '
        'CB_From
        '
        Me.CB_From.DisplayMember = "1"
        Me.CB_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_From.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_From.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_From.FormattingEnabled = True
        Me.CB_From.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.CB_From.Location = New System.Drawing.Point(148, 64)
        Me.CB_From.Name = "CB_From"
        Me.CB_From.Size = New System.Drawing.Size(83, 23)
        Me.CB_From.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "To"
        '
        'CB_To
        '
        Me.CB_To.DisplayMember = "1"
        Me.CB_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_To.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_To.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_To.FormattingEnabled = True
        Me.CB_To.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.CB_To.Location = New System.Drawing.Point(148, 93)
        Me.CB_To.Name = "CB_To"
        Me.CB_To.Size = New System.Drawing.Size(83, 23)
        Me.CB_To.TabIndex = 2
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(148, 129)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(101, 37)
        Me.Cancle.TabIndex = 4
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(41, 129)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(101, 37)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'CB_Select
        '
        Me.CB_Select.DisplayMember = "1"
        Me.CB_Select.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Select.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_Select.FormattingEnabled = True
        Me.CB_Select.Items.AddRange(New Object() {"Input", "Channel", "Input and Channel"})
        Me.CB_Select.Location = New System.Drawing.Point(80, 35)
        Me.CB_Select.Name = "CB_Select"
        Me.CB_Select.Size = New System.Drawing.Size(151, 23)
        Me.CB_Select.TabIndex = 1
        '
        'CloseB
        '
        Me.CloseB.BackColor = System.Drawing.Color.White
        Me.CloseB.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CloseB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Peru
        Me.CloseB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseB.Font = New System.Drawing.Font("Segoe UI Symbol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseB.Image = CType(resources.GetObject("CloseB.Image"), System.Drawing.Image)
        Me.CloseB.Location = New System.Drawing.Point(234, 30)
        Me.CloseB.Margin = New System.Windows.Forms.Padding(0)
        Me.CloseB.Name = "CloseB"
        Me.CloseB.Size = New System.Drawing.Size(25, 25)
        Me.CloseB.TabIndex = 3
        Me.CloseB.TabStop = False
        Me.CloseB.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(261, 30)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label3.Location = New System.Drawing.Point(12, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Select"
        '
        'Dialog_CopySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(261, 178)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.CB_To)
        Me.Controls.Add(Me.CB_Select)
        Me.Controls.Add(Me.CB_From)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.CloseB)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "Dialog_CopySettings"
        Me.Text = "Eingabe"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CloseB As Button
    Friend WithEvents Header As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents CB_From As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CB_To As ComboBox
    Friend WithEvents Cancle As Button
    Friend WithEvents OK As Button
    Friend WithEvents CB_Select As ComboBox
    Friend WithEvents Label3 As Label
End Class
