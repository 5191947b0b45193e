<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_CopyPreset
    Inherits MyDialog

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
        Me.L_To = New System.Windows.Forms.Label()
        Me.PresetNrTo = New System.Windows.Forms.ComboBox()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_NewPresetName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_From = New System.Windows.Forms.Label()
        Me.L_From_Preset = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_To
        '
        Me.L_To.AutoSize = True
        Me.L_To.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_To.Location = New System.Drawing.Point(15, 70)
        Me.L_To.Name = "L_To"
        Me.L_To.Size = New System.Drawing.Size(21, 15)
        Me.L_To.TabIndex = 26
        Me.L_To.Text = "To"
        '
        'PresetNrTo
        '
        Me.PresetNrTo.DisplayMember = "1"
        Me.PresetNrTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PresetNrTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PresetNrTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PresetNrTo.FormattingEnabled = True
        Me.PresetNrTo.Items.AddRange(New Object() {"(select)"})
        Me.PresetNrTo.Location = New System.Drawing.Point(82, 67)
        Me.PresetNrTo.Name = "PresetNrTo"
        Me.PresetNrTo.Size = New System.Drawing.Size(154, 23)
        Me.PresetNrTo.TabIndex = 2
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(154, 146)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 5
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(48, 146)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 4
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label4.Location = New System.Drawing.Point(8, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "max 11 characters"
        '
        'TB_NewPresetName
        '
        Me.TB_NewPresetName.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_NewPresetName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_NewPresetName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_NewPresetName.Location = New System.Drawing.Point(107, 96)
        Me.TB_NewPresetName.Name = "TB_NewPresetName"
        Me.TB_NewPresetName.Size = New System.Drawing.Size(129, 16)
        Me.TB_NewPresetName.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 15)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Enter new Name"
        '
        'L_From
        '
        Me.L_From.AutoSize = True
        Me.L_From.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_From.Location = New System.Drawing.Point(15, 40)
        Me.L_From.Name = "L_From"
        Me.L_From.Size = New System.Drawing.Size(35, 15)
        Me.L_From.TabIndex = 26
        Me.L_From.Text = "From"
        '
        'L_From_Preset
        '
        Me.L_From_Preset.AutoSize = True
        Me.L_From_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_From_Preset.Location = New System.Drawing.Point(83, 40)
        Me.L_From_Preset.Name = "L_From_Preset"
        Me.L_From_Preset.Size = New System.Drawing.Size(71, 15)
        Me.L_From_Preset.TabIndex = 26
        Me.L_From_Preset.Text = "PresetName"
        '
        'myDialog_CopyPreset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(261, 190)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TB_NewPresetName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.PresetNrTo)
        Me.Controls.Add(Me.L_From_Preset)
        Me.Controls.Add(Me.L_From)
        Me.Controls.Add(Me.L_To)
        Me.Name = "myDialog_CopyPreset"
        Me.Controls.SetChildIndex(Me.L_To, 0)
        Me.Controls.SetChildIndex(Me.L_From, 0)
        Me.Controls.SetChildIndex(Me.L_From_Preset, 0)
        Me.Controls.SetChildIndex(Me.PresetNrTo, 0)
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TB_NewPresetName, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_To As System.Windows.Forms.Label
    Friend WithEvents PresetNrTo As System.Windows.Forms.ComboBox
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_NewPresetName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_From As System.Windows.Forms.Label
    Friend WithEvents L_From_Preset As System.Windows.Forms.Label
End Class
