<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Routing
    Inherits System.Windows.Forms.UserControl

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
        components = New ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        CB_1 = New MyCheckBox()
        CB_3 = New MyCheckBox()
        CB_4 = New MyCheckBox()
        CB_2 = New MyCheckBox()
        ToolTip2 = New ToolTip(components)
        GB_Routing = New MyGroupBox()
        CB_5 = New MyCheckBox()
        CB_7 = New MyCheckBox()
        CB_8 = New MyCheckBox()
        CB_6 = New MyCheckBox()
        GB_Routing.SuspendLayout()
        SuspendLayout()
        ' 
        ' CB_1
        ' 
        CB_1.Appearance = Appearance.Button
        CB_1.AutoCheck = False
        CB_1.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_1.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_1.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_1.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_1.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_1.FlatStyle = FlatStyle.Flat
        CB_1.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_1.Location = New Point(0, 0)
        CB_1.My_Check_PW = False
        CB_1.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_1.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_1.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_1.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_1.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_1.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_1.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_1.My_Enabled = True
        CB_1.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_1.My_Text = "1"
        CB_1.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_1.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_1.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_1.Name = "CB_1"
        CB_1.Size = New Size(44, 25)
        CB_1.TabIndex = 1
        CB_1.TextAlign = ContentAlignment.MiddleCenter
        ToolTip1.SetToolTip(CB_1, "Input 1")
        CB_1.Use_Checked_for_Not_Cheched_BackColor = False
        CB_1.Use_Normal_Enabled = False
        CB_1.Use_Separator = False
        CB_1.UseVisualStyleBackColor = True
        ' 
        ' CB_3
        ' 
        CB_3.Appearance = Appearance.Button
        CB_3.AutoCheck = False
        CB_3.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_3.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_3.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_3.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_3.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_3.FlatStyle = FlatStyle.Flat
        CB_3.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_3.Location = New Point(0, 48)
        CB_3.My_Check_PW = False
        CB_3.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_3.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_3.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_3.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_3.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_3.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_3.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_3.My_Enabled = True
        CB_3.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_3.My_Text = "3"
        CB_3.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_3.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_3.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_3.Name = "CB_3"
        CB_3.Size = New Size(44, 25)
        CB_3.TabIndex = 3
        CB_3.TextAlign = ContentAlignment.MiddleCenter
        ToolTip1.SetToolTip(CB_3, "Input 3")
        CB_3.Use_Checked_for_Not_Cheched_BackColor = False
        CB_3.Use_Normal_Enabled = False
        CB_3.Use_Separator = False
        CB_3.UseVisualStyleBackColor = True
        ' 
        ' CB_4
        ' 
        CB_4.Appearance = Appearance.Button
        CB_4.AutoCheck = False
        CB_4.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_4.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_4.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_4.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_4.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_4.FlatStyle = FlatStyle.Flat
        CB_4.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_4.Location = New Point(0, 72)
        CB_4.My_Check_PW = False
        CB_4.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_4.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_4.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_4.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_4.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_4.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_4.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_4.My_Enabled = True
        CB_4.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_4.My_Text = "4"
        CB_4.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_4.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_4.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_4.Name = "CB_4"
        CB_4.Size = New Size(44, 25)
        CB_4.TabIndex = 4
        CB_4.TextAlign = ContentAlignment.MiddleCenter
        ToolTip1.SetToolTip(CB_4, "Input 4")
        CB_4.Use_Checked_for_Not_Cheched_BackColor = False
        CB_4.Use_Normal_Enabled = False
        CB_4.Use_Separator = False
        CB_4.UseVisualStyleBackColor = True
        ' 
        ' CB_2
        ' 
        CB_2.Appearance = Appearance.Button
        CB_2.AutoCheck = False
        CB_2.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_2.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_2.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_2.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_2.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_2.FlatStyle = FlatStyle.Flat
        CB_2.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_2.Location = New Point(0, 24)
        CB_2.My_Check_PW = False
        CB_2.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_2.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_2.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_2.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_2.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_2.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_2.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_2.My_Enabled = True
        CB_2.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_2.My_Text = "2"
        CB_2.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_2.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_2.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_2.Name = "CB_2"
        CB_2.Size = New Size(44, 25)
        CB_2.TabIndex = 2
        CB_2.TextAlign = ContentAlignment.MiddleCenter
        ToolTip1.SetToolTip(CB_2, "Input 2")
        CB_2.Use_Checked_for_Not_Cheched_BackColor = False
        CB_2.Use_Normal_Enabled = False
        CB_2.Use_Separator = False
        CB_2.UseVisualStyleBackColor = True
        ' 
        ' GB_Routing
        ' 
        GB_Routing.Controls.Add(CB_5)
        GB_Routing.Controls.Add(CB_7)
        GB_Routing.Controls.Add(CB_1)
        GB_Routing.Controls.Add(CB_3)
        GB_Routing.Controls.Add(CB_8)
        GB_Routing.Controls.Add(CB_4)
        GB_Routing.Controls.Add(CB_6)
        GB_Routing.Controls.Add(CB_2)
        GB_Routing.Location = New Point(0, 0)
        GB_Routing.My_Body_Color = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        GB_Routing.My_Border_Color = Color.Gainsboro
        GB_Routing.My_Border_Enable = False
        GB_Routing.My_Border_Size = 1
        GB_Routing.My_Header_Color = Color.FromArgb(CByte(70), CByte(70), CByte(70))
        GB_Routing.Name = "GB_Routing"
        GB_Routing.Size = New Size(44, 193)
        GB_Routing.TabIndex = 11
        GB_Routing.TabStop = False
        GB_Routing.Text = "GB_Type"
        ' 
        ' CB_5
        ' 
        CB_5.Appearance = Appearance.Button
        CB_5.AutoCheck = False
        CB_5.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_5.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_5.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_5.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_5.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_5.FlatStyle = FlatStyle.Flat
        CB_5.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_5.Location = New Point(0, 96)
        CB_5.My_Check_PW = False
        CB_5.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_5.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_5.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_5.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_5.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_5.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_5.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_5.My_Enabled = True
        CB_5.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_5.My_Text = "5"
        CB_5.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_5.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_5.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_5.Name = "CB_5"
        CB_5.Size = New Size(44, 25)
        CB_5.TabIndex = 1
        CB_5.TextAlign = ContentAlignment.MiddleCenter
        CB_5.Use_Checked_for_Not_Cheched_BackColor = False
        CB_5.Use_Normal_Enabled = False
        CB_5.Use_Separator = False
        CB_5.UseVisualStyleBackColor = True
        ' 
        ' CB_7
        ' 
        CB_7.Appearance = Appearance.Button
        CB_7.AutoCheck = False
        CB_7.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_7.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_7.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_7.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_7.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_7.FlatStyle = FlatStyle.Flat
        CB_7.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_7.Location = New Point(0, 144)
        CB_7.My_Check_PW = False
        CB_7.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_7.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_7.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_7.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_7.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_7.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_7.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_7.My_Enabled = True
        CB_7.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_7.My_Text = "7"
        CB_7.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_7.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_7.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_7.Name = "CB_7"
        CB_7.Size = New Size(44, 25)
        CB_7.TabIndex = 3
        CB_7.TextAlign = ContentAlignment.MiddleCenter
        CB_7.Use_Checked_for_Not_Cheched_BackColor = False
        CB_7.Use_Normal_Enabled = False
        CB_7.Use_Separator = False
        CB_7.UseVisualStyleBackColor = True
        ' 
        ' CB_8
        ' 
        CB_8.Appearance = Appearance.Button
        CB_8.AutoCheck = False
        CB_8.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_8.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_8.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_8.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_8.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_8.FlatStyle = FlatStyle.Flat
        CB_8.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_8.Location = New Point(0, 168)
        CB_8.My_Check_PW = False
        CB_8.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_8.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_8.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_8.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_8.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_8.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_8.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_8.My_Enabled = True
        CB_8.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_8.My_Text = "8"
        CB_8.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_8.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_8.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_8.Name = "CB_8"
        CB_8.Size = New Size(44, 25)
        CB_8.TabIndex = 4
        CB_8.TextAlign = ContentAlignment.MiddleCenter
        CB_8.Use_Checked_for_Not_Cheched_BackColor = False
        CB_8.Use_Normal_Enabled = False
        CB_8.Use_Separator = False
        CB_8.UseVisualStyleBackColor = True
        ' 
        ' CB_6
        ' 
        CB_6.Appearance = Appearance.Button
        CB_6.AutoCheck = False
        CB_6.BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_6.FlatAppearance.BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_6.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_6.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(54), CByte(54), CByte(54))
        CB_6.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(60), CByte(60), CByte(60))
        CB_6.FlatStyle = FlatStyle.Flat
        CB_6.ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_6.Location = New Point(0, 120)
        CB_6.My_Check_PW = False
        CB_6.My_Checked_BackColor = Color.FromArgb(CByte(59), CByte(59), CByte(59))
        CB_6.My_Checked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_6.My_Checked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_6.My_Disabled_Checked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_6.My_Disabled_Checked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_6.My_Disabled_Unchecked_BackColor = Color.FromArgb(CByte(37), CByte(37), CByte(37))
        CB_6.My_Disabled_Unchecked_ForeColor = Color.FromArgb(CByte(150), CByte(150), CByte(150))
        CB_6.My_Enabled = True
        CB_6.My_Style = MyCheckBox.eMyCheckBoxStyle.Standard
        CB_6.My_Text = "6"
        CB_6.My_UnChecked_BackColor = Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CB_6.My_UnChecked_BorderColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        CB_6.My_UnChecked_ForeColor = Color.FromArgb(CByte(220), CByte(220), CByte(220))
        CB_6.Name = "CB_6"
        CB_6.Size = New Size(44, 25)
        CB_6.TabIndex = 2
        CB_6.TextAlign = ContentAlignment.MiddleCenter
        CB_6.Use_Checked_for_Not_Cheched_BackColor = False
        CB_6.Use_Normal_Enabled = False
        CB_6.Use_Separator = False
        CB_6.UseVisualStyleBackColor = True
        ' 
        ' UserC_Routing
        ' 
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        Controls.Add(GB_Routing)
        Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Pixel)
        Name = "UserC_Routing"
        Size = New Size(52, 196)
        GB_Routing.ResumeLayout(False)
        ResumeLayout(False)
    End Sub
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents GB_Routing As MyGroupBox
    Friend WithEvents CB_5 As MyCheckBox
    Friend WithEvents CB_7 As MyCheckBox
    Friend WithEvents CB_1 As MyCheckBox
    Friend WithEvents CB_3 As MyCheckBox
    Friend WithEvents CB_8 As MyCheckBox
    Friend WithEvents CB_4 As MyCheckBox
    Friend WithEvents CB_6 As MyCheckBox
    Friend WithEvents CB_2 As MyCheckBox
End Class
