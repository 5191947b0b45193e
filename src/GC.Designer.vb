Partial Class GC
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'NOTIZ: Der Designer benötigt die folgende Methode.
    'Mit dem Designer kann sie bearbeitet werden.
    'Der Code-Editor kann sie nicht bearbeiten.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GC))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MS_Group_Control = New System.Windows.Forms.MenuStrip()
        Me.TS_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_New_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Open_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Save_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Save_Group_Control_as = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Utility = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Use_Layers = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Show_Overview = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Generator = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Network = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_InverseScrollDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Start_With_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_RC1_Software_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Protect = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Go_to_RC1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.L_Group_Name = New System.Windows.Forms.Label()
        Me.B_Store = New System.Windows.Forms.Button()
        Me.L_Input = New System.Windows.Forms.Label()
        Me.L_Channel = New System.Windows.Forms.Label()
        Me.CB_Link_Group_to_Member_List = New System.Windows.Forms.CheckBox()
        Me.L_Configuration = New System.Windows.Forms.Label()
        Me.B_Verify = New System.Windows.Forms.Button()
        Me.TB_P_from = New System.Windows.Forms.TextBox()
        Me.TB_P_to = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PB_Heart_Beat_Group = New System.Windows.Forms.PictureBox()
        Me.PB_Symbol = New System.Windows.Forms.PictureBox()
        Me.B_Replace_RENBELIX = New LANREVIO.MyButton()
        Me.CB_Show_selected_Groups = New LANREVIO.MyCheckBox_std()
        Me.B_Remove_Member = New LANREVIO.MyButton()
        Me.B_Add_Member = New LANREVIO.MyButton()
        Me.GB_Buttons = New LANREVIO.MyGroupBox()
        Me.PB_Logo = New LANREVIO.MyPictureBox_focus()
        Me.CB_Volumina = New LANREVIO.MyCheckBox_std()
        Me.CB_Setup = New LANREVIO.MyCheckBox_std()
        Me.CB_Configuration = New LANREVIO.MyCheckBox_std()
        Me.CB_std_GC_OnOff = New LANREVIO.MyCheckBox_std()
        Me.B_Add_Control = New LANREVIO.MyButton()
        Me.B_Remove_all_Controls = New LANREVIO.MyButton()
        Me.B_Store_Preset = New LANREVIO.MyButton()
        Me.B_Load_Preset = New LANREVIO.MyButton()
        Me.L_Group_V_P_Name = New LANREVIO.MyLabel()
        Me.GC_Container_Setup = New LANREVIO.Group_Control_Container()
        Me.GC_Container_Separator = New LANREVIO.Group_Control_Container()
        Me.GC_Container_Volumina = New LANREVIO.Group_Control_Container()
        Me.L_RENBELIX = New LANREVIO.MyLabel()
        Me.L_Group = New LANREVIO.MyLabel()
        Me.L_Member = New LANREVIO.MyLabel()
        Me.B_Close_Group = New LANREVIO.MyButton_focus()
        Me.B_Maximize_Reduce_Group = New LANREVIO.MyButton_focus()
        Me.B_Minimize_Group = New LANREVIO.MyButton_focus()
        Me.SS_Status = New LANREVIO.MyStatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SS_Status_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TS_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DGV_RENBELIX_List = New LANREVIO.MyDataGridView()
        Me.C_RENBELIX_List_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_Model_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_MAC_Short = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_NrIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIX_List_NrCh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Dummy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Group_List = New LANREVIO.MyDataGridView()
        Me.DGV_Member_List = New LANREVIO.MyDataGridView()
        Me.C_Group_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Group_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Group_Members = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Group_Memo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Group_Layer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Group_Dummy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MS_Group_Control.SuspendLayout()
        CType(Me.PB_Heart_Beat_Group, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Buttons.SuspendLayout()
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SS_Status.SuspendLayout()
        CType(Me.DGV_RENBELIX_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Group_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Member_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MS_Group_Control
        '
        Me.MS_Group_Control.BackColor = System.Drawing.Color.Transparent
        Me.MS_Group_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.MS_Group_Control.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MS_Group_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_File, Me.TS_Utility, Me.TS_Protect, Me.TS_Go_to_RC1})
        Me.MS_Group_Control.Location = New System.Drawing.Point(33, 5)
        Me.MS_Group_Control.Name = "MS_Group_Control"
        Me.MS_Group_Control.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MS_Group_Control.Size = New System.Drawing.Size(221, 24)
        Me.MS_Group_Control.TabIndex = 3
        Me.MS_Group_Control.Text = "MenuStrip1"
        '
        'TS_File
        '
        Me.TS_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_New_Group_Control, Me.TS_Open_Group_Control, Me.TS_Save_Group_Control, Me.TS_Save_Group_Control_as})
        Me.TS_File.Name = "TS_File"
        Me.TS_File.Size = New System.Drawing.Size(37, 20)
        Me.TS_File.Text = "File"
        '
        'TS_New_Group_Control
        '
        Me.TS_New_Group_Control.Name = "TS_New_Group_Control"
        Me.TS_New_Group_Control.Size = New System.Drawing.Size(191, 22)
        Me.TS_New_Group_Control.Text = "New Group Control"
        '
        'TS_Open_Group_Control
        '
        Me.TS_Open_Group_Control.Name = "TS_Open_Group_Control"
        Me.TS_Open_Group_Control.Size = New System.Drawing.Size(191, 22)
        Me.TS_Open_Group_Control.Text = "Open Group Control"
        '
        'TS_Save_Group_Control
        '
        Me.TS_Save_Group_Control.Enabled = False
        Me.TS_Save_Group_Control.Name = "TS_Save_Group_Control"
        Me.TS_Save_Group_Control.Size = New System.Drawing.Size(191, 22)
        Me.TS_Save_Group_Control.Text = "Save Group Control"
        '
        'TS_Save_Group_Control_as
        '
        Me.TS_Save_Group_Control_as.Name = "TS_Save_Group_Control_as"
        Me.TS_Save_Group_Control_as.Size = New System.Drawing.Size(191, 22)
        Me.TS_Save_Group_Control_as.Text = "Save Group Control as"
        '
        'TS_Utility
        '
        Me.TS_Utility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Use_Layers, Me.TS_Show_Overview, Me.TS_Generator, Me.TS_Network, Me.TS_InverseScrollDirection, Me.ToolStripSeparator1, Me.TS_Start_With_Group_Control, Me.ToolStripSeparator2, Me.TS_RC1_Software_Info})
        Me.TS_Utility.Name = "TS_Utility"
        Me.TS_Utility.Size = New System.Drawing.Size(50, 20)
        Me.TS_Utility.Text = "Utility"
        '
        'TS_Use_Layers
        '
        Me.TS_Use_Layers.Name = "TS_Use_Layers"
        Me.TS_Use_Layers.Size = New System.Drawing.Size(203, 22)
        Me.TS_Use_Layers.Text = "Use Layers"
        '
        'TS_Show_Overview
        '
        Me.TS_Show_Overview.Name = "TS_Show_Overview"
        Me.TS_Show_Overview.Size = New System.Drawing.Size(203, 22)
        Me.TS_Show_Overview.Text = "Overview"
        '
        'TS_Generator
        '
        Me.TS_Generator.Name = "TS_Generator"
        Me.TS_Generator.Size = New System.Drawing.Size(203, 22)
        Me.TS_Generator.Text = "Generator"
        '
        'TS_Network
        '
        Me.TS_Network.Name = "TS_Network"
        Me.TS_Network.Size = New System.Drawing.Size(203, 22)
        Me.TS_Network.Text = "Network"
        '
        'TS_InverseScrollDirection
        '
        Me.TS_InverseScrollDirection.Name = "TS_InverseScrollDirection"
        Me.TS_InverseScrollDirection.Size = New System.Drawing.Size(203, 22)
        Me.TS_InverseScrollDirection.Text = "Inverse Scroll Direction"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'TS_Start_With_Group_Control
        '
        Me.TS_Start_With_Group_Control.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_Start_With_Group_Control.Name = "TS_Start_With_Group_Control"
        Me.TS_Start_With_Group_Control.Size = New System.Drawing.Size(203, 22)
        Me.TS_Start_With_Group_Control.Text = "Start with Group Control"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(200, 6)
        '
        'TS_RC1_Software_Info
        '
        Me.TS_RC1_Software_Info.Name = "TS_RC1_Software_Info"
        Me.TS_RC1_Software_Info.Size = New System.Drawing.Size(203, 22)
        Me.TS_RC1_Software_Info.Text = "RC1 Software Info"
        '
        'TS_Protect
        '
        Me.TS_Protect.Enabled = False
        Me.TS_Protect.Name = "TS_Protect"
        Me.TS_Protect.Size = New System.Drawing.Size(57, 20)
        Me.TS_Protect.Text = "Protect"
        '
        'TS_Go_to_RC1
        '
        Me.TS_Go_to_RC1.Name = "TS_Go_to_RC1"
        Me.TS_Go_to_RC1.Size = New System.Drawing.Size(70, 20)
        Me.TS_Go_to_RC1.Text = "open RC1"
        '
        'L_Group_Name
        '
        Me.L_Group_Name.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_Name.ForeColor = System.Drawing.Color.Black
        Me.L_Group_Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_Group_Name.Location = New System.Drawing.Point(852, 3)
        Me.L_Group_Name.Name = "L_Group_Name"
        Me.L_Group_Name.Size = New System.Drawing.Size(390, 24)
        Me.L_Group_Name.TabIndex = 27
        Me.L_Group_Name.Text = "New Group Control"
        Me.L_Group_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_Store
        '
        Me.B_Store.Location = New System.Drawing.Point(988, 31)
        Me.B_Store.Name = "B_Store"
        Me.B_Store.Size = New System.Drawing.Size(87, 27)
        Me.B_Store.TabIndex = 28
        Me.B_Store.Text = "Store"
        Me.B_Store.UseVisualStyleBackColor = True
        Me.B_Store.Visible = False
        '
        'L_Input
        '
        Me.L_Input.ForeColor = System.Drawing.Color.Black
        Me.L_Input.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_Input.Location = New System.Drawing.Point(163, 531)
        Me.L_Input.Name = "L_Input"
        Me.L_Input.Size = New System.Drawing.Size(198, 18)
        Me.L_Input.TabIndex = 27
        Me.L_Input.Text = "select Input"
        Me.L_Input.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Channel
        '
        Me.L_Channel.ForeColor = System.Drawing.Color.Black
        Me.L_Channel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_Channel.Location = New System.Drawing.Point(497, 531)
        Me.L_Channel.Name = "L_Channel"
        Me.L_Channel.Size = New System.Drawing.Size(198, 18)
        Me.L_Channel.TabIndex = 27
        Me.L_Channel.Text = "select Channel"
        Me.L_Channel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CB_Link_Group_to_Member_List
        '
        Me.CB_Link_Group_to_Member_List.AutoSize = True
        Me.CB_Link_Group_to_Member_List.Checked = True
        Me.CB_Link_Group_to_Member_List.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Link_Group_to_Member_List.Location = New System.Drawing.Point(1202, 12)
        Me.CB_Link_Group_to_Member_List.Name = "CB_Link_Group_to_Member_List"
        Me.CB_Link_Group_to_Member_List.Size = New System.Drawing.Size(167, 19)
        Me.CB_Link_Group_to_Member_List.TabIndex = 31
        Me.CB_Link_Group_to_Member_List.Text = "Link Group to Member List"
        Me.CB_Link_Group_to_Member_List.UseVisualStyleBackColor = True
        Me.CB_Link_Group_to_Member_List.Visible = False
        '
        'L_Configuration
        '
        Me.L_Configuration.AutoSize = True
        Me.L_Configuration.BackColor = System.Drawing.Color.Transparent
        Me.L_Configuration.Font = New System.Drawing.Font("Segoe UI", 45.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.L_Configuration.ForeColor = System.Drawing.Color.DimGray
        Me.L_Configuration.Location = New System.Drawing.Point(6, 35)
        Me.L_Configuration.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Configuration.Name = "L_Configuration"
        Me.L_Configuration.Size = New System.Drawing.Size(323, 61)
        Me.L_Configuration.TabIndex = 30
        Me.L_Configuration.Text = "Configuration"
        '
        'B_Verify
        '
        Me.B_Verify.Location = New System.Drawing.Point(988, 55)
        Me.B_Verify.Name = "B_Verify"
        Me.B_Verify.Size = New System.Drawing.Size(87, 27)
        Me.B_Verify.TabIndex = 28
        Me.B_Verify.Text = "Verify"
        Me.B_Verify.UseVisualStyleBackColor = True
        Me.B_Verify.Visible = False
        '
        'TB_P_from
        '
        Me.TB_P_from.Location = New System.Drawing.Point(1081, 34)
        Me.TB_P_from.Name = "TB_P_from"
        Me.TB_P_from.Size = New System.Drawing.Size(20, 23)
        Me.TB_P_from.TabIndex = 36
        Me.TB_P_from.Visible = False
        '
        'TB_P_to
        '
        Me.TB_P_to.Location = New System.Drawing.Point(1081, 58)
        Me.TB_P_to.Name = "TB_P_to"
        Me.TB_P_to.Size = New System.Drawing.Size(20, 23)
        Me.TB_P_to.TabIndex = 36
        Me.TB_P_to.Visible = False
        '
        'PB_Heart_Beat_Group
        '
        Me.PB_Heart_Beat_Group.Image = My.Resources.Resources.new_Online_On
        Me.PB_Heart_Beat_Group.Location = New System.Drawing.Point(1382, 2)
        Me.PB_Heart_Beat_Group.Margin = New System.Windows.Forms.Padding(2)
        Me.PB_Heart_Beat_Group.Name = "PB_Heart_Beat_Group"
        Me.PB_Heart_Beat_Group.Size = New System.Drawing.Size(17, 17)
        Me.PB_Heart_Beat_Group.TabIndex = 29
        Me.PB_Heart_Beat_Group.TabStop = False
        Me.PB_Heart_Beat_Group.Visible = False
        '
        'PB_Symbol
        '
        Me.PB_Symbol.Image = CType(resources.GetObject("PB_Symbol.Image"), System.Drawing.Image)
        Me.PB_Symbol.Location = New System.Drawing.Point(8, 8)
        Me.PB_Symbol.Name = "PB_Symbol"
        Me.PB_Symbol.Size = New System.Drawing.Size(20, 20)
        Me.PB_Symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Symbol.TabIndex = 38
        Me.PB_Symbol.TabStop = False
        '
        'B_Replace_RENBELIX
        '
        Me.B_Replace_RENBELIX.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Replace_RENBELIX.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Replace_RENBELIX.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.B_Replace_RENBELIX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Replace_RENBELIX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Replace_RENBELIX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Replace_RENBELIX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Replace_RENBELIX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_Replace_RENBELIX.Location = New System.Drawing.Point(455, 284)
        Me.B_Replace_RENBELIX.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Replace_RENBELIX.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Replace_RENBELIX.My_Channel = Nothing
        Me.B_Replace_RENBELIX.My_Check_PW = False
        Me.B_Replace_RENBELIX.My_Delay_Percent = 0!
        Me.B_Replace_RENBELIX.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Replace_RENBELIX.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Replace_RENBELIX.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Replace_RENBELIX.My_Enabled = False
        Me.B_Replace_RENBELIX.My_FilterAndEQ = Nothing
        Me.B_Replace_RENBELIX.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Replace_RENBELIX.My_InputEQ = Nothing
        Me.B_Replace_RENBELIX.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Replace_RENBELIX.My_Suppress_Wheel = False
        Me.B_Replace_RENBELIX.My_Text = Nothing
        Me.B_Replace_RENBELIX.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Replace_RENBELIX.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Replace_RENBELIX.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Replace_RENBELIX.Name = "B_Replace_RENBELIX"
        Me.B_Replace_RENBELIX.Size = New System.Drawing.Size(110, 40)
        Me.B_Replace_RENBELIX.TabIndex = 32
        Me.B_Replace_RENBELIX.TabStop = False
        Me.B_Replace_RENBELIX.Text = "Replace RENBELIX"
        Me.B_Replace_RENBELIX.Use_Normal_Enabled = False
        Me.B_Replace_RENBELIX.UseVisualStyleBackColor = False
        '
        'CB_Show_selected_Groups
        '
        Me.CB_Show_selected_Groups.AutoCheck = False
        Me.CB_Show_selected_Groups.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Show_selected_Groups.Location = New System.Drawing.Point(565, 88)
        Me.CB_Show_selected_Groups.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Show_selected_Groups.My_Enabled = True
        Me.CB_Show_selected_Groups.My_Text = Nothing
        Me.CB_Show_selected_Groups.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Show_selected_Groups.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Show_selected_Groups.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Show_selected_Groups.Name = "CB_Show_selected_Groups"
        Me.CB_Show_selected_Groups.Size = New System.Drawing.Size(150, 40)
        Me.CB_Show_selected_Groups.TabIndex = 37
        Me.CB_Show_selected_Groups.Text = "Show selected Group"
        Me.CB_Show_selected_Groups.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Show_selected_Groups.UseVisualStyleBackColor = True
        '
        'B_Remove_Member
        '
        Me.B_Remove_Member.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Remove_Member.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Remove_Member.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Remove_Member.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Remove_Member.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Remove_Member.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Remove_Member.Location = New System.Drawing.Point(538, 477)
        Me.B_Remove_Member.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Remove_Member.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Remove_Member.My_Channel = Nothing
        Me.B_Remove_Member.My_Check_PW = False
        Me.B_Remove_Member.My_Delay_Percent = 0!
        Me.B_Remove_Member.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Remove_Member.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Remove_Member.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Remove_Member.My_Enabled = True
        Me.B_Remove_Member.My_FilterAndEQ = Nothing
        Me.B_Remove_Member.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Remove_Member.My_InputEQ = Nothing
        Me.B_Remove_Member.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Remove_Member.My_Suppress_Wheel = False
        Me.B_Remove_Member.My_Text = Nothing
        Me.B_Remove_Member.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Remove_Member.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Remove_Member.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Remove_Member.Name = "B_Remove_Member"
        Me.B_Remove_Member.Size = New System.Drawing.Size(177, 45)
        Me.B_Remove_Member.TabIndex = 1
        Me.B_Remove_Member.TabStop = False
        Me.B_Remove_Member.Text = "Remove Member"
        Me.B_Remove_Member.Use_Normal_Enabled = False
        Me.B_Remove_Member.UseVisualStyleBackColor = False
        '
        'B_Add_Member
        '
        Me.B_Add_Member.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Add_Member.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Add_Member.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Add_Member.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Add_Member.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Add_Member.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Add_Member.Location = New System.Drawing.Point(324, 477)
        Me.B_Add_Member.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Add_Member.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Add_Member.My_Channel = Nothing
        Me.B_Add_Member.My_Check_PW = False
        Me.B_Add_Member.My_Delay_Percent = 0!
        Me.B_Add_Member.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Add_Member.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Add_Member.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Add_Member.My_Enabled = True
        Me.B_Add_Member.My_FilterAndEQ = Nothing
        Me.B_Add_Member.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Add_Member.My_InputEQ = Nothing
        Me.B_Add_Member.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Add_Member.My_Suppress_Wheel = False
        Me.B_Add_Member.My_Text = Nothing
        Me.B_Add_Member.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Add_Member.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Add_Member.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Add_Member.Name = "B_Add_Member"
        Me.B_Add_Member.Size = New System.Drawing.Size(296, 45)
        Me.B_Add_Member.TabIndex = 1
        Me.B_Add_Member.TabStop = False
        Me.B_Add_Member.Text = "Add Member"
        Me.B_Add_Member.Use_Normal_Enabled = False
        Me.B_Add_Member.UseVisualStyleBackColor = False
        '
        'GB_Buttons
        '
        Me.GB_Buttons.Controls.Add(Me.PB_Logo)
        Me.GB_Buttons.Controls.Add(Me.CB_Volumina)
        Me.GB_Buttons.Controls.Add(Me.CB_Setup)
        Me.GB_Buttons.Controls.Add(Me.CB_Configuration)
        Me.GB_Buttons.Controls.Add(Me.CB_std_GC_OnOff)
        Me.GB_Buttons.Controls.Add(Me.B_Add_Control)
        Me.GB_Buttons.Controls.Add(Me.B_Remove_all_Controls)
        Me.GB_Buttons.Controls.Add(Me.B_Store_Preset)
        Me.GB_Buttons.Controls.Add(Me.B_Load_Preset)
        Me.GB_Buttons.Controls.Add(Me.L_Group_V_P_Name)
        Me.GB_Buttons.Location = New System.Drawing.Point(87, 55)
        Me.GB_Buttons.My_Body_Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.GB_Buttons.My_Border_Color = System.Drawing.Color.Gainsboro
        Me.GB_Buttons.My_Border_Enable = False
        Me.GB_Buttons.My_Border_Size = 0
        Me.GB_Buttons.My_Header_Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GB_Buttons.Name = "GB_Buttons"
        Me.GB_Buttons.Size = New System.Drawing.Size(915, 52)
        Me.GB_Buttons.TabIndex = 35
        Me.GB_Buttons.TabStop = False
        '
        'PB_Logo
        '
        Me.PB_Logo.ErrorImage = Nothing
        Me.PB_Logo.Image = My.Resources.Resources.MELRILIO_DSP2
        Me.PB_Logo.Location = New System.Drawing.Point(38, 1)
        Me.PB_Logo.Name = "PB_Logo"
        Me.PB_Logo.Size = New System.Drawing.Size(78, 50)
        Me.PB_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Logo.TabIndex = 38
        Me.PB_Logo.TabStop = False
        '
        'CB_Volumina
        '
        Me.CB_Volumina.AutoCheck = False
        Me.CB_Volumina.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Volumina.Checked = True
        Me.CB_Volumina.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Volumina.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Volumina.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Volumina.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.CB_Volumina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.CB_Volumina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Volumina.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Volumina.Location = New System.Drawing.Point(146, 11)
        Me.CB_Volumina.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Volumina.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Volumina.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Volumina.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Volumina.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Volumina.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Volumina.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Volumina.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Volumina.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Volumina.My_Enabled = False
        Me.CB_Volumina.My_Text = Nothing
        Me.CB_Volumina.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Volumina.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Volumina.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Volumina.Name = "CB_Volumina"
        Me.CB_Volumina.Size = New System.Drawing.Size(70, 50)
        Me.CB_Volumina.TabIndex = 37
        Me.CB_Volumina.Text = "Volumina"
        Me.CB_Volumina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Volumina.UseVisualStyleBackColor = False
        '
        'CB_Setup
        '
        Me.CB_Setup.AutoCheck = False
        Me.CB_Setup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Setup.Location = New System.Drawing.Point(72, 11)
        Me.CB_Setup.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Setup.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Setup.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Setup.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Setup.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Setup.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Setup.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Setup.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Setup.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Setup.My_Enabled = False
        Me.CB_Setup.My_Text = Nothing
        Me.CB_Setup.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Setup.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Setup.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Setup.Name = "CB_Setup"
        Me.CB_Setup.Size = New System.Drawing.Size(70, 50)
        Me.CB_Setup.TabIndex = 37
        Me.CB_Setup.Text = "Setup"
        Me.CB_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Setup.UseVisualStyleBackColor = True
        '
        'CB_Configuration
        '
        Me.CB_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Configuration.Checked = True
        Me.CB_Configuration.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Configuration.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Configuration.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Configuration.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.CB_Configuration.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.CB_Configuration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Configuration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Configuration.Location = New System.Drawing.Point(0, 11)
        Me.CB_Configuration.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_Configuration.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Configuration.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Configuration.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Configuration.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Configuration.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Configuration.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_Configuration.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_Configuration.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_Configuration.My_Enabled = False
        Me.CB_Configuration.My_Text = Nothing
        Me.CB_Configuration.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_Configuration.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_Configuration.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_Configuration.Name = "CB_Configuration"
        Me.CB_Configuration.Size = New System.Drawing.Size(70, 50)
        Me.CB_Configuration.TabIndex = 37
        Me.CB_Configuration.Text = "Config."
        Me.CB_Configuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Configuration.UseVisualStyleBackColor = False
        '
        'CB_std_GC_OnOff
        '
        Me.CB_std_GC_OnOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_std_GC_OnOff.AutoCheck = False
        Me.CB_std_GC_OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_GC_OnOff.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_GC_OnOff.FlatAppearance.BorderSize = 3
        Me.CB_std_GC_OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_std_GC_OnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_std_GC_OnOff.ForeColor = System.Drawing.Color.Gainsboro
        Me.CB_std_GC_OnOff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_std_GC_OnOff.Location = New System.Drawing.Point(222, 11)
        Me.CB_std_GC_OnOff.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_GC_OnOff.My_Enabled = False
        Me.CB_std_GC_OnOff.My_Text = Nothing
        Me.CB_std_GC_OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_GC_OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_GC_OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_GC_OnOff.Name = "CB_std_GC_OnOff"
        Me.CB_std_GC_OnOff.Size = New System.Drawing.Size(270, 50)
        Me.CB_std_GC_OnOff.TabIndex = 2
        Me.CB_std_GC_OnOff.TabStop = False
        Me.CB_std_GC_OnOff.Text = "Group Control" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Off"
        Me.CB_std_GC_OnOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_std_GC_OnOff.UseVisualStyleBackColor = False
        '
        'B_Add_Control
        '
        Me.B_Add_Control.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Add_Control.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Add_Control.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Add_Control.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Add_Control.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Add_Control.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Add_Control.Location = New System.Drawing.Point(498, 11)
        Me.B_Add_Control.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Add_Control.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Add_Control.My_Channel = Nothing
        Me.B_Add_Control.My_Check_PW = False
        Me.B_Add_Control.My_Delay_Percent = 0!
        Me.B_Add_Control.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Add_Control.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Add_Control.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Add_Control.My_Enabled = True
        Me.B_Add_Control.My_FilterAndEQ = Nothing
        Me.B_Add_Control.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Add_Control.My_InputEQ = Nothing
        Me.B_Add_Control.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Add_Control.My_Suppress_Wheel = False
        Me.B_Add_Control.My_Text = Nothing
        Me.B_Add_Control.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Add_Control.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Add_Control.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Add_Control.Name = "B_Add_Control"
        Me.B_Add_Control.Size = New System.Drawing.Size(87, 50)
        Me.B_Add_Control.TabIndex = 1
        Me.B_Add_Control.TabStop = False
        Me.B_Add_Control.Text = "Add"
        Me.B_Add_Control.Use_Normal_Enabled = False
        Me.B_Add_Control.UseVisualStyleBackColor = False
        '
        'B_Remove_all_Controls
        '
        Me.B_Remove_all_Controls.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Remove_all_Controls.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Remove_all_Controls.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Remove_all_Controls.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Remove_all_Controls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Remove_all_Controls.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Remove_all_Controls.Location = New System.Drawing.Point(592, 11)
        Me.B_Remove_all_Controls.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Remove_all_Controls.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Remove_all_Controls.My_Channel = Nothing
        Me.B_Remove_all_Controls.My_Check_PW = False
        Me.B_Remove_all_Controls.My_Delay_Percent = 0!
        Me.B_Remove_all_Controls.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Remove_all_Controls.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Remove_all_Controls.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Remove_all_Controls.My_Enabled = True
        Me.B_Remove_all_Controls.My_FilterAndEQ = Nothing
        Me.B_Remove_all_Controls.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Remove_all_Controls.My_InputEQ = Nothing
        Me.B_Remove_all_Controls.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Remove_all_Controls.My_Suppress_Wheel = False
        Me.B_Remove_all_Controls.My_Text = Nothing
        Me.B_Remove_all_Controls.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Remove_all_Controls.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Remove_all_Controls.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Remove_all_Controls.Name = "B_Remove_all_Controls"
        Me.B_Remove_all_Controls.Size = New System.Drawing.Size(87, 50)
        Me.B_Remove_all_Controls.TabIndex = 1
        Me.B_Remove_all_Controls.TabStop = False
        Me.B_Remove_all_Controls.Text = "Remove all"
        Me.B_Remove_all_Controls.Use_Normal_Enabled = False
        Me.B_Remove_all_Controls.UseVisualStyleBackColor = False
        '
        'B_Store_Preset
        '
        Me.B_Store_Preset.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Store_Preset.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Store_Preset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Store_Preset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Store_Preset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Store_Preset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Store_Preset.Location = New System.Drawing.Point(685, 11)
        Me.B_Store_Preset.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Store_Preset.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Store_Preset.My_Channel = Nothing
        Me.B_Store_Preset.My_Check_PW = False
        Me.B_Store_Preset.My_Delay_Percent = 0!
        Me.B_Store_Preset.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Store_Preset.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Store_Preset.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Store_Preset.My_Enabled = True
        Me.B_Store_Preset.My_FilterAndEQ = Nothing
        Me.B_Store_Preset.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Store_Preset.My_InputEQ = Nothing
        Me.B_Store_Preset.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Store_Preset.My_Suppress_Wheel = False
        Me.B_Store_Preset.My_Text = Nothing
        Me.B_Store_Preset.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Store_Preset.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Store_Preset.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Store_Preset.Name = "B_Store_Preset"
        Me.B_Store_Preset.Size = New System.Drawing.Size(105, 24)
        Me.B_Store_Preset.TabIndex = 1
        Me.B_Store_Preset.TabStop = False
        Me.B_Store_Preset.Text = "Store Volumina"
        Me.B_Store_Preset.Use_Normal_Enabled = False
        Me.B_Store_Preset.UseVisualStyleBackColor = False
        '
        'B_Load_Preset
        '
        Me.B_Load_Preset.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Load_Preset.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Load_Preset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.B_Load_Preset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.B_Load_Preset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Load_Preset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Load_Preset.Location = New System.Drawing.Point(796, 11)
        Me.B_Load_Preset.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Load_Preset.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Load_Preset.My_Channel = Nothing
        Me.B_Load_Preset.My_Check_PW = False
        Me.B_Load_Preset.My_Delay_Percent = 0!
        Me.B_Load_Preset.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Load_Preset.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Load_Preset.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Load_Preset.My_Enabled = True
        Me.B_Load_Preset.My_FilterAndEQ = Nothing
        Me.B_Load_Preset.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Load_Preset.My_InputEQ = Nothing
        Me.B_Load_Preset.My_Style = LANREVIO.MyButton.eMyButtonStyle.MyDefault
        Me.B_Load_Preset.My_Suppress_Wheel = False
        Me.B_Load_Preset.My_Text = Nothing
        Me.B_Load_Preset.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Load_Preset.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Load_Preset.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Load_Preset.Name = "B_Load_Preset"
        Me.B_Load_Preset.Size = New System.Drawing.Size(105, 24)
        Me.B_Load_Preset.TabIndex = 1
        Me.B_Load_Preset.TabStop = False
        Me.B_Load_Preset.Text = "Load Volumina"
        Me.B_Load_Preset.Use_Normal_Enabled = False
        Me.B_Load_Preset.UseVisualStyleBackColor = False
        '
        'L_Group_V_P_Name
        '
        Me.L_Group_V_P_Name.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_V_P_Name.ForeColor = System.Drawing.Color.Black
        Me.L_Group_V_P_Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_Group_V_P_Name.Location = New System.Drawing.Point(692, 41)
        Me.L_Group_V_P_Name.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Group_V_P_Name.My_BorderColor = System.Drawing.Color.Empty
        Me.L_Group_V_P_Name.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_Group_V_P_Name.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_Group_V_P_Name.My_H_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_Group_V_P_Name.My_V_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_Group_V_P_Name.Name = "L_Group_V_P_Name"
        Me.L_Group_V_P_Name.Size = New System.Drawing.Size(219, 17)
        Me.L_Group_V_P_Name.TabIndex = 27
        Me.L_Group_V_P_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GC_Container_Setup
        '
        Me.GC_Container_Setup.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.GC_Container_Setup.Location = New System.Drawing.Point(770, 420)
        Me.GC_Container_Setup.Margin = New System.Windows.Forms.Padding(2)
        Me.GC_Container_Setup.My_Name = "Setup"
        Me.GC_Container_Setup.Name = "GC_Container_Setup"
        Me.GC_Container_Setup.Size = New System.Drawing.Size(286, 186)
        Me.GC_Container_Setup.TabIndex = 33
        Me.GC_Container_Setup.Visible = False
        '
        'GC_Container_Separator
        '
        Me.GC_Container_Separator.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.GC_Container_Separator.Location = New System.Drawing.Point(1034, 135)
        Me.GC_Container_Separator.Margin = New System.Windows.Forms.Padding(2)
        Me.GC_Container_Separator.My_Name = "Separator"
        Me.GC_Container_Separator.Name = "GC_Container_Separator"
        Me.GC_Container_Separator.Size = New System.Drawing.Size(286, 248)
        Me.GC_Container_Separator.TabIndex = 33
        '
        'GC_Container_Volumina
        '
        Me.GC_Container_Volumina.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.GC_Container_Volumina.Location = New System.Drawing.Point(744, 135)
        Me.GC_Container_Volumina.Margin = New System.Windows.Forms.Padding(2)
        Me.GC_Container_Volumina.My_Name = "Volumina"
        Me.GC_Container_Volumina.Name = "GC_Container_Volumina"
        Me.GC_Container_Volumina.Size = New System.Drawing.Size(286, 248)
        Me.GC_Container_Volumina.TabIndex = 33
        '
        'L_RENBELIX
        '
        Me.L_RENBELIX.AutoSize = True
        Me.L_RENBELIX.BackColor = System.Drawing.Color.Transparent
        Me.L_RENBELIX.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.L_RENBELIX.ForeColor = System.Drawing.Color.DimGray
        Me.L_RENBELIX.Location = New System.Drawing.Point(10, 284)
        Me.L_RENBELIX.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_RENBELIX.My_BorderColor = System.Drawing.Color.Empty
        Me.L_RENBELIX.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_RENBELIX.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_RENBELIX.My_H_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_RENBELIX.My_V_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_RENBELIX.Name = "L_RENBELIX"
        Me.L_RENBELIX.Size = New System.Drawing.Size(89, 41)
        Me.L_RENBELIX.TabIndex = 30
        Me.L_RENBELIX.Text = "DSCs"
        '
        'L_Group
        '
        Me.L_Group.AutoSize = True
        Me.L_Group.BackColor = System.Drawing.Color.Transparent
        Me.L_Group.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.L_Group.ForeColor = System.Drawing.Color.DimGray
        Me.L_Group.Location = New System.Drawing.Point(10, 89)
        Me.L_Group.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Group.My_BorderColor = System.Drawing.Color.Empty
        Me.L_Group.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_Group.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_Group.My_H_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_Group.My_V_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_Group.Name = "L_Group"
        Me.L_Group.Size = New System.Drawing.Size(119, 41)
        Me.L_Group.TabIndex = 30
        Me.L_Group.Text = "Groups"
        '
        'L_Member
        '
        Me.L_Member.AutoSize = True
        Me.L_Member.BackColor = System.Drawing.Color.Transparent
        Me.L_Member.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.L_Member.ForeColor = System.Drawing.Color.DimGray
        Me.L_Member.Location = New System.Drawing.Point(11, 508)
        Me.L_Member.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Member.My_BorderColor = System.Drawing.Color.Empty
        Me.L_Member.My_Disabled_BackColor = System.Drawing.Color.Empty
        Me.L_Member.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.L_Member.My_H_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_Member.My_V_TextFormatFlag = System.Windows.Forms.TextFormatFlags.Default
        Me.L_Member.Name = "L_Member"
        Me.L_Member.Size = New System.Drawing.Size(150, 41)
        Me.L_Member.TabIndex = 30
        Me.L_Member.Text = "Members"
        '
        'B_Close_Group
        '
        Me.B_Close_Group.BackColor = System.Drawing.Color.Transparent
        Me.B_Close_Group.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_Close_Group.FlatAppearance.BorderSize = 0
        Me.B_Close_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.B_Close_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Close_Group.Font = New System.Drawing.Font("Segoe UI Symbol", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Close_Group.Image = My.Resources.Resources.New_Close_17_17
        Me.B_Close_Group.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_Close_Group.Location = New System.Drawing.Point(1468, 2)
        Me.B_Close_Group.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Close_Group.Name = "B_Close_Group"
        Me.B_Close_Group.Size = New System.Drawing.Size(30, 28)
        Me.B_Close_Group.TabIndex = 25
        Me.B_Close_Group.UseVisualStyleBackColor = False
        '
        'B_Maximize_Reduce_Group
        '
        Me.B_Maximize_Reduce_Group.BackColor = System.Drawing.Color.Transparent
        Me.B_Maximize_Reduce_Group.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_Maximize_Reduce_Group.FlatAppearance.BorderSize = 0
        Me.B_Maximize_Reduce_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Peru
        Me.B_Maximize_Reduce_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Maximize_Reduce_Group.Font = New System.Drawing.Font("Segoe UI Symbol", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Maximize_Reduce_Group.Image = CType(resources.GetObject("B_Maximize_Reduce_Group.Image"), System.Drawing.Image)
        Me.B_Maximize_Reduce_Group.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_Maximize_Reduce_Group.Location = New System.Drawing.Point(1439, 2)
        Me.B_Maximize_Reduce_Group.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Maximize_Reduce_Group.Name = "B_Maximize_Reduce_Group"
        Me.B_Maximize_Reduce_Group.Size = New System.Drawing.Size(30, 28)
        Me.B_Maximize_Reduce_Group.TabIndex = 26
        Me.B_Maximize_Reduce_Group.UseVisualStyleBackColor = False
        '
        'B_Minimize_Group
        '
        Me.B_Minimize_Group.BackColor = System.Drawing.Color.Transparent
        Me.B_Minimize_Group.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_Minimize_Group.FlatAppearance.BorderSize = 0
        Me.B_Minimize_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Peru
        Me.B_Minimize_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Minimize_Group.Font = New System.Drawing.Font("Segoe UI Symbol", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Minimize_Group.Image = CType(resources.GetObject("B_Minimize_Group.Image"), System.Drawing.Image)
        Me.B_Minimize_Group.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_Minimize_Group.Location = New System.Drawing.Point(1410, 2)
        Me.B_Minimize_Group.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Minimize_Group.Name = "B_Minimize_Group"
        Me.B_Minimize_Group.Size = New System.Drawing.Size(30, 28)
        Me.B_Minimize_Group.TabIndex = 26
        Me.B_Minimize_Group.UseVisualStyleBackColor = False
        '
        'SS_Status
        '
        Me.SS_Status.BackColor = System.Drawing.Color.RoyalBlue
        Me.SS_Status.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.SS_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.SS_Status_Status, Me.TS_Status})
        Me.SS_Status.Location = New System.Drawing.Point(0, 704)
        Me.SS_Status.Name = "SS_Status"
        Me.SS_Status.Padding = New System.Windows.Forms.Padding(2, 0, 16, 0)
        Me.SS_Status.Size = New System.Drawing.Size(1689, 22)
        Me.SS_Status.TabIndex = 4
        Me.SS_Status.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'SS_Status_Status
        '
        Me.SS_Status_Status.ForeColor = System.Drawing.Color.White
        Me.SS_Status_Status.Name = "SS_Status_Status"
        Me.SS_Status_Status.Size = New System.Drawing.Size(0, 17)
        '
        'TS_Status
        '
        Me.TS_Status.ForeColor = System.Drawing.Color.White
        Me.TS_Status.Name = "TS_Status"
        Me.TS_Status.Size = New System.Drawing.Size(39, 17)
        Me.TS_Status.Text = "Status"
        '
        'DGV_RENBELIX_List
        '
        Me.DGV_RENBELIX_List.AllowUserToAddRows = False
        Me.DGV_RENBELIX_List.AllowUserToDeleteRows = False
        Me.DGV_RENBELIX_List.AllowUserToResizeColumns = False
        Me.DGV_RENBELIX_List.AllowUserToResizeRows = False
        Me.DGV_RENBELIX_List.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.DGV_RENBELIX_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_RENBELIX_List.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGV_RENBELIX_List.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_RENBELIX_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_RENBELIX_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_RENBELIX_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C_RENBELIX_List_Nr, Me.C_RENBELIX_List_ID, Me.C_RENBELIX_List_Name, Me.C_RENBELIX_List_Model_Nr, Me.C_RENBELIX_List_Status, Me.C_RENBELIX_List_MAC_Short, Me.C_RENBELIX_List_NrIn, Me.C_RENBELIX_List_NrCh, Me.C_Dummy})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_RENBELIX_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_RENBELIX_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_RENBELIX_List.EnableHeadersVisualStyles = False
        Me.DGV_RENBELIX_List.Location = New System.Drawing.Point(12, 330)
        Me.DGV_RENBELIX_List.Name = "DGV_RENBELIX_List"
        Me.DGV_RENBELIX_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_RENBELIX_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_RENBELIX_List.RowHeadersWidth = 25
        Me.DGV_RENBELIX_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.DGV_RENBELIX_List.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_RENBELIX_List.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_RENBELIX_List.Size = New System.Drawing.Size(703, 120)
        Me.DGV_RENBELIX_List.TabIndex = 0
        Me.DGV_RENBELIX_List.TabStop = False
        '
        'C_RENBELIX_List_Nr
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_RENBELIX_List_Nr.DefaultCellStyle = DataGridViewCellStyle5
        Me.C_RENBELIX_List_Nr.HeaderText = "Nr"
        Me.C_RENBELIX_List_Nr.MaxInputLength = 2
        Me.C_RENBELIX_List_Nr.MinimumWidth = 6
        Me.C_RENBELIX_List_Nr.Name = "C_RENBELIX_List_Nr"
        Me.C_RENBELIX_List_Nr.ReadOnly = True
        Me.C_RENBELIX_List_Nr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_RENBELIX_List_Nr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_RENBELIX_List_Nr.Visible = False
        Me.C_RENBELIX_List_Nr.Width = 30
        '
        'C_RENBELIX_List_ID
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_RENBELIX_List_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.C_RENBELIX_List_ID.HeaderText = "ID"
        Me.C_RENBELIX_List_ID.MinimumWidth = 6
        Me.C_RENBELIX_List_ID.Name = "C_RENBELIX_List_ID"
        Me.C_RENBELIX_List_ID.ReadOnly = True
        Me.C_RENBELIX_List_ID.Width = 30
        '
        'C_RENBELIX_List_Name
        '
        Me.C_RENBELIX_List_Name.HeaderText = "Name"
        Me.C_RENBELIX_List_Name.MaxInputLength = 100
        Me.C_RENBELIX_List_Name.MinimumWidth = 6
        Me.C_RENBELIX_List_Name.Name = "C_RENBELIX_List_Name"
        Me.C_RENBELIX_List_Name.ReadOnly = True
        Me.C_RENBELIX_List_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_RENBELIX_List_Name.Width = 150
        '
        'C_RENBELIX_List_Model_Nr
        '
        Me.C_RENBELIX_List_Model_Nr.HeaderText = "RENBELIX Model Nr"
        Me.C_RENBELIX_List_Model_Nr.MinimumWidth = 8
        Me.C_RENBELIX_List_Model_Nr.Name = "C_RENBELIX_List_Model_Nr"
        Me.C_RENBELIX_List_Model_Nr.ReadOnly = True
        Me.C_RENBELIX_List_Model_Nr.Visible = False
        Me.C_RENBELIX_List_Model_Nr.Width = 150
        '
        'C_RENBELIX_List_Status
        '
        Me.C_RENBELIX_List_Status.HeaderText = "Status"
        Me.C_RENBELIX_List_Status.MinimumWidth = 6
        Me.C_RENBELIX_List_Status.Name = "C_RENBELIX_List_Status"
        Me.C_RENBELIX_List_Status.ReadOnly = True
        Me.C_RENBELIX_List_Status.Width = 125
        '
        'C_RENBELIX_List_MAC_Short
        '
        Me.C_RENBELIX_List_MAC_Short.HeaderText = "MAC Short"
        Me.C_RENBELIX_List_MAC_Short.MinimumWidth = 6
        Me.C_RENBELIX_List_MAC_Short.Name = "C_RENBELIX_List_MAC_Short"
        Me.C_RENBELIX_List_MAC_Short.ReadOnly = True
        Me.C_RENBELIX_List_MAC_Short.Width = 125
        '
        'C_RENBELIX_List_NrIn
        '
        Me.C_RENBELIX_List_NrIn.HeaderText = "NrIn"
        Me.C_RENBELIX_List_NrIn.MinimumWidth = 8
        Me.C_RENBELIX_List_NrIn.Name = "C_RENBELIX_List_NrIn"
        Me.C_RENBELIX_List_NrIn.ReadOnly = True
        Me.C_RENBELIX_List_NrIn.Visible = False
        Me.C_RENBELIX_List_NrIn.Width = 150
        '
        'C_RENBELIX_List_NrCh
        '
        Me.C_RENBELIX_List_NrCh.HeaderText = "NrCh"
        Me.C_RENBELIX_List_NrCh.MinimumWidth = 8
        Me.C_RENBELIX_List_NrCh.Name = "C_RENBELIX_List_NrCh"
        Me.C_RENBELIX_List_NrCh.ReadOnly = True
        Me.C_RENBELIX_List_NrCh.Visible = False
        Me.C_RENBELIX_List_NrCh.Width = 150
        '
        'C_Dummy
        '
        Me.C_Dummy.HeaderText = ""
        Me.C_Dummy.MinimumWidth = 8
        Me.C_Dummy.Name = "C_Dummy"
        Me.C_Dummy.ReadOnly = True
        Me.C_Dummy.Width = 400
        '
        'DGV_Group_List
        '
        Me.DGV_Group_List.AllowUserToAddRows = False
        Me.DGV_Group_List.AllowUserToDeleteRows = False
        Me.DGV_Group_List.AllowUserToResizeColumns = False
        Me.DGV_Group_List.AllowUserToResizeRows = False
        Me.DGV_Group_List.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.DGV_Group_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Group_List.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGV_Group_List.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Group_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Group_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Group_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C_Group_Nr, Me.C_Group_Name, Me.C_Group_Members, Me.C_Group_Memo, Me.C_Group_Layer, Me.C_Group_Dummy})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Group_List.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_Group_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_Group_List.EnableHeadersVisualStyles = False
        Me.DGV_Group_List.Location = New System.Drawing.Point(12, 135)
        Me.DGV_Group_List.Name = "DGV_Group_List"
        Me.DGV_Group_List.RowHeadersWidth = 25
        Me.DGV_Group_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.DGV_Group_List.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Group_List.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Group_List.Size = New System.Drawing.Size(703, 130)
        Me.DGV_Group_List.TabIndex = 0
        Me.DGV_Group_List.TabStop = False
        '
        'DGV_Member_List
        '
        Me.DGV_Member_List.AllowUserToAddRows = False
        Me.DGV_Member_List.AllowUserToDeleteRows = False
        Me.DGV_Member_List.AllowUserToResizeColumns = False
        Me.DGV_Member_List.AllowUserToResizeRows = False
        Me.DGV_Member_List.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.DGV_Member_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Member_List.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGV_Member_List.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Member_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_Member_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Member_List.EnableHeadersVisualStyles = False
        Me.DGV_Member_List.Location = New System.Drawing.Point(12, 554)
        Me.DGV_Member_List.Name = "DGV_Member_List"
        Me.DGV_Member_List.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGV_Member_List.RowHeadersWidth = 25
        Me.DGV_Member_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.DGV_Member_List.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV_Member_List.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Member_List.Size = New System.Drawing.Size(703, 120)
        Me.DGV_Member_List.TabIndex = 0
        Me.DGV_Member_List.TabStop = False
        '
        'C_Group_Nr
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Group_Nr.DefaultCellStyle = DataGridViewCellStyle12
        Me.C_Group_Nr.HeaderText = "Nr"
        Me.C_Group_Nr.MaxInputLength = 2
        Me.C_Group_Nr.MinimumWidth = 6
        Me.C_Group_Nr.Name = "C_Group_Nr"
        Me.C_Group_Nr.ReadOnly = True
        Me.C_Group_Nr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Group_Nr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Group_Nr.Width = 30
        '
        'C_Group_Name
        '
        Me.C_Group_Name.HeaderText = "Name (edit)"
        Me.C_Group_Name.MaxInputLength = 100
        Me.C_Group_Name.MinimumWidth = 6
        Me.C_Group_Name.Name = "C_Group_Name"
        Me.C_Group_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Group_Name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Group_Name.Width = 150
        '
        'C_Group_Members
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Group_Members.DefaultCellStyle = DataGridViewCellStyle13
        Me.C_Group_Members.HeaderText = "Members"
        Me.C_Group_Members.MinimumWidth = 6
        Me.C_Group_Members.Name = "C_Group_Members"
        Me.C_Group_Members.ReadOnly = True
        Me.C_Group_Members.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Group_Members.Width = 125
        '
        'C_Group_Memo
        '
        Me.C_Group_Memo.HeaderText = "Memo (edit)"
        Me.C_Group_Memo.MinimumWidth = 6
        Me.C_Group_Memo.Name = "C_Group_Memo"
        Me.C_Group_Memo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Group_Memo.Width = 350
        '
        'C_Group_Layer
        '
        Me.C_Group_Layer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.C_Group_Layer.HeaderText = "Layer"
        Me.C_Group_Layer.MinimumWidth = 8
        Me.C_Group_Layer.Name = "C_Group_Layer"
        Me.C_Group_Layer.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Group_Layer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Group_Layer.Visible = False
        Me.C_Group_Layer.Width = 50
        '
        'C_Group_Dummy
        '
        Me.C_Group_Dummy.HeaderText = ""
        Me.C_Group_Dummy.MinimumWidth = 8
        Me.C_Group_Dummy.Name = "C_Group_Dummy"
        Me.C_Group_Dummy.Width = 150
        '
        'GC
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1689, 726)
        Me.ControlBox = False
        Me.Controls.Add(Me.PB_Symbol)
        Me.Controls.Add(Me.B_Replace_RENBELIX)
        Me.Controls.Add(Me.CB_Show_selected_Groups)
        Me.Controls.Add(Me.B_Remove_Member)
        Me.Controls.Add(Me.B_Add_Member)
        Me.Controls.Add(Me.TB_P_to)
        Me.Controls.Add(Me.GB_Buttons)
        Me.Controls.Add(Me.TB_P_from)
        Me.Controls.Add(Me.GC_Container_Setup)
        Me.Controls.Add(Me.B_Store)
        Me.Controls.Add(Me.GC_Container_Separator)
        Me.Controls.Add(Me.B_Verify)
        Me.Controls.Add(Me.GC_Container_Volumina)
        Me.Controls.Add(Me.CB_Link_Group_to_Member_List)
        Me.Controls.Add(Me.L_Channel)
        Me.Controls.Add(Me.L_Input)
        Me.Controls.Add(Me.L_RENBELIX)
        Me.Controls.Add(Me.L_Configuration)
        Me.Controls.Add(Me.L_Group)
        Me.Controls.Add(Me.L_Member)
        Me.Controls.Add(Me.PB_Heart_Beat_Group)
        Me.Controls.Add(Me.L_Group_Name)
        Me.Controls.Add(Me.B_Close_Group)
        Me.Controls.Add(Me.B_Maximize_Reduce_Group)
        Me.Controls.Add(Me.B_Minimize_Group)
        Me.Controls.Add(Me.SS_Status)
        Me.Controls.Add(Me.DGV_RENBELIX_List)
        Me.Controls.Add(Me.DGV_Group_List)
        Me.Controls.Add(Me.DGV_Member_List)
        Me.Controls.Add(Me.MS_Group_Control)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MS_Group_Control
        Me.MinimumSize = New System.Drawing.Size(1047, 726)
        Me.Name = "GC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Group Control"
        Me.MS_Group_Control.ResumeLayout(False)
        Me.MS_Group_Control.PerformLayout()
        CType(Me.PB_Heart_Beat_Group, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Buttons.ResumeLayout(False)
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SS_Status.ResumeLayout(False)
        Me.SS_Status.PerformLayout()
        CType(Me.DGV_RENBELIX_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Group_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Member_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
