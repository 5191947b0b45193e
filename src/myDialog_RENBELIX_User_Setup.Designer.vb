<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_RENBELIX_User_Setup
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
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.GB_Welcome_Text_User = New MyGroupBox()
        Me.TB_Welcome_Message_1 = New System.Windows.Forms.TextBox()
        Me.L_Welcome_Message_1 = New System.Windows.Forms.Label()
        Me.L_Welcome_Message_2 = New System.Windows.Forms.Label()
        Me.L_Welcome_Message_3 = New System.Windows.Forms.Label()
        Me.TB_Welcome_Message_4 = New System.Windows.Forms.TextBox()
        Me.L_Welcome_Message_4 = New System.Windows.Forms.Label()
        Me.TB_Welcome_Message_3 = New System.Windows.Forms.TextBox()
        Me.TB_Welcome_Message_2 = New System.Windows.Forms.TextBox()
        Me.B_Welcome_User_Default = New System.Windows.Forms.Button()
        Me.TB_Group_2 = New System.Windows.Forms.TextBox()
        Me.TB_Group_3 = New System.Windows.Forms.TextBox()
        Me.L_Group_4 = New System.Windows.Forms.Label()
        Me.TB_Group_4 = New System.Windows.Forms.TextBox()
        Me.L_Group_3 = New System.Windows.Forms.Label()
        Me.L_Group_2 = New System.Windows.Forms.Label()
        Me.L_Group_1 = New System.Windows.Forms.Label()
        Me.TB_Group_1 = New System.Windows.Forms.TextBox()
        Me.GB_Zone_Names = New MyGroupBox()
        Me.GB_Input_and_Channel_Names = New MyGroupBox()
        Me.TB_1 = New System.Windows.Forms.TextBox()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.L_A = New System.Windows.Forms.Label()
        Me.L_5 = New System.Windows.Forms.Label()
        Me.L_2 = New System.Windows.Forms.Label()
        Me.L_E = New System.Windows.Forms.Label()
        Me.L_B = New System.Windows.Forms.Label()
        Me.L_6 = New System.Windows.Forms.Label()
        Me.L_3 = New System.Windows.Forms.Label()
        Me.L_F = New System.Windows.Forms.Label()
        Me.L_C = New System.Windows.Forms.Label()
        Me.TB_H = New System.Windows.Forms.TextBox()
        Me.TB_A = New System.Windows.Forms.TextBox()
        Me.TB_8 = New System.Windows.Forms.TextBox()
        Me.L_7 = New System.Windows.Forms.Label()
        Me.B_Default_Channel = New System.Windows.Forms.Button()
        Me.TB_D = New System.Windows.Forms.TextBox()
        Me.L_G = New System.Windows.Forms.Label()
        Me.B_Default_Input = New System.Windows.Forms.Button()
        Me.TB_4 = New System.Windows.Forms.TextBox()
        Me.TB_5 = New System.Windows.Forms.TextBox()
        Me.TB_G = New System.Windows.Forms.TextBox()
        Me.TB_E = New System.Windows.Forms.TextBox()
        Me.TB_7 = New System.Windows.Forms.TextBox()
        Me.L_4 = New System.Windows.Forms.Label()
        Me.TB_C = New System.Windows.Forms.TextBox()
        Me.L_D = New System.Windows.Forms.Label()
        Me.TB_3 = New System.Windows.Forms.TextBox()
        Me.L_8 = New System.Windows.Forms.Label()
        Me.TB_F = New System.Windows.Forms.TextBox()
        Me.L_H = New System.Windows.Forms.Label()
        Me.TB_6 = New System.Windows.Forms.TextBox()
        Me.TB_2 = New System.Windows.Forms.TextBox()
        Me.TB_B = New System.Windows.Forms.TextBox()
        Me.GB_Welcome_Text_User.SuspendLayout()
        Me.GB_Zone_Names.SuspendLayout()
        Me.GB_Input_and_Channel_Names.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancle.Location = New System.Drawing.Point(514, 503)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(100, 37)
        Me.Cancle.TabIndex = 18
        Me.Cancle.Text = "Cancel"
        Me.Cancle.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(409, 503)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 17
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'GB_Welcome_Text_User
        '
        Me.GB_Welcome_Text_User.BackColor = System.Drawing.Color.White
        Me.GB_Welcome_Text_User.My_Border_Color = System.Drawing.Color.Transparent
        Me.GB_Welcome_Text_User.Controls.Add(Me.TB_Welcome_Message_1)
        Me.GB_Welcome_Text_User.Controls.Add(Me.L_Welcome_Message_1)
        Me.GB_Welcome_Text_User.Controls.Add(Me.L_Welcome_Message_2)
        Me.GB_Welcome_Text_User.Controls.Add(Me.L_Welcome_Message_3)
        Me.GB_Welcome_Text_User.Controls.Add(Me.TB_Welcome_Message_4)
        Me.GB_Welcome_Text_User.Controls.Add(Me.L_Welcome_Message_4)
        Me.GB_Welcome_Text_User.Controls.Add(Me.TB_Welcome_Message_3)
        Me.GB_Welcome_Text_User.Controls.Add(Me.TB_Welcome_Message_2)
        Me.GB_Welcome_Text_User.Controls.Add(Me.B_Welcome_User_Default)
        Me.GB_Welcome_Text_User.Location = New System.Drawing.Point(301, 323)
        Me.GB_Welcome_Text_User.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GB_Welcome_Text_User.My_Border_Enable = False
        Me.GB_Welcome_Text_User.My_Border_Size = 1
        Me.GB_Welcome_Text_User.Name = "GB_Welcome_Text_User"
        Me.GB_Welcome_Text_User.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GB_Welcome_Text_User.Size = New System.Drawing.Size(313, 165)
        Me.GB_Welcome_Text_User.TabIndex = 35
        Me.GB_Welcome_Text_User.TabStop = False
        Me.GB_Welcome_Text_User.Text = "Welcome Message"
        '
        'TB_Welcome_Message_1
        '
        Me.TB_Welcome_Message_1.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Welcome_Message_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Welcome_Message_1.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Welcome_Message_1.Location = New System.Drawing.Point(62, 72)
        Me.TB_Welcome_Message_1.Multiline = True
        Me.TB_Welcome_Message_1.Name = "TB_Welcome_Message_1"
        Me.TB_Welcome_Message_1.Size = New System.Drawing.Size(210, 15)
        Me.TB_Welcome_Message_1.TabIndex = 34
        '
        'L_Welcome_Message_1
        '
        Me.L_Welcome_Message_1.BackColor = System.Drawing.Color.Transparent
        Me.L_Welcome_Message_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Welcome_Message_1.Location = New System.Drawing.Point(9, 72)
        Me.L_Welcome_Message_1.Name = "L_Welcome_Message_1"
        Me.L_Welcome_Message_1.Size = New System.Drawing.Size(44, 15)
        Me.L_Welcome_Message_1.TabIndex = 38
        Me.L_Welcome_Message_1.Text = "Line 1"
        '
        'L_Welcome_Message_2
        '
        Me.L_Welcome_Message_2.BackColor = System.Drawing.Color.Transparent
        Me.L_Welcome_Message_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Welcome_Message_2.Location = New System.Drawing.Point(9, 94)
        Me.L_Welcome_Message_2.Name = "L_Welcome_Message_2"
        Me.L_Welcome_Message_2.Size = New System.Drawing.Size(44, 15)
        Me.L_Welcome_Message_2.TabIndex = 39
        Me.L_Welcome_Message_2.Text = "Line 2"
        '
        'L_Welcome_Message_3
        '
        Me.L_Welcome_Message_3.BackColor = System.Drawing.Color.Transparent
        Me.L_Welcome_Message_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Welcome_Message_3.Location = New System.Drawing.Point(9, 115)
        Me.L_Welcome_Message_3.Name = "L_Welcome_Message_3"
        Me.L_Welcome_Message_3.Size = New System.Drawing.Size(44, 15)
        Me.L_Welcome_Message_3.TabIndex = 40
        Me.L_Welcome_Message_3.Text = "Line 3"
        '
        'TB_Welcome_Message_4
        '
        Me.TB_Welcome_Message_4.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Welcome_Message_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Welcome_Message_4.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Welcome_Message_4.Location = New System.Drawing.Point(62, 136)
        Me.TB_Welcome_Message_4.Multiline = True
        Me.TB_Welcome_Message_4.Name = "TB_Welcome_Message_4"
        Me.TB_Welcome_Message_4.Size = New System.Drawing.Size(210, 15)
        Me.TB_Welcome_Message_4.TabIndex = 37
        '
        'L_Welcome_Message_4
        '
        Me.L_Welcome_Message_4.BackColor = System.Drawing.Color.Transparent
        Me.L_Welcome_Message_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Welcome_Message_4.Location = New System.Drawing.Point(9, 136)
        Me.L_Welcome_Message_4.Name = "L_Welcome_Message_4"
        Me.L_Welcome_Message_4.Size = New System.Drawing.Size(44, 15)
        Me.L_Welcome_Message_4.TabIndex = 41
        Me.L_Welcome_Message_4.Text = "Line 4"
        '
        'TB_Welcome_Message_3
        '
        Me.TB_Welcome_Message_3.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Welcome_Message_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Welcome_Message_3.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Welcome_Message_3.Location = New System.Drawing.Point(62, 115)
        Me.TB_Welcome_Message_3.Multiline = True
        Me.TB_Welcome_Message_3.Name = "TB_Welcome_Message_3"
        Me.TB_Welcome_Message_3.Size = New System.Drawing.Size(210, 15)
        Me.TB_Welcome_Message_3.TabIndex = 36
        '
        'TB_Welcome_Message_2
        '
        Me.TB_Welcome_Message_2.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Welcome_Message_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Welcome_Message_2.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Welcome_Message_2.Location = New System.Drawing.Point(62, 94)
        Me.TB_Welcome_Message_2.Multiline = True
        Me.TB_Welcome_Message_2.Name = "TB_Welcome_Message_2"
        Me.TB_Welcome_Message_2.Size = New System.Drawing.Size(210, 15)
        Me.TB_Welcome_Message_2.TabIndex = 35
        '
        'B_Welcome_User_Default
        '
        Me.B_Welcome_User_Default.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.B_Welcome_User_Default.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Welcome_User_Default.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.B_Welcome_User_Default.Location = New System.Drawing.Point(62, 34)
        Me.B_Welcome_User_Default.Name = "B_Welcome_User_Default"
        Me.B_Welcome_User_Default.Size = New System.Drawing.Size(96, 31)
        Me.B_Welcome_User_Default.TabIndex = 17
        Me.B_Welcome_User_Default.Text = "Default Names"
        Me.B_Welcome_User_Default.UseVisualStyleBackColor = True
        '
        'TB_Group_2
        '
        Me.TB_Group_2.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Group_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Group_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Group_2.Location = New System.Drawing.Point(62, 93)
        Me.TB_Group_2.Name = "TB_Group_2"
        Me.TB_Group_2.Size = New System.Drawing.Size(210, 16)
        Me.TB_Group_2.TabIndex = 35
        '
        'TB_Group_3
        '
        Me.TB_Group_3.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Group_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Group_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Group_3.Location = New System.Drawing.Point(62, 115)
        Me.TB_Group_3.Name = "TB_Group_3"
        Me.TB_Group_3.Size = New System.Drawing.Size(210, 16)
        Me.TB_Group_3.TabIndex = 36
        '
        'L_Group_4
        '
        Me.L_Group_4.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Group_4.Location = New System.Drawing.Point(9, 137)
        Me.L_Group_4.Name = "L_Group_4"
        Me.L_Group_4.Size = New System.Drawing.Size(44, 15)
        Me.L_Group_4.TabIndex = 41
        Me.L_Group_4.Text = "Zone 4"
        '
        'TB_Group_4
        '
        Me.TB_Group_4.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Group_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Group_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Group_4.Location = New System.Drawing.Point(62, 137)
        Me.TB_Group_4.Name = "TB_Group_4"
        Me.TB_Group_4.Size = New System.Drawing.Size(210, 16)
        Me.TB_Group_4.TabIndex = 37
        '
        'L_Group_3
        '
        Me.L_Group_3.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Group_3.Location = New System.Drawing.Point(9, 115)
        Me.L_Group_3.Name = "L_Group_3"
        Me.L_Group_3.Size = New System.Drawing.Size(44, 15)
        Me.L_Group_3.TabIndex = 40
        Me.L_Group_3.Text = "Zone 3"
        '
        'L_Group_2
        '
        Me.L_Group_2.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Group_2.Location = New System.Drawing.Point(9, 93)
        Me.L_Group_2.Name = "L_Group_2"
        Me.L_Group_2.Size = New System.Drawing.Size(44, 15)
        Me.L_Group_2.TabIndex = 39
        Me.L_Group_2.Text = "Zone 2"
        '
        'L_Group_1
        '
        Me.L_Group_1.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Group_1.Location = New System.Drawing.Point(9, 71)
        Me.L_Group_1.Name = "L_Group_1"
        Me.L_Group_1.Size = New System.Drawing.Size(44, 15)
        Me.L_Group_1.TabIndex = 38
        Me.L_Group_1.Text = "Zone 1"
        '
        'TB_Group_1
        '
        Me.TB_Group_1.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_Group_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Group_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Group_1.Location = New System.Drawing.Point(62, 71)
        Me.TB_Group_1.Name = "TB_Group_1"
        Me.TB_Group_1.Size = New System.Drawing.Size(210, 16)
        Me.TB_Group_1.TabIndex = 34
        '
        'GB_Zone_Names
        '
        Me.GB_Zone_Names.BackColor = System.Drawing.Color.Transparent
        Me.GB_Zone_Names.My_Border_Color = System.Drawing.Color.Transparent
        Me.GB_Zone_Names.Controls.Add(Me.TB_Group_1)
        Me.GB_Zone_Names.Controls.Add(Me.L_Group_1)
        Me.GB_Zone_Names.Controls.Add(Me.L_Group_2)
        Me.GB_Zone_Names.Controls.Add(Me.L_Group_3)
        Me.GB_Zone_Names.Controls.Add(Me.TB_Group_4)
        Me.GB_Zone_Names.Controls.Add(Me.L_Group_4)
        Me.GB_Zone_Names.Controls.Add(Me.TB_Group_3)
        Me.GB_Zone_Names.Controls.Add(Me.TB_Group_2)
        Me.GB_Zone_Names.Location = New System.Drawing.Point(9, 323)
        Me.GB_Zone_Names.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GB_Zone_Names.My_Border_Enable = False
        Me.GB_Zone_Names.My_Border_Size = 1
        Me.GB_Zone_Names.Name = "GB_Zone_Names"
        Me.GB_Zone_Names.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GB_Zone_Names.Size = New System.Drawing.Size(283, 164)
        Me.GB_Zone_Names.TabIndex = 35
        Me.GB_Zone_Names.TabStop = False
        Me.GB_Zone_Names.Text = "Zone Names"
        '
        'GB_Input_and_Channel_Names
        '
        Me.GB_Input_and_Channel_Names.BackColor = System.Drawing.Color.Transparent
        Me.GB_Input_and_Channel_Names.My_Border_Color = System.Drawing.Color.Transparent
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_1)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_1)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_A)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_5)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_2)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_E)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_B)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_6)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_3)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_F)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_C)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_H)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_A)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_8)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_7)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.B_Default_Channel)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_D)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_G)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.B_Default_Input)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_4)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_5)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_G)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_E)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_7)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_4)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_C)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_D)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_3)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_8)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_F)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.L_H)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_6)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_2)
        Me.GB_Input_and_Channel_Names.Controls.Add(Me.TB_B)
        Me.GB_Input_and_Channel_Names.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GB_Input_and_Channel_Names.Location = New System.Drawing.Point(9, 57)
        Me.GB_Input_and_Channel_Names.My_Border_Enable = False
        Me.GB_Input_and_Channel_Names.My_Border_Size = 1
        Me.GB_Input_and_Channel_Names.Name = "GB_Input_and_Channel_Names"
        Me.GB_Input_and_Channel_Names.Size = New System.Drawing.Size(605, 256)
        Me.GB_Input_and_Channel_Names.TabIndex = 34
        Me.GB_Input_and_Channel_Names.TabStop = False
        Me.GB_Input_and_Channel_Names.Text = "Input and Channel Names"
        '
        'TB_1
        '
        Me.TB_1.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_1.Location = New System.Drawing.Point(62, 75)
        Me.TB_1.Name = "TB_1"
        Me.TB_1.Size = New System.Drawing.Size(210, 16)
        Me.TB_1.TabIndex = 1
        '
        'L_1
        '
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_1.Location = New System.Drawing.Point(12, 75)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(47, 15)
        Me.L_1.TabIndex = 31
        Me.L_1.Text = "Input 1"
        '
        'L_A
        '
        Me.L_A.BackColor = System.Drawing.Color.Transparent
        Me.L_A.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_A.Location = New System.Drawing.Point(300, 75)
        Me.L_A.Name = "L_A"
        Me.L_A.Size = New System.Drawing.Size(63, 15)
        Me.L_A.TabIndex = 31
        Me.L_A.Text = "Channel A"
        '
        'L_5
        '
        Me.L_5.BackColor = System.Drawing.Color.Transparent
        Me.L_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_5.Location = New System.Drawing.Point(12, 163)
        Me.L_5.Name = "L_5"
        Me.L_5.Size = New System.Drawing.Size(47, 15)
        Me.L_5.TabIndex = 31
        Me.L_5.Text = "Input 5"
        '
        'L_2
        '
        Me.L_2.BackColor = System.Drawing.Color.Transparent
        Me.L_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_2.Location = New System.Drawing.Point(12, 97)
        Me.L_2.Name = "L_2"
        Me.L_2.Size = New System.Drawing.Size(47, 15)
        Me.L_2.TabIndex = 31
        Me.L_2.Text = "Input 2"
        '
        'L_E
        '
        Me.L_E.BackColor = System.Drawing.Color.Transparent
        Me.L_E.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_E.Location = New System.Drawing.Point(301, 163)
        Me.L_E.Name = "L_E"
        Me.L_E.Size = New System.Drawing.Size(63, 15)
        Me.L_E.TabIndex = 31
        Me.L_E.Text = "Channel E"
        '
        'L_B
        '
        Me.L_B.BackColor = System.Drawing.Color.Transparent
        Me.L_B.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_B.Location = New System.Drawing.Point(300, 97)
        Me.L_B.Name = "L_B"
        Me.L_B.Size = New System.Drawing.Size(63, 15)
        Me.L_B.TabIndex = 31
        Me.L_B.Text = "Channel B"
        '
        'L_6
        '
        Me.L_6.BackColor = System.Drawing.Color.Transparent
        Me.L_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_6.Location = New System.Drawing.Point(12, 185)
        Me.L_6.Name = "L_6"
        Me.L_6.Size = New System.Drawing.Size(47, 15)
        Me.L_6.TabIndex = 31
        Me.L_6.Text = "Input 6"
        '
        'L_3
        '
        Me.L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_3.Location = New System.Drawing.Point(12, 120)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(47, 15)
        Me.L_3.TabIndex = 31
        Me.L_3.Text = "Input 3"
        '
        'L_F
        '
        Me.L_F.BackColor = System.Drawing.Color.Transparent
        Me.L_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_F.Location = New System.Drawing.Point(301, 186)
        Me.L_F.Name = "L_F"
        Me.L_F.Size = New System.Drawing.Size(63, 15)
        Me.L_F.TabIndex = 31
        Me.L_F.Text = "Channel F"
        '
        'L_C
        '
        Me.L_C.BackColor = System.Drawing.Color.Transparent
        Me.L_C.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_C.Location = New System.Drawing.Point(300, 120)
        Me.L_C.Name = "L_C"
        Me.L_C.Size = New System.Drawing.Size(63, 15)
        Me.L_C.TabIndex = 31
        Me.L_C.Text = "Channel C"
        '
        'TB_H
        '
        Me.TB_H.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_H.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_H.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_H.Location = New System.Drawing.Point(368, 229)
        Me.TB_H.Name = "TB_H"
        Me.TB_H.Size = New System.Drawing.Size(208, 16)
        Me.TB_H.TabIndex = 16
        '
        'TB_A
        '
        Me.TB_A.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_A.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_A.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_A.Location = New System.Drawing.Point(368, 75)
        Me.TB_A.Name = "TB_A"
        Me.TB_A.Size = New System.Drawing.Size(208, 16)
        Me.TB_A.TabIndex = 9
        '
        'TB_8
        '
        Me.TB_8.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_8.Location = New System.Drawing.Point(62, 229)
        Me.TB_8.Name = "TB_8"
        Me.TB_8.Size = New System.Drawing.Size(210, 16)
        Me.TB_8.TabIndex = 8
        '
        'L_7
        '
        Me.L_7.BackColor = System.Drawing.Color.Transparent
        Me.L_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_7.Location = New System.Drawing.Point(12, 208)
        Me.L_7.Name = "L_7"
        Me.L_7.Size = New System.Drawing.Size(47, 15)
        Me.L_7.TabIndex = 31
        Me.L_7.Text = "Input 7"
        '
        'B_Default_Channel
        '
        Me.B_Default_Channel.BackColor = System.Drawing.Color.White
        Me.B_Default_Channel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.B_Default_Channel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Default_Channel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.B_Default_Channel.Location = New System.Drawing.Point(368, 38)
        Me.B_Default_Channel.Name = "B_Default_Channel"
        Me.B_Default_Channel.Size = New System.Drawing.Size(96, 31)
        Me.B_Default_Channel.TabIndex = 17
        Me.B_Default_Channel.Text = "Default Names"
        Me.B_Default_Channel.UseVisualStyleBackColor = False
        '
        'TB_D
        '
        Me.TB_D.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_D.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_D.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_D.Location = New System.Drawing.Point(368, 141)
        Me.TB_D.Name = "TB_D"
        Me.TB_D.Size = New System.Drawing.Size(208, 16)
        Me.TB_D.TabIndex = 12
        '
        'L_G
        '
        Me.L_G.BackColor = System.Drawing.Color.Transparent
        Me.L_G.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_G.Location = New System.Drawing.Point(300, 209)
        Me.L_G.Name = "L_G"
        Me.L_G.Size = New System.Drawing.Size(63, 15)
        Me.L_G.TabIndex = 31
        Me.L_G.Text = "Channel G"
        '
        'B_Default_Input
        '
        Me.B_Default_Input.BackColor = System.Drawing.Color.White
        Me.B_Default_Input.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.B_Default_Input.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Default_Input.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.B_Default_Input.Location = New System.Drawing.Point(62, 38)
        Me.B_Default_Input.Name = "B_Default_Input"
        Me.B_Default_Input.Size = New System.Drawing.Size(96, 31)
        Me.B_Default_Input.TabIndex = 17
        Me.B_Default_Input.Text = "Default Names"
        Me.B_Default_Input.UseVisualStyleBackColor = False
        '
        'TB_4
        '
        Me.TB_4.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_4.Location = New System.Drawing.Point(62, 141)
        Me.TB_4.Name = "TB_4"
        Me.TB_4.Size = New System.Drawing.Size(210, 16)
        Me.TB_4.TabIndex = 4
        '
        'TB_5
        '
        Me.TB_5.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_5.Location = New System.Drawing.Point(62, 163)
        Me.TB_5.Name = "TB_5"
        Me.TB_5.Size = New System.Drawing.Size(210, 16)
        Me.TB_5.TabIndex = 5
        '
        'TB_G
        '
        Me.TB_G.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_G.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_G.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_G.Location = New System.Drawing.Point(368, 207)
        Me.TB_G.Name = "TB_G"
        Me.TB_G.Size = New System.Drawing.Size(208, 16)
        Me.TB_G.TabIndex = 15
        '
        'TB_E
        '
        Me.TB_E.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_E.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_E.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_E.Location = New System.Drawing.Point(368, 163)
        Me.TB_E.Name = "TB_E"
        Me.TB_E.Size = New System.Drawing.Size(208, 16)
        Me.TB_E.TabIndex = 13
        '
        'TB_7
        '
        Me.TB_7.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_7.Location = New System.Drawing.Point(62, 207)
        Me.TB_7.Name = "TB_7"
        Me.TB_7.Size = New System.Drawing.Size(210, 16)
        Me.TB_7.TabIndex = 7
        '
        'L_4
        '
        Me.L_4.BackColor = System.Drawing.Color.Transparent
        Me.L_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_4.Location = New System.Drawing.Point(12, 141)
        Me.L_4.Name = "L_4"
        Me.L_4.Size = New System.Drawing.Size(47, 15)
        Me.L_4.TabIndex = 31
        Me.L_4.Text = "Input 4"
        '
        'TB_C
        '
        Me.TB_C.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_C.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_C.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_C.Location = New System.Drawing.Point(368, 119)
        Me.TB_C.Name = "TB_C"
        Me.TB_C.Size = New System.Drawing.Size(208, 16)
        Me.TB_C.TabIndex = 11
        '
        'L_D
        '
        Me.L_D.BackColor = System.Drawing.Color.Transparent
        Me.L_D.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_D.Location = New System.Drawing.Point(300, 141)
        Me.L_D.Name = "L_D"
        Me.L_D.Size = New System.Drawing.Size(63, 15)
        Me.L_D.TabIndex = 31
        Me.L_D.Text = "Channel D"
        '
        'TB_3
        '
        Me.TB_3.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_3.Location = New System.Drawing.Point(62, 119)
        Me.TB_3.Name = "TB_3"
        Me.TB_3.Size = New System.Drawing.Size(210, 16)
        Me.TB_3.TabIndex = 3
        '
        'L_8
        '
        Me.L_8.BackColor = System.Drawing.Color.Transparent
        Me.L_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_8.Location = New System.Drawing.Point(12, 229)
        Me.L_8.Name = "L_8"
        Me.L_8.Size = New System.Drawing.Size(47, 15)
        Me.L_8.TabIndex = 31
        Me.L_8.Text = "Input 8"
        '
        'TB_F
        '
        Me.TB_F.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_F.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_F.Location = New System.Drawing.Point(368, 185)
        Me.TB_F.Name = "TB_F"
        Me.TB_F.Size = New System.Drawing.Size(208, 16)
        Me.TB_F.TabIndex = 14
        '
        'L_H
        '
        Me.L_H.BackColor = System.Drawing.Color.Transparent
        Me.L_H.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_H.Location = New System.Drawing.Point(300, 229)
        Me.L_H.Name = "L_H"
        Me.L_H.Size = New System.Drawing.Size(63, 15)
        Me.L_H.TabIndex = 31
        Me.L_H.Text = "Channel H"
        '
        'TB_6
        '
        Me.TB_6.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_6.Location = New System.Drawing.Point(62, 185)
        Me.TB_6.Name = "TB_6"
        Me.TB_6.Size = New System.Drawing.Size(210, 16)
        Me.TB_6.TabIndex = 6
        '
        'TB_2
        '
        Me.TB_2.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_2.Location = New System.Drawing.Point(62, 97)
        Me.TB_2.Name = "TB_2"
        Me.TB_2.Size = New System.Drawing.Size(210, 16)
        Me.TB_2.TabIndex = 2
        '
        'TB_B
        '
        Me.TB_B.BackColor = System.Drawing.Color.Gainsboro
        Me.TB_B.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_B.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_B.Location = New System.Drawing.Point(368, 97)
        Me.TB_B.Name = "TB_B"
        Me.TB_B.Size = New System.Drawing.Size(208, 16)
        Me.TB_B.TabIndex = 10
        '
        'myDialog_RENBELIX_User_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(625, 552)
        Me.Controls.Add(Me.GB_Welcome_Text_User)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.GB_Zone_Names)
        Me.Controls.Add(Me.GB_Input_and_Channel_Names)
        Me.Controls.Add(Me.OK)
        Me.Name = "myDialog_RENBELIX_User_Setup"
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.GB_Input_and_Channel_Names, 0)
        Me.Controls.SetChildIndex(Me.GB_Zone_Names, 0)
        Me.Controls.SetChildIndex(Me.Cancle, 0)
        Me.Controls.SetChildIndex(Me.GB_Welcome_Text_User, 0)
        Me.GB_Welcome_Text_User.ResumeLayout(False)
        Me.GB_Welcome_Text_User.PerformLayout()
        Me.GB_Zone_Names.ResumeLayout(False)
        Me.GB_Zone_Names.PerformLayout()
        Me.GB_Input_and_Channel_Names.ResumeLayout(False)
        Me.GB_Input_and_Channel_Names.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancle As Button
    Friend WithEvents OK As Button
    Friend WithEvents GB_Welcome_Text_User As MyGroupBox
    Friend WithEvents TB_Welcome_Message_1 As TextBox
    Friend WithEvents L_Welcome_Message_1 As Label
    Friend WithEvents L_Welcome_Message_2 As Label
    Friend WithEvents L_Welcome_Message_3 As Label
    Friend WithEvents TB_Welcome_Message_4 As TextBox
    Friend WithEvents L_Welcome_Message_4 As Label
    Friend WithEvents TB_Welcome_Message_3 As TextBox
    Friend WithEvents TB_Welcome_Message_2 As TextBox
    Friend WithEvents B_Welcome_User_Default As Button
    Friend WithEvents TB_Group_2 As TextBox
    Friend WithEvents TB_Group_3 As TextBox
    Friend WithEvents L_Group_4 As Label
    Friend WithEvents TB_Group_4 As TextBox
    Friend WithEvents L_Group_3 As Label
    Friend WithEvents L_Group_2 As Label
    Friend WithEvents L_Group_1 As Label
    Friend WithEvents TB_Group_1 As TextBox
    Friend WithEvents GB_Zone_Names As MyGroupBox
    Friend WithEvents GB_Input_and_Channel_Names As MyGroupBox
    Friend WithEvents TB_1 As TextBox
    Friend WithEvents L_1 As Label
    Friend WithEvents L_A As Label
    Friend WithEvents L_5 As Label
    Friend WithEvents L_2 As Label
    Friend WithEvents L_E As Label
    Friend WithEvents L_B As Label
    Friend WithEvents L_6 As Label
    Friend WithEvents L_3 As Label
    Friend WithEvents L_F As Label
    Friend WithEvents L_C As Label
    Friend WithEvents TB_H As TextBox
    Friend WithEvents TB_A As TextBox
    Friend WithEvents TB_8 As TextBox
    Friend WithEvents L_7 As Label
    Friend WithEvents B_Default_Channel As Button
    Friend WithEvents TB_D As TextBox
    Friend WithEvents L_G As Label
    Friend WithEvents B_Default_Input As Button
    Friend WithEvents TB_4 As TextBox
    Friend WithEvents TB_5 As TextBox
    Friend WithEvents TB_G As TextBox
    Friend WithEvents TB_E As TextBox
    Friend WithEvents TB_7 As TextBox
    Friend WithEvents L_4 As Label
    Friend WithEvents TB_C As TextBox
    Friend WithEvents L_D As Label
    Friend WithEvents TB_3 As TextBox
    Friend WithEvents L_8 As Label
    Friend WithEvents TB_F As TextBox
    Friend WithEvents L_H As Label
    Friend WithEvents TB_6 As TextBox
    Friend WithEvents TB_2 As TextBox
    Friend WithEvents TB_B As TextBox
End Class
