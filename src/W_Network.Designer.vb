<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class W_Network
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV_Network_List = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CMS_avialable_IPs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Timer_Scan_List = New System.Windows.Forms.Timer(Me.components)
        Me.CB_Scan_List = New System.Windows.Forms.CheckBox()
        Me.CB_Scan_Network = New System.Windows.Forms.CheckBox()
        Me.B_IP_and_MAC = New System.Windows.Forms.PictureBox()
        Me.B_Mute_and_Volume = New System.Windows.Forms.PictureBox()
        Me.CB_CleanList = New System.Windows.Forms.CheckBox()
        Me.RTB_Log = New System.Windows.Forms.RichTextBox()
        Me.L_Log = New System.Windows.Forms.Label()
        Me.CB_Clear = New System.Windows.Forms.CheckBox()
        Me.CB_Show_Log = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer_available_IPs = New System.Windows.Forms.Timer(Me.components)
        Me.CB_Auto_Connect = New System.Windows.Forms.CheckBox()
        Me.L_IP = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CB_Checkout_LAN = New System.Windows.Forms.CheckBox()
        Me.Timer_Flag_watching = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Checkout_LAN = New System.Windows.Forms.Timer(Me.components)
        Me.CBox_Group_Nr = New System.Windows.Forms.ComboBox()
        Me.L_Group = New System.Windows.Forms.Label()
        Me.CB_Debug = New System.Windows.Forms.CheckBox()
        Me.CB_Group_Control = New System.Windows.Forms.CheckBox()
        Me.C_select = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.C_Mute1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute6 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute7 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Mute8 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Volume1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Volume8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_USB = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_LAN = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_Group_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Member_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Info = New System.Windows.Forms.DataGridViewImageColumn()
        Me.C_IP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_MAC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_RENBELIXNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV_Network_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B_IP_and_MAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B_Mute_and_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV_Network_List
        '
        Me.DGV_Network_List.AllowUserToAddRows = False
        Me.DGV_Network_List.AllowUserToDeleteRows = False
        Me.DGV_Network_List.AllowUserToResizeRows = False
        Me.DGV_Network_List.BackgroundColor = System.Drawing.Color.DimGray
        Me.DGV_Network_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Network_List.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGV_Network_List.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV_Network_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Network_List.ColumnHeadersHeight = Column_USB
        Me.DGV_Network_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Network_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C_select, Me.C_Mute1, Me.C_Mute2, Me.C_Mute3, Me.C_Mute4, Me.C_Mute5, Me.C_Mute6, Me.C_Mute7, Me.C_Mute8, Me.C_Volume1, Me.C_Volume2, Me.C_Volume3, Me.C_Volume4, Me.C_Volume5, Me.C_Volume6, Me.C_Volume7, Me.C_Volume8, Me.C_USB, Me.C_LAN, Me.C_Group_Nr, Me.C_ID, Me.C_Name, Me.C_Model, Me.C_Member_Status, Me.C_Info, Me.C_IP, Me.C_MAC, Me.C_RENBELIXNr})
        Me.DGV_Network_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_Network_List.EnableHeadersVisualStyles = False
        Me.DGV_Network_List.GridColor = System.Drawing.Color.White
        Me.DGV_Network_List.Location = New System.Drawing.Point(5, 60)
        Me.DGV_Network_List.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DGV_Network_List.Name = "DGV_Network_List"
        Me.DGV_Network_List.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Network_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Network_List.RowHeadersVisible = False
        Me.DGV_Network_List.RowHeadersWidth = 62
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.DGV_Network_List.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Network_List.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGV_Network_List.Size = New System.Drawing.Size(928, 50)
        Me.DGV_Network_List.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CMS_avialable_IPs
        '
        Me.CMS_avialable_IPs.ImageScalingSize = New System.Drawing.Size(Column_Info, Column_Info)
        Me.CMS_avialable_IPs.Name = "ContextMenuStrip1"
        Me.CMS_avialable_IPs.Size = New System.Drawing.Size(61, 4)
        '
        'Timer_Scan_List
        '
        Me.Timer_Scan_List.Interval = 333
        '
        'CB_Scan_List
        '
        Me.CB_Scan_List.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Scan_List.AutoCheck = False
        Me.CB_Scan_List.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Scan_List.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Scan_List.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Scan_List.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpProvider1.SetHelpString(Me.CB_Scan_List, "")
        Me.CB_Scan_List.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Scan_List.Location = New System.Drawing.Point(303, 27)
        Me.CB_Scan_List.Name = "CB_Scan_List"
        Me.HelpProvider1.SetShowHelp(Me.CB_Scan_List, True)
        Me.CB_Scan_List.Size = New System.Drawing.Size(106, column_MAC)
        Me.CB_Scan_List.TabIndex = 3
        Me.CB_Scan_List.Text = "Scan List"
        Me.CB_Scan_List.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Scan_List.UseVisualStyleBackColor = False
        '
        'CB_Scan_Network
        '
        Me.CB_Scan_Network.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Scan_Network.AutoCheck = False
        Me.CB_Scan_Network.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Scan_Network.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Scan_Network.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Scan_Network.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Scan_Network.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Scan_Network.Location = New System.Drawing.Point(415, 27)
        Me.CB_Scan_Network.Name = "CB_Scan_Network"
        Me.CB_Scan_Network.Size = New System.Drawing.Size(128, column_MAC)
        Me.CB_Scan_Network.TabIndex = 4
        Me.CB_Scan_Network.Text = "Scan Network"
        Me.CB_Scan_Network.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Scan_Network.UseVisualStyleBackColor = False
        '
        'B_IP_and_MAC
        '
        Me.B_IP_and_MAC.Image = My.Resources.Resources.Arrow_Right
        Me.B_IP_and_MAC.Location = New System.Drawing.Point(874, 5)
        Me.B_IP_and_MAC.Name = "B_IP_and_MAC"
        Me.B_IP_and_MAC.Size = New System.Drawing.Size(Column_USB, Column_USB)
        Me.B_IP_and_MAC.TabIndex = 29
        Me.B_IP_and_MAC.TabStop = False
        '
        'B_Mute_and_Volume
        '
        Me.B_Mute_and_Volume.Image = My.Resources.Resources.Arrow_Left
        Me.B_Mute_and_Volume.Location = New System.Drawing.Point(5, 5)
        Me.B_Mute_and_Volume.Name = "B_Mute_and_Volume"
        Me.B_Mute_and_Volume.Size = New System.Drawing.Size(Column_USB, Column_USB)
        Me.B_Mute_and_Volume.TabIndex = 29
        Me.B_Mute_and_Volume.TabStop = False
        '
        'CB_CleanList
        '
        Me.CB_CleanList.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_CleanList.AutoCheck = False
        Me.CB_CleanList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_CleanList.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_CleanList.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_CleanList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_CleanList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_CleanList.Location = New System.Drawing.Point(756, 27)
        Me.CB_CleanList.Name = "CB_CleanList"
        Me.CB_CleanList.Size = New System.Drawing.Size(70, column_MAC)
        Me.CB_CleanList.TabIndex = 6
        Me.CB_CleanList.Text = "Clean List"
        Me.CB_CleanList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_CleanList.UseVisualStyleBackColor = False
        '
        'RTB_Log
        '
        Me.RTB_Log.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RTB_Log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTB_Log.Location = New System.Drawing.Point(73, 118)
        Me.RTB_Log.Name = "RTB_Log"
        Me.RTB_Log.Size = New System.Drawing.Size(859, 117)
        Me.RTB_Log.TabIndex = 43
        Me.RTB_Log.Text = ""
        '
        'L_Log
        '
        Me.L_Log.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Log.Location = New System.Drawing.Point(5, 117)
        Me.L_Log.Name = "L_Log"
        Me.L_Log.Size = New System.Drawing.Size(70, Column_ID)
        Me.L_Log.TabIndex = 44
        Me.L_Log.Text = "Log"
        '
        'CB_Clear
        '
        Me.CB_Clear.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Clear.AutoCheck = False
        Me.CB_Clear.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Clear.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Clear.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Clear.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_Clear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Clear.Location = New System.Drawing.Point(5, 140)
        Me.CB_Clear.Name = "CB_Clear"
        Me.CB_Clear.Size = New System.Drawing.Size(62, column_MAC)
        Me.CB_Clear.TabIndex = 8
        Me.CB_Clear.Text = "Clear"
        Me.CB_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Clear.UseVisualStyleBackColor = False
        '
        'CB_Show_Log
        '
        Me.CB_Show_Log.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Show_Log.AutoCheck = False
        Me.CB_Show_Log.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Show_Log.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Show_Log.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Show_Log.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Show_Log.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Show_Log.Location = New System.Drawing.Point(832, 27)
        Me.CB_Show_Log.Name = "CB_Show_Log"
        Me.CB_Show_Log.Size = New System.Drawing.Size(70, column_MAC)
        Me.CB_Show_Log.TabIndex = 7
        Me.CB_Show_Log.Text = "Hide Log"
        Me.CB_Show_Log.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Show_Log.UseVisualStyleBackColor = False
        '
        'Timer_available_IPs
        '
        Me.Timer_available_IPs.Interval = 3000
        '
        'CB_Auto_Connect
        '
        Me.CB_Auto_Connect.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Auto_Connect.AutoCheck = False
        Me.CB_Auto_Connect.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Auto_Connect.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Auto_Connect.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Auto_Connect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Auto_Connect.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_Auto_Connect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Auto_Connect.Location = New System.Drawing.Point(197, 27)
        Me.CB_Auto_Connect.Name = "CB_Auto_Connect"
        Me.CB_Auto_Connect.Size = New System.Drawing.Size(100, column_MAC)
        Me.CB_Auto_Connect.TabIndex = 2
        Me.CB_Auto_Connect.Text = "Auto Connect"
        Me.CB_Auto_Connect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Auto_Connect.UseVisualStyleBackColor = False
        '
        'L_IP
        '
        Me.L_IP.BackColor = System.Drawing.Color.Transparent
        Me.L_IP.ForeColor = System.Drawing.Color.White
        Me.L_IP.Location = New System.Drawing.Point(652, 5)
        Me.L_IP.Name = "L_IP"
        Me.L_IP.Size = New System.Drawing.Size(191, Column_USB)
        Me.L_IP.TabIndex = 45
        Me.L_IP.Text = "Network"
        Me.L_IP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CB_Checkout_LAN
        '
        Me.CB_Checkout_LAN.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Checkout_LAN.AutoCheck = False
        Me.CB_Checkout_LAN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Checkout_LAN.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Checkout_LAN.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Checkout_LAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Checkout_LAN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Checkout_LAN.Location = New System.Drawing.Point(655, 27)
        Me.CB_Checkout_LAN.Name = "CB_Checkout_LAN"
        Me.CB_Checkout_LAN.Size = New System.Drawing.Size(95, column_MAC)
        Me.CB_Checkout_LAN.TabIndex = 5
        Me.CB_Checkout_LAN.Text = "Checkout LAN"
        Me.CB_Checkout_LAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Checkout_LAN.UseVisualStyleBackColor = False
        '
        'Timer_Flag_watching
        '
        Me.Timer_Flag_watching.Interval = 333
        '
        'Timer_Checkout_LAN
        '
        Me.Timer_Checkout_LAN.Interval = 1500
        '
        'CBox_Group_Nr
        '
        Me.CBox_Group_Nr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CBox_Group_Nr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBox_Group_Nr.FormattingEnabled = True
        Me.CBox_Group_Nr.ItemHeight = 13
        Me.CBox_Group_Nr.Location = New System.Drawing.Point(45, 30)
        Me.CBox_Group_Nr.Name = "CBox_Group_Nr"
        Me.CBox_Group_Nr.Size = New System.Drawing.Size(146, Column_Name)
        Me.CBox_Group_Nr.TabIndex = 1
        '
        'L_Group
        '
        Me.L_Group.AutoSize = True
        Me.L_Group.Location = New System.Drawing.Point(2, 33)
        Me.L_Group.Name = "L_Group"
        Me.L_Group.Size = New System.Drawing.Size(40, 13)
        Me.L_Group.TabIndex = 47
        Me.L_Group.Text = "Group"
        '
        'CB_Debug
        '
        Me.CB_Debug.AutoSize = True
        Me.CB_Debug.Checked = True
        Me.CB_Debug.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Debug.Location = New System.Drawing.Point(8, 174)
        Me.CB_Debug.Name = "CB_Debug"
        Me.CB_Debug.Size = New System.Drawing.Size(61, Column_USB)
        Me.CB_Debug.TabIndex = 48
        Me.CB_Debug.Text = "Debug"
        Me.CB_Debug.UseVisualStyleBackColor = True
        '
        'CB_Group_Control
        '
        Me.CB_Group_Control.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Group_Control.AutoCheck = False
        Me.CB_Group_Control.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Group_Control.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Group_Control.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CB_Group_Control.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Group_Control.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CB_Group_Control.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_Group_Control.Location = New System.Drawing.Point(549, 27)
        Me.CB_Group_Control.Name = "CB_Group_Control"
        Me.CB_Group_Control.Size = New System.Drawing.Size(100, column_MAC)
        Me.CB_Group_Control.TabIndex = 2
        Me.CB_Group_Control.Text = "Group Control"
        Me.CB_Group_Control.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Group_Control.UseVisualStyleBackColor = False
        '
        'C_select
        '
        Me.C_select.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C_select.DefaultCellStyle = DataGridViewCellStyle4
        Me.C_select.Frozen = True
        Me.C_select.HeaderText = "select"
        Me.C_select.MinimumWidth = 8
        Me.C_select.Name = "C_select"
        Me.C_select.ReadOnly = True
        Me.C_select.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_select.Visible = False
        Me.C_select.Width = 60
        '
        'C_Mute1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = Nothing
        Me.C_Mute1.DefaultCellStyle = DataGridViewCellStyle5
        Me.C_Mute1.Frozen = True
        Me.C_Mute1.HeaderText = "M1"
        Me.C_Mute1.MinimumWidth = 8
        Me.C_Mute1.Name = "C_Mute1"
        Me.C_Mute1.ReadOnly = True
        Me.C_Mute1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Mute1.ToolTipText = "click to toggle mute"
        Me.C_Mute1.Width = column_MAC
        '
        'C_Mute2
        '
        Me.C_Mute2.Frozen = True
        Me.C_Mute2.HeaderText = "M2"
        Me.C_Mute2.MinimumWidth = 8
        Me.C_Mute2.Name = "C_Mute2"
        Me.C_Mute2.ReadOnly = True
        Me.C_Mute2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Mute2.ToolTipText = "click to toggle mute"
        Me.C_Mute2.Width = column_MAC
        '
        'C_Mute3
        '
        Me.C_Mute3.Frozen = True
        Me.C_Mute3.HeaderText = "M3"
        Me.C_Mute3.MinimumWidth = 8
        Me.C_Mute3.Name = "C_Mute3"
        Me.C_Mute3.ReadOnly = True
        Me.C_Mute3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Mute3.ToolTipText = "click to toggle mute"
        Me.C_Mute3.Width = column_MAC
        '
        'C_Mute4
        '
        Me.C_Mute4.Frozen = True
        Me.C_Mute4.HeaderText = "M4"
        Me.C_Mute4.MinimumWidth = 8
        Me.C_Mute4.Name = "C_Mute4"
        Me.C_Mute4.ReadOnly = True
        Me.C_Mute4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Mute4.ToolTipText = "click to toggle mute"
        Me.C_Mute4.Width = column_MAC
        '
        'C_Mute5
        '
        Me.C_Mute5.Frozen = True
        Me.C_Mute5.HeaderText = "M5"
        Me.C_Mute5.MinimumWidth = 8
        Me.C_Mute5.Name = "C_Mute5"
        Me.C_Mute5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C_Mute5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.C_Mute5.Width = column_MAC
        '
        'C_Mute6
        '
        Me.C_Mute6.Frozen = True
        Me.C_Mute6.HeaderText = "M6"
        Me.C_Mute6.MinimumWidth = 8
        Me.C_Mute6.Name = "C_Mute6"
        Me.C_Mute6.Width = column_MAC
        '
        'C_Mute7
        '
        Me.C_Mute7.Frozen = True
        Me.C_Mute7.HeaderText = "M7"
        Me.C_Mute7.MinimumWidth = 8
        Me.C_Mute7.Name = "C_Mute7"
        Me.C_Mute7.Width = column_MAC
        '
        'C_Mute8
        '
        Me.C_Mute8.Frozen = True
        Me.C_Mute8.HeaderText = "M8"
        Me.C_Mute8.MinimumWidth = 8
        Me.C_Mute8.Name = "C_Mute8"
        Me.C_Mute8.Width = column_MAC
        '
        'C_Volume1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume1.DefaultCellStyle = DataGridViewCellStyle6
        Me.C_Volume1.Frozen = True
        Me.C_Volume1.HeaderText = "Vol.1"
        Me.C_Volume1.MinimumWidth = 8
        Me.C_Volume1.Name = "C_Volume1"
        Me.C_Volume1.ReadOnly = True
        Me.C_Volume1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Volume1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Volume1.Width = 40
        '
        'C_Volume2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume2.DefaultCellStyle = DataGridViewCellStyle7
        Me.C_Volume2.Frozen = True
        Me.C_Volume2.HeaderText = "Vol.2"
        Me.C_Volume2.MinimumWidth = 8
        Me.C_Volume2.Name = "C_Volume2"
        Me.C_Volume2.ReadOnly = True
        Me.C_Volume2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Volume2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Volume2.Width = 40
        '
        'C_Volume3
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume3.DefaultCellStyle = DataGridViewCellStyle8
        Me.C_Volume3.Frozen = True
        Me.C_Volume3.HeaderText = "Vol.3"
        Me.C_Volume3.MinimumWidth = 8
        Me.C_Volume3.Name = "C_Volume3"
        Me.C_Volume3.ReadOnly = True
        Me.C_Volume3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Volume3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Volume3.Width = 40
        '
        'C_Volume4
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume4.DefaultCellStyle = DataGridViewCellStyle9
        Me.C_Volume4.Frozen = True
        Me.C_Volume4.HeaderText = "Vol.4"
        Me.C_Volume4.MinimumWidth = 8
        Me.C_Volume4.Name = "C_Volume4"
        Me.C_Volume4.ReadOnly = True
        Me.C_Volume4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Volume4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Volume4.Width = 40
        '
        'C_Volume5
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume5.DefaultCellStyle = DataGridViewCellStyle10
        Me.C_Volume5.Frozen = True
        Me.C_Volume5.HeaderText = "Vol.5"
        Me.C_Volume5.MinimumWidth = 8
        Me.C_Volume5.Name = "C_Volume5"
        Me.C_Volume5.Width = 40
        '
        'C_Volume6
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume6.DefaultCellStyle = DataGridViewCellStyle11
        Me.C_Volume6.Frozen = True
        Me.C_Volume6.HeaderText = "Vol.6"
        Me.C_Volume6.MinimumWidth = 8
        Me.C_Volume6.Name = "C_Volume6"
        Me.C_Volume6.Width = 40
        '
        'C_Volume7
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume7.DefaultCellStyle = DataGridViewCellStyle12
        Me.C_Volume7.Frozen = True
        Me.C_Volume7.HeaderText = "Vol.7"
        Me.C_Volume7.MinimumWidth = 8
        Me.C_Volume7.Name = "C_Volume7"
        Me.C_Volume7.Width = 40
        '
        'C_Volume8
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Volume8.DefaultCellStyle = DataGridViewCellStyle13
        Me.C_Volume8.Frozen = True
        Me.C_Volume8.HeaderText = "Vol.8"
        Me.C_Volume8.MinimumWidth = 8
        Me.C_Volume8.Name = "C_Volume8"
        Me.C_Volume8.Width = 40
        '
        'C_USB
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.NullValue = Nothing
        Me.C_USB.DefaultCellStyle = DataGridViewCellStyle14
        Me.C_USB.Frozen = True
        Me.C_USB.HeaderText = "USB"
        Me.C_USB.MinimumWidth = 8
        Me.C_USB.Name = "C_USB"
        Me.C_USB.ReadOnly = True
        Me.C_USB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_USB.Width = 40
        '
        'C_LAN
        '
        Me.C_LAN.Frozen = True
        Me.C_LAN.HeaderText = "LAN"
        Me.C_LAN.MinimumWidth = 8
        Me.C_LAN.Name = "C_LAN"
        Me.C_LAN.ReadOnly = True
        Me.C_LAN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_LAN.Width = 40
        '
        'C_Group_Nr
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Group_Nr.DefaultCellStyle = DataGridViewCellStyle15
        Me.C_Group_Nr.Frozen = True
        Me.C_Group_Nr.HeaderText = "Group"
        Me.C_Group_Nr.MinimumWidth = 8
        Me.C_Group_Nr.Name = "C_Group_Nr"
        Me.C_Group_Nr.Width = 50
        '
        'C_ID
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_ID.DefaultCellStyle = DataGridViewCellStyle16
        Me.C_ID.Frozen = True
        Me.C_ID.HeaderText = "ID"
        Me.C_ID.MaxInputLength = 3
        Me.C_ID.MinimumWidth = 8
        Me.C_ID.Name = "C_ID"
        Me.C_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_ID.ToolTipText = "Click to show ID on LCD"
        Me.C_ID.Width = 40
        '
        'C_Name
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.C_Name.DefaultCellStyle = DataGridViewCellStyle17
        Me.C_Name.Frozen = True
        Me.C_Name.HeaderText = "Name"
        Me.C_Name.MaxInputLength = 16
        Me.C_Name.MinimumWidth = 8
        Me.C_Name.Name = "C_Name"
        Me.C_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Name.ToolTipText = "Click to show Name on LCD"
        '
        'C_Model
        '
        Me.C_Model.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_Model.DefaultCellStyle = DataGridViewCellStyle18
        Me.C_Model.Frozen = True
        Me.C_Model.HeaderText = "Model"
        Me.C_Model.MaxInputLength = 255
        Me.C_Model.MinimumWidth = 8
        Me.C_Model.Name = "C_Model"
        Me.C_Model.ReadOnly = True
        Me.C_Model.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Model.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C_Member_Status
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.C_Member_Status.DefaultCellStyle = DataGridViewCellStyle19
        Me.C_Member_Status.Frozen = True
        Me.C_Member_Status.HeaderText = "Status"
        Me.C_Member_Status.MinimumWidth = 8
        Me.C_Member_Status.Name = "C_Member_Status"
        Me.C_Member_Status.ReadOnly = True
        Me.C_Member_Status.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_Member_Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_Member_Status.Width = 200
        '
        'C_Info
        '
        Me.C_Info.HeaderText = ""
        Me.C_Info.MinimumWidth = 8
        Me.C_Info.Name = "C_Info"
        Me.C_Info.ReadOnly = True
        Me.C_Info.Width = Column_IP
        '
        'C_IP
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_IP.DefaultCellStyle = DataGridViewCellStyle20
        Me.C_IP.HeaderText = "IP"
        Me.C_IP.MinimumWidth = 8
        Me.C_IP.Name = "C_IP"
        Me.C_IP.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_IP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_IP.Width = 120
        '
        'C_MAC
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C_MAC.DefaultCellStyle = DataGridViewCellStyle21
        Me.C_MAC.HeaderText = "MAC"
        Me.C_MAC.MinimumWidth = 8
        Me.C_MAC.Name = "C_MAC"
        Me.C_MAC.ReadOnly = True
        Me.C_MAC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C_MAC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C_MAC.Width = 120
        '
        'C_RENBELIXNr
        '
        Me.C_RENBELIXNr.HeaderText = "RENBELIXNr"
        Me.C_RENBELIXNr.MinimumWidth = 8
        Me.C_RENBELIXNr.Name = "C_RENBELIXNr"
        Me.C_RENBELIXNr.Visible = False
        Me.C_RENBELIXNr.Width = 150
        '
        'W_Network
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(941, 248)
        Me.Controls.Add(Me.CB_Debug)
        Me.Controls.Add(Me.L_Group)
        Me.Controls.Add(Me.CBox_Group_Nr)
        Me.Controls.Add(Me.L_IP)
        Me.Controls.Add(Me.L_Log)
        Me.Controls.Add(Me.RTB_Log)
        Me.Controls.Add(Me.CB_Clear)
        Me.Controls.Add(Me.CB_Group_Control)
        Me.Controls.Add(Me.CB_Auto_Connect)
        Me.Controls.Add(Me.CB_Checkout_LAN)
        Me.Controls.Add(Me.CB_Show_Log)
        Me.Controls.Add(Me.CB_CleanList)
        Me.Controls.Add(Me.CB_Scan_Network)
        Me.Controls.Add(Me.CB_Scan_List)
        Me.Controls.Add(Me.B_IP_and_MAC)
        Me.Controls.Add(Me.B_Mute_and_Volume)
        Me.Controls.Add(Me.DGV_Network_List)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.My_Button_Close_is_Visible = True
        Me.My_Form_Header_Color = System.Drawing.Color.BlueViolet
        Me.My_Form_Header_Heigth = Column_IP
        Me.My_Form_Header_State = True
        Me.My_Form_Header_Text = "Network"
        Me.Name = "W_Network"
        Me.Text = "Network_List"
        Me.Controls.SetChildIndex(Me.DGV_Network_List, 0)
        Me.Controls.SetChildIndex(Me.B_Mute_and_Volume, 0)
        Me.Controls.SetChildIndex(Me.B_IP_and_MAC, 0)
        Me.Controls.SetChildIndex(Me.CB_Scan_List, 0)
        Me.Controls.SetChildIndex(Me.CB_Scan_Network, 0)
        Me.Controls.SetChildIndex(Me.CB_CleanList, 0)
        Me.Controls.SetChildIndex(Me.CB_Show_Log, 0)
        Me.Controls.SetChildIndex(Me.CB_Checkout_LAN, 0)
        Me.Controls.SetChildIndex(Me.CB_Auto_Connect, 0)
        Me.Controls.SetChildIndex(Me.CB_Group_Control, 0)
        Me.Controls.SetChildIndex(Me.CB_Clear, 0)
        Me.Controls.SetChildIndex(Me.RTB_Log, 0)
        Me.Controls.SetChildIndex(Me.L_Log, 0)
        Me.Controls.SetChildIndex(Me.L_IP, 0)
        Me.Controls.SetChildIndex(Me.CBox_Group_Nr, 0)
        Me.Controls.SetChildIndex(Me.L_Group, 0)
        Me.Controls.SetChildIndex(Me.CB_Debug, 0)
        CType(Me.DGV_Network_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B_IP_and_MAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B_Mute_and_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV_Network_List As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents B_Mute_and_Volume As System.Windows.Forms.PictureBox
    Friend WithEvents B_IP_and_MAC As System.Windows.Forms.PictureBox
    Friend WithEvents CMS_avialable_IPs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Timer_Scan_List As System.Windows.Forms.Timer
    Friend WithEvents CB_Scan_List As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Scan_Network As System.Windows.Forms.CheckBox
    Friend WithEvents CB_CleanList As CheckBox
    Friend WithEvents RTB_Log As RichTextBox
    Friend WithEvents L_Log As Label
    Friend WithEvents CB_Clear As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Show_Log As CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Timer_available_IPs As System.Windows.Forms.Timer
    Friend WithEvents CB_Auto_Connect As System.Windows.Forms.CheckBox
    Friend WithEvents L_IP As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CB_Checkout_LAN As CheckBox
    Friend WithEvents Timer_Flag_watching As Timer
    Friend WithEvents Timer_Checkout_LAN As Timer
    Friend WithEvents CBox_Group_Nr As ComboBox
    Friend WithEvents L_Group As Label
    Friend WithEvents CB_Debug As CheckBox
    Friend WithEvents C_Status As DataGridViewTextBoxColumn
    Friend WithEvents CB_Group_Control As CheckBox
    Friend WithEvents C_select As DataGridViewButtonColumn
    Friend WithEvents C_Mute1 As DataGridViewImageColumn
    Friend WithEvents C_Mute2 As DataGridViewImageColumn
    Friend WithEvents C_Mute3 As DataGridViewImageColumn
    Friend WithEvents C_Mute4 As DataGridViewImageColumn
    Friend WithEvents C_Mute5 As DataGridViewImageColumn
    Friend WithEvents C_Mute6 As DataGridViewImageColumn
    Friend WithEvents C_Mute7 As DataGridViewImageColumn
    Friend WithEvents C_Mute8 As DataGridViewImageColumn
    Friend WithEvents C_Volume1 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume2 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume3 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume4 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume5 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume6 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume7 As DataGridViewTextBoxColumn
    Friend WithEvents C_Volume8 As DataGridViewTextBoxColumn
    Friend WithEvents C_USB As DataGridViewImageColumn
    Friend WithEvents C_LAN As DataGridViewImageColumn
    Friend WithEvents C_Group_Nr As DataGridViewTextBoxColumn
    Friend WithEvents C_ID As DataGridViewTextBoxColumn
    Friend WithEvents C_Name As DataGridViewTextBoxColumn
    Friend WithEvents C_Model As DataGridViewTextBoxColumn
    Friend WithEvents C_Member_Status As DataGridViewTextBoxColumn
    Friend WithEvents C_Info As DataGridViewImageColumn
    Friend WithEvents C_IP As DataGridViewTextBoxColumn
    Friend WithEvents C_MAC As DataGridViewTextBoxColumn
    Friend WithEvents C_RENBELIXNr As DataGridViewTextBoxColumn
End Class
