<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KW_Kontext
    Inherits MyForm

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
        Me.CB_Clear_B = New LANREVIO.MyCheckBox()
        Me.CB_Clear_C = New LANREVIO.MyCheckBox()
        Me.CB_Clear_D = New LANREVIO.MyCheckBox()
        Me.CB_Clear_A = New LANREVIO.MyCheckBox()
        Me.CB_Copy_B = New LANREVIO.MyCheckBox()
        Me.CB_Copy_C = New LANREVIO.MyCheckBox()
        Me.CB_Copy_D = New LANREVIO.MyCheckBox()
        Me.CB_Copy_A = New LANREVIO.MyCheckBox()
        Me.B_Clear_Channel = New LANREVIO.MyLabel_PU_Kontext()
        Me.B_Clear_All_Settings = New LANREVIO.MyLabel_PU_Kontext()
        Me.B_Copy_IoC = New LANREVIO.MyLabel_PU_Kontext()
        Me.B_Copy_Unit = New LANREVIO.MyLabel_PU_Kontext()
        Me.B_Clear_Unit = New LANREVIO.MyLabel_PU_Kontext()
        Me.CB_Clear_F = New LANREVIO.MyCheckBox()
        Me.CB_Clear_G = New LANREVIO.MyCheckBox()
        Me.CB_Clear_H = New LANREVIO.MyCheckBox()
        Me.CB_Clear_E = New LANREVIO.MyCheckBox()
        Me.CB_Copy_F = New LANREVIO.MyCheckBox()
        Me.CB_Copy_G = New LANREVIO.MyCheckBox()
        Me.CB_Copy_H = New LANREVIO.MyCheckBox()
        Me.CB_Copy_E = New LANREVIO.MyCheckBox()
        Me.SuspendLayout()
        '
        'CB_Clear_B
        '
        Me.CB_Clear_B.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_B.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_B.Location = New System.Drawing.Point(120, 15)
        Me.CB_Clear_B.My_Check_PW = False
        Me.CB_Clear_B.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_B.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_B.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_B.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_B.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_B.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_B.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_B.My_Enabled = True
        Me.CB_Clear_B.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_B.My_Text = "B"
        Me.CB_Clear_B.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_B.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_B.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_B.Name = "CB_Clear_B"
        Me.CB_Clear_B.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_B.TabIndex = 9
        Me.CB_Clear_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_B.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_B.Use_Normal_Enabled = True
        Me.CB_Clear_B.Use_Separator = False
        Me.CB_Clear_B.UseVisualStyleBackColor = False
        '
        'CB_Clear_C
        '
        Me.CB_Clear_C.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_C.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_C.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_C.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_C.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_C.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_C.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_C.Location = New System.Drawing.Point(142, 15)
        Me.CB_Clear_C.My_Check_PW = False
        Me.CB_Clear_C.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_C.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_C.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_C.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_C.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_C.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_C.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_C.My_Enabled = True
        Me.CB_Clear_C.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_C.My_Text = "C"
        Me.CB_Clear_C.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_C.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_C.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_C.Name = "CB_Clear_C"
        Me.CB_Clear_C.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_C.TabIndex = 10
        Me.CB_Clear_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_C.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_C.Use_Normal_Enabled = True
        Me.CB_Clear_C.Use_Separator = False
        Me.CB_Clear_C.UseVisualStyleBackColor = False
        '
        'CB_Clear_D
        '
        Me.CB_Clear_D.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_D.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_D.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_D.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_D.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_D.Location = New System.Drawing.Point(164, 15)
        Me.CB_Clear_D.My_Check_PW = False
        Me.CB_Clear_D.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_D.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_D.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_D.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_D.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_D.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_D.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_D.My_Enabled = True
        Me.CB_Clear_D.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_D.My_Text = "D"
        Me.CB_Clear_D.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_D.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_D.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_D.Name = "CB_Clear_D"
        Me.CB_Clear_D.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_D.TabIndex = 7
        Me.CB_Clear_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_D.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_D.Use_Normal_Enabled = True
        Me.CB_Clear_D.Use_Separator = False
        Me.CB_Clear_D.UseVisualStyleBackColor = False
        '
        'CB_Clear_A
        '
        Me.CB_Clear_A.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_A.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_A.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_A.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_A.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_A.Location = New System.Drawing.Point(98, 15)
        Me.CB_Clear_A.My_Check_PW = False
        Me.CB_Clear_A.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_A.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_A.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_A.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_A.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_A.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_A.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_A.My_Enabled = True
        Me.CB_Clear_A.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_A.My_Text = "A"
        Me.CB_Clear_A.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_A.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_A.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_A.Name = "CB_Clear_A"
        Me.CB_Clear_A.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_A.TabIndex = 8
        Me.CB_Clear_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_A.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_A.Use_Normal_Enabled = True
        Me.CB_Clear_A.Use_Separator = False
        Me.CB_Clear_A.UseVisualStyleBackColor = False
        '
        'CB_Copy_B
        '
        Me.CB_Copy_B.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_B.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_B.Location = New System.Drawing.Point(120, 62)
        Me.CB_Copy_B.My_Check_PW = False
        Me.CB_Copy_B.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_B.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_B.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_B.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_B.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_B.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_B.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_B.My_Enabled = True
        Me.CB_Copy_B.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_B.My_Text = "B"
        Me.CB_Copy_B.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_B.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_B.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_B.Name = "CB_Copy_B"
        Me.CB_Copy_B.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_B.TabIndex = 5
        Me.CB_Copy_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_B.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_B.Use_Normal_Enabled = True
        Me.CB_Copy_B.Use_Separator = False
        Me.CB_Copy_B.UseVisualStyleBackColor = False
        '
        'CB_Copy_C
        '
        Me.CB_Copy_C.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_C.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_C.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_C.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_C.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_C.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_C.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_C.Location = New System.Drawing.Point(142, 62)
        Me.CB_Copy_C.My_Check_PW = False
        Me.CB_Copy_C.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_C.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_C.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_C.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_C.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_C.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_C.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_C.My_Enabled = True
        Me.CB_Copy_C.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_C.My_Text = "C"
        Me.CB_Copy_C.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_C.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_C.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_C.Name = "CB_Copy_C"
        Me.CB_Copy_C.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_C.TabIndex = 5
        Me.CB_Copy_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_C.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_C.Use_Normal_Enabled = True
        Me.CB_Copy_C.Use_Separator = False
        Me.CB_Copy_C.UseVisualStyleBackColor = False
        '
        'CB_Copy_D
        '
        Me.CB_Copy_D.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_D.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_D.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_D.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_D.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_D.Location = New System.Drawing.Point(164, 62)
        Me.CB_Copy_D.My_Check_PW = False
        Me.CB_Copy_D.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_D.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_D.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_D.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_D.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_D.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_D.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_D.My_Enabled = True
        Me.CB_Copy_D.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_D.My_Text = "D"
        Me.CB_Copy_D.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_D.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_D.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_D.Name = "CB_Copy_D"
        Me.CB_Copy_D.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_D.TabIndex = 5
        Me.CB_Copy_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_D.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_D.Use_Normal_Enabled = True
        Me.CB_Copy_D.Use_Separator = False
        Me.CB_Copy_D.UseVisualStyleBackColor = False
        '
        'CB_Copy_A
        '
        Me.CB_Copy_A.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_A.Enabled = False
        Me.CB_Copy_A.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_A.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_A.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_A.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_A.Location = New System.Drawing.Point(98, 62)
        Me.CB_Copy_A.My_Check_PW = False
        Me.CB_Copy_A.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_A.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_A.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_A.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_A.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_A.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_A.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_A.My_Enabled = True
        Me.CB_Copy_A.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_A.My_Text = "A"
        Me.CB_Copy_A.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_A.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_A.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_A.Name = "CB_Copy_A"
        Me.CB_Copy_A.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_A.TabIndex = 5
        Me.CB_Copy_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_A.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_A.Use_Normal_Enabled = True
        Me.CB_Copy_A.Use_Separator = False
        Me.CB_Copy_A.UseVisualStyleBackColor = False
        '
        'B_Clear_Channel
        '
        Me.B_Clear_Channel.BackColor = System.Drawing.Color.White
        Me.B_Clear_Channel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Clear_Channel.Location = New System.Drawing.Point(2, 24)
        Me.B_Clear_Channel.My_BorderColor = System.Drawing.Color.Gray
        Me.B_Clear_Channel.My_Text = Nothing
        Me.B_Clear_Channel.Name = "B_Clear_Channel"
        Me.B_Clear_Channel.Size = New System.Drawing.Size(90, 22)
        Me.B_Clear_Channel.TabIndex = 6
        Me.B_Clear_Channel.Text = "Clear Channel"
        Me.B_Clear_Channel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Clear_All_Settings
        '
        Me.B_Clear_All_Settings.BackColor = System.Drawing.Color.White
        Me.B_Clear_All_Settings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Clear_All_Settings.Location = New System.Drawing.Point(2, 96)
        Me.B_Clear_All_Settings.My_BorderColor = System.Drawing.Color.Gray
        Me.B_Clear_All_Settings.My_Text = Nothing
        Me.B_Clear_All_Settings.Name = "B_Clear_All_Settings"
        Me.B_Clear_All_Settings.Size = New System.Drawing.Size(108, 22)
        Me.B_Clear_All_Settings.TabIndex = 6
        Me.B_Clear_All_Settings.Text = "Clear all Settings"
        Me.B_Clear_All_Settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Copy_IoC
        '
        Me.B_Copy_IoC.BackColor = System.Drawing.Color.White
        Me.B_Copy_IoC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Copy_IoC.Location = New System.Drawing.Point(2, 71)
        Me.B_Copy_IoC.My_BorderColor = System.Drawing.Color.Gray
        Me.B_Copy_IoC.My_Text = Nothing
        Me.B_Copy_IoC.Name = "B_Copy_IoC"
        Me.B_Copy_IoC.Size = New System.Drawing.Size(90, 22)
        Me.B_Copy_IoC.TabIndex = 6
        Me.B_Copy_IoC.Text = "Copy Channel"
        Me.B_Copy_IoC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Copy_Unit
        '
        Me.B_Copy_Unit.BackColor = System.Drawing.Color.White
        Me.B_Copy_Unit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Copy_Unit.Location = New System.Drawing.Point(2, 49)
        Me.B_Copy_Unit.My_BorderColor = System.Drawing.Color.Gray
        Me.B_Copy_Unit.My_Text = Nothing
        Me.B_Copy_Unit.Name = "B_Copy_Unit"
        Me.B_Copy_Unit.Size = New System.Drawing.Size(90, 22)
        Me.B_Copy_Unit.TabIndex = 6
        Me.B_Copy_Unit.Text = "Copy EQ"
        Me.B_Copy_Unit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Clear_Unit
        '
        Me.B_Clear_Unit.BackColor = System.Drawing.Color.White
        Me.B_Clear_Unit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Clear_Unit.Location = New System.Drawing.Point(2, 2)
        Me.B_Clear_Unit.My_BorderColor = System.Drawing.Color.Gray
        Me.B_Clear_Unit.My_Text = Nothing
        Me.B_Clear_Unit.Name = "B_Clear_Unit"
        Me.B_Clear_Unit.Size = New System.Drawing.Size(90, 22)
        Me.B_Clear_Unit.TabIndex = 6
        Me.B_Clear_Unit.Text = "Clear EQ"
        Me.B_Clear_Unit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Clear_F
        '
        Me.CB_Clear_F.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_F.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_F.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_F.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_F.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_F.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_F.Location = New System.Drawing.Point(208, 15)
        Me.CB_Clear_F.My_Check_PW = False
        Me.CB_Clear_F.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_F.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_F.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_F.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_F.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_F.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_F.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_F.My_Enabled = True
        Me.CB_Clear_F.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_F.My_Text = "F"
        Me.CB_Clear_F.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_F.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_F.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_F.Name = "CB_Clear_F"
        Me.CB_Clear_F.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_F.TabIndex = 13
        Me.CB_Clear_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_F.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_F.Use_Normal_Enabled = True
        Me.CB_Clear_F.Use_Separator = False
        Me.CB_Clear_F.UseVisualStyleBackColor = False
        '
        'CB_Clear_G
        '
        Me.CB_Clear_G.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_G.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_G.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_G.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_G.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_G.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_G.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_G.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_G.Location = New System.Drawing.Point(230, 15)
        Me.CB_Clear_G.My_Check_PW = False
        Me.CB_Clear_G.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_G.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_G.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_G.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_G.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_G.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_G.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_G.My_Enabled = True
        Me.CB_Clear_G.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_G.My_Text = "G"
        Me.CB_Clear_G.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_G.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_G.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_G.Name = "CB_Clear_G"
        Me.CB_Clear_G.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_G.TabIndex = 14
        Me.CB_Clear_G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_G.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_G.Use_Normal_Enabled = True
        Me.CB_Clear_G.Use_Separator = False
        Me.CB_Clear_G.UseVisualStyleBackColor = False
        '
        'CB_Clear_H
        '
        Me.CB_Clear_H.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_H.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_H.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_H.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_H.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_H.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_H.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_H.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_H.Location = New System.Drawing.Point(252, 15)
        Me.CB_Clear_H.My_Check_PW = False
        Me.CB_Clear_H.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_H.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_H.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_H.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_H.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_H.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_H.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_H.My_Enabled = True
        Me.CB_Clear_H.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_H.My_Text = "H"
        Me.CB_Clear_H.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_H.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_H.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_H.Name = "CB_Clear_H"
        Me.CB_Clear_H.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_H.TabIndex = 11
        Me.CB_Clear_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_H.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_H.Use_Normal_Enabled = True
        Me.CB_Clear_H.Use_Separator = False
        Me.CB_Clear_H.UseVisualStyleBackColor = False
        '
        'CB_Clear_E
        '
        Me.CB_Clear_E.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear_E.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_E.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_E.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_E.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Clear_E.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Clear_E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear_E.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_E.Location = New System.Drawing.Point(186, 15)
        Me.CB_Clear_E.My_Check_PW = False
        Me.CB_Clear_E.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Clear_E.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_E.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_E.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_E.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_E.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Clear_E.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Clear_E.My_Enabled = True
        Me.CB_Clear_E.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Clear_E.My_Text = "E"
        Me.CB_Clear_E.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Clear_E.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Clear_E.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Clear_E.Name = "CB_Clear_E"
        Me.CB_Clear_E.Size = New System.Drawing.Size(20, 20)
        Me.CB_Clear_E.TabIndex = 12
        Me.CB_Clear_E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear_E.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Clear_E.Use_Normal_Enabled = True
        Me.CB_Clear_E.Use_Separator = False
        Me.CB_Clear_E.UseVisualStyleBackColor = False
        '
        'CB_Copy_F
        '
        Me.CB_Copy_F.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_F.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_F.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_F.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_F.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_F.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_F.Location = New System.Drawing.Point(208, 62)
        Me.CB_Copy_F.My_Check_PW = False
        Me.CB_Copy_F.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_F.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_F.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_F.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_F.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_F.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_F.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_F.My_Enabled = True
        Me.CB_Copy_F.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_F.My_Text = "F"
        Me.CB_Copy_F.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_F.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_F.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_F.Name = "CB_Copy_F"
        Me.CB_Copy_F.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_F.TabIndex = 15
        Me.CB_Copy_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_F.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_F.Use_Normal_Enabled = True
        Me.CB_Copy_F.Use_Separator = False
        Me.CB_Copy_F.UseVisualStyleBackColor = False
        '
        'CB_Copy_G
        '
        Me.CB_Copy_G.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_G.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_G.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_G.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_G.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_G.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_G.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_G.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_G.Location = New System.Drawing.Point(230, 62)
        Me.CB_Copy_G.My_Check_PW = False
        Me.CB_Copy_G.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_G.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_G.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_G.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_G.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_G.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_G.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_G.My_Enabled = True
        Me.CB_Copy_G.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_G.My_Text = "G"
        Me.CB_Copy_G.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_G.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_G.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_G.Name = "CB_Copy_G"
        Me.CB_Copy_G.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_G.TabIndex = 16
        Me.CB_Copy_G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_G.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_G.Use_Normal_Enabled = True
        Me.CB_Copy_G.Use_Separator = False
        Me.CB_Copy_G.UseVisualStyleBackColor = False
        '
        'CB_Copy_H
        '
        Me.CB_Copy_H.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_H.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_H.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_H.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_H.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_H.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_H.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_H.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_H.Location = New System.Drawing.Point(252, 62)
        Me.CB_Copy_H.My_Check_PW = False
        Me.CB_Copy_H.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_H.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_H.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_H.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_H.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_H.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_H.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_H.My_Enabled = True
        Me.CB_Copy_H.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_H.My_Text = "H"
        Me.CB_Copy_H.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_H.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_H.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_H.Name = "CB_Copy_H"
        Me.CB_Copy_H.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_H.TabIndex = 17
        Me.CB_Copy_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_H.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_H.Use_Normal_Enabled = True
        Me.CB_Copy_H.Use_Separator = False
        Me.CB_Copy_H.UseVisualStyleBackColor = False
        '
        'CB_Copy_E
        '
        Me.CB_Copy_E.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Copy_E.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_E.Enabled = False
        Me.CB_Copy_E.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_E.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_E.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CB_Copy_E.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CB_Copy_E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Copy_E.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_E.Location = New System.Drawing.Point(186, 62)
        Me.CB_Copy_E.My_Check_PW = False
        Me.CB_Copy_E.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Copy_E.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_E.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_E.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_E.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_E.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Copy_E.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Copy_E.My_Enabled = True
        Me.CB_Copy_E.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.CB_Copy_E.My_Text = "E"
        Me.CB_Copy_E.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Copy_E.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Copy_E.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Copy_E.Name = "CB_Copy_E"
        Me.CB_Copy_E.Size = New System.Drawing.Size(20, 20)
        Me.CB_Copy_E.TabIndex = 18
        Me.CB_Copy_E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Copy_E.Use_Checked_for_Not_Cheched_BackColor = True
        Me.CB_Copy_E.Use_Normal_Enabled = True
        Me.CB_Copy_E.Use_Separator = False
        Me.CB_Copy_E.UseVisualStyleBackColor = False
        '
        'PU_Kontext
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(335, 120)
        Me.Controls.Add(Me.CB_Copy_F)
        Me.Controls.Add(Me.CB_Copy_G)
        Me.Controls.Add(Me.CB_Copy_H)
        Me.Controls.Add(Me.CB_Copy_E)
        Me.Controls.Add(Me.CB_Clear_F)
        Me.Controls.Add(Me.CB_Clear_G)
        Me.Controls.Add(Me.CB_Clear_H)
        Me.Controls.Add(Me.CB_Clear_E)
        Me.Controls.Add(Me.CB_Clear_B)
        Me.Controls.Add(Me.CB_Clear_C)
        Me.Controls.Add(Me.CB_Clear_D)
        Me.Controls.Add(Me.CB_Clear_A)
        Me.Controls.Add(Me.CB_Copy_B)
        Me.Controls.Add(Me.CB_Copy_C)
        Me.Controls.Add(Me.CB_Copy_D)
        Me.Controls.Add(Me.CB_Copy_A)
        Me.Controls.Add(Me.B_Clear_Channel)
        Me.Controls.Add(Me.B_Clear_All_Settings)
        Me.Controls.Add(Me.B_Copy_IoC)
        Me.Controls.Add(Me.B_Copy_Unit)
        Me.Controls.Add(Me.B_Clear_Unit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PU_Kontext"
        Me.Text = "Volume"
        Me.Controls.SetChildIndex(Me.B_Clear_Unit, 0)
        Me.Controls.SetChildIndex(Me.B_Copy_Unit, 0)
        Me.Controls.SetChildIndex(Me.B_Copy_IoC, 0)
        Me.Controls.SetChildIndex(Me.B_Clear_All_Settings, 0)
        Me.Controls.SetChildIndex(Me.B_Clear_Channel, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_A, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_D, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_C, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_B, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_A, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_D, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_C, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_B, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_E, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_H, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_G, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear_F, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_E, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_H, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_G, 0)
        Me.Controls.SetChildIndex(Me.CB_Copy_F, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_Clear_Unit As MyLabel_PU_Kontext
    Friend WithEvents CB_Copy_C As MyCheckBox
    Friend WithEvents CB_Copy_D As MyCheckBox
    Friend WithEvents CB_Copy_B As MyCheckBox
    Friend WithEvents CB_Copy_A As MyCheckBox
    Friend WithEvents B_Clear_Channel As MyLabel_PU_Kontext
    Friend WithEvents B_Copy_Unit As MyLabel_PU_Kontext
    Friend WithEvents B_Copy_IoC As MyLabel_PU_Kontext
    Friend WithEvents CB_Clear_B As MyCheckBox
    Friend WithEvents CB_Clear_C As MyCheckBox
    Friend WithEvents CB_Clear_D As MyCheckBox
    Friend WithEvents CB_Clear_A As MyCheckBox
    Friend WithEvents B_Clear_All_Settings As MyLabel_PU_Kontext
    Friend WithEvents CB_Clear_F As MyCheckBox
    Friend WithEvents CB_Clear_G As MyCheckBox
    Friend WithEvents CB_Clear_H As MyCheckBox
    Friend WithEvents CB_Clear_E As MyCheckBox
    Friend WithEvents CB_Copy_F As MyCheckBox
    Friend WithEvents CB_Copy_G As MyCheckBox
    Friend WithEvents CB_Copy_H As MyCheckBox
    Friend WithEvents CB_Copy_E As MyCheckBox
End Class
