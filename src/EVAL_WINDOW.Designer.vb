<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVAL_WINDOW
    Inherits System.Windows.Forms.Form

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
        Me.Read_Biquad = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.C_COE_from_RENBELIX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_COE_from_RC1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Comment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CB_Stop_Wenn_Delta = New System.Windows.Forms.CheckBox()
        Me.SB_Scaling = New System.Windows.Forms.VScrollBar()
        Me.TB_Scaling = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TB_Start = New System.Windows.Forms.TextBox()
        Me.TB_Step = New System.Windows.Forms.TextBox()
        Me.TB_Count = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TB_MiniFloat = New System.Windows.Forms.TextBox()
        Me.TB_Multiplikator = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SB_Amplitude = New System.Windows.Forms.VScrollBar()
        Me.TB_Amplitude = New System.Windows.Forms.TextBox()
        Me.L_Amplitude = New System.Windows.Forms.Label()
        Me.B_Reset_Amp = New System.Windows.Forms.Button()
        Me.B_Clean = New System.Windows.Forms.Button()
        Me.B_Data_Flash_Status = New System.Windows.Forms.Button()
        Me.B_Page_Transfer = New System.Windows.Forms.Button()
        Me.B_Format_Data_Flash = New System.Windows.Forms.Button()
        Me.B_Erase_Data_Flash_Page_1 = New System.Windows.Forms.Button()
        Me.B_Erase_Data_Flash_Page_2 = New System.Windows.Forms.Button()
        Me.B_Save_N_Presets = New System.Windows.Forms.Button()
        Me.B_Save_Single_Preset = New System.Windows.Forms.Button()
        Me.TB_N = New System.Windows.Forms.TextBox()
        Me.TB_Rampe_ms = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TB_Preset_Nr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GB_Data_Flash = New System.Windows.Forms.GroupBox()
        Me.B_Erase_RecordNr = New System.Windows.Forms.Button()
        Me.TB_Button_Border = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.B_Refresh = New System.Windows.Forms.Button()
        Me.TB_R = New System.Windows.Forms.TextBox()
        Me.TB_G = New System.Windows.Forms.TextBox()
        Me.TB_B = New System.Windows.Forms.TextBox()
        Me.HS_Color = New System.Windows.Forms.HScrollBar()
        Me.SC_Value = New System.Windows.Forms.VScrollBar()
        Me.TB_Value = New System.Windows.Forms.TextBox()
        Me.TB_Von = New System.Windows.Forms.TextBox()
        Me.TB_Bis = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TB_Steps = New System.Windows.Forms.TextBox()
        Me.Va = New System.Windows.Forms.Label()
        Me.CB_Stop_Heartbeat = New System.Windows.Forms.CheckBox()
        Me.TB_HeartBeat_Single = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TB_HeartBeat_min = New System.Windows.Forms.TextBox()
        Me.TB_HeartBeat_max = New System.Windows.Forms.TextBox()
        Me.TB_HeartBeat_average = New System.Windows.Forms.TextBox()
        Me.B_Clear_Timer = New System.Windows.Forms.Button()
        Me.CB_Timer_1 = New System.Windows.Forms.CheckBox()
        Me.TB_Timer1_Single = New System.Windows.Forms.TextBox()
        Me.TB_Timer1_min = New System.Windows.Forms.TextBox()
        Me.TB_Timer1_max = New System.Windows.Forms.TextBox()
        Me.TB_Timer1_average = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_1_single = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_0_single = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_1_min = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_0_min = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_1_max = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_0_max = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_1_average = New System.Windows.Forms.TextBox()
        Me.TB_RENBELIX_0_average = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Data_Flash.SuspendLayout()
        Me.SuspendLayout()
        '
        'Read_Biquad
        '
        Me.Read_Biquad.Location = New System.Drawing.Point(9, 9)
        Me.Read_Biquad.Margin = New System.Windows.Forms.Padding(2)
        Me.Read_Biquad.Name = "Read_Biquad"
        Me.Read_Biquad.Size = New System.Drawing.Size(90, 40)
        Me.Read_Biquad.TabIndex = 0
        Me.Read_Biquad.Text = "Read Coe"
        Me.Read_Biquad.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C_COE_from_RENBELIX, Me.C_COE_from_RC1, Me.C_Comment})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 54)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.RowTemplate.Height = 28
        Me.DataGridView1.Size = New System.Drawing.Size(252, 153)
        Me.DataGridView1.TabIndex = 1
        '
        'C_COE_from_RENBELIX
        '
        Me.C_COE_from_RENBELIX.HeaderText = "RENBELIX"
        Me.C_COE_from_RENBELIX.MinimumWidth = 6
        Me.C_COE_from_RENBELIX.Name = "C_COE_from_RENBELIX"
        Me.C_COE_from_RENBELIX.Width = 125
        '
        'C_COE_from_RC1
        '
        Me.C_COE_from_RC1.HeaderText = "RC1"
        Me.C_COE_from_RC1.MinimumWidth = 6
        Me.C_COE_from_RC1.Name = "C_COE_from_RC1"
        Me.C_COE_from_RC1.Width = 125
        '
        'C_Comment
        '
        Me.C_Comment.HeaderText = "Comment"
        Me.C_Comment.MinimumWidth = 6
        Me.C_Comment.Name = "C_Comment"
        Me.C_Comment.Width = 125
        '
        'CB_Stop_Wenn_Delta
        '
        Me.CB_Stop_Wenn_Delta.AutoSize = True
        Me.CB_Stop_Wenn_Delta.Location = New System.Drawing.Point(104, 30)
        Me.CB_Stop_Wenn_Delta.Name = "CB_Stop_Wenn_Delta"
        Me.CB_Stop_Wenn_Delta.Size = New System.Drawing.Size(116, 19)
        Me.CB_Stop_Wenn_Delta.TabIndex = 2
        Me.CB_Stop_Wenn_Delta.Text = "Stop wenn Delta"
        Me.CB_Stop_Wenn_Delta.UseVisualStyleBackColor = True
        '
        'SB_Scaling
        '
        Me.SB_Scaling.LargeChange = 1
        Me.SB_Scaling.Location = New System.Drawing.Point(777, 50)
        Me.SB_Scaling.Maximum = 30
        Me.SB_Scaling.Name = "SB_Scaling"
        Me.SB_Scaling.Size = New System.Drawing.Size(39, 93)
        Me.SB_Scaling.TabIndex = 3
        '
        'TB_Scaling
        '
        Me.TB_Scaling.Location = New System.Drawing.Point(777, 19)
        Me.TB_Scaling.Name = "TB_Scaling"
        Me.TB_Scaling.Size = New System.Drawing.Size(39, 21)
        Me.TB_Scaling.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(418, 9)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 40)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Start MiniFloat"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TB_Start
        '
        Me.TB_Start.Location = New System.Drawing.Point(495, 54)
        Me.TB_Start.Name = "TB_Start"
        Me.TB_Start.Size = New System.Drawing.Size(60, 21)
        Me.TB_Start.TabIndex = 4
        Me.TB_Start.Text = "1.0"
        '
        'TB_Step
        '
        Me.TB_Step.Location = New System.Drawing.Point(495, 81)
        Me.TB_Step.Name = "TB_Step"
        Me.TB_Step.Size = New System.Drawing.Size(60, 21)
        Me.TB_Step.TabIndex = 4
        Me.TB_Step.Text = "0.0"
        '
        'TB_Count
        '
        Me.TB_Count.Location = New System.Drawing.Point(495, 108)
        Me.TB_Count.Name = "TB_Count"
        Me.TB_Count.Size = New System.Drawing.Size(60, 21)
        Me.TB_Count.TabIndex = 4
        Me.TB_Count.Text = "100"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(415, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Start"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(415, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Increment"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(415, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Count"
        '
        'TB_MiniFloat
        '
        Me.TB_MiniFloat.Location = New System.Drawing.Point(423, 146)
        Me.TB_MiniFloat.Multiline = True
        Me.TB_MiniFloat.Name = "TB_MiniFloat"
        Me.TB_MiniFloat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_MiniFloat.Size = New System.Drawing.Size(393, 494)
        Me.TB_MiniFloat.TabIndex = 6
        '
        'TB_Multiplikator
        '
        Me.TB_Multiplikator.Location = New System.Drawing.Point(649, 81)
        Me.TB_Multiplikator.Name = "TB_Multiplikator"
        Me.TB_Multiplikator.Size = New System.Drawing.Size(60, 21)
        Me.TB_Multiplikator.TabIndex = 4
        Me.TB_Multiplikator.Text = "0.0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 282)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Anzahl N Presets"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(513, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(192, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "MiniFloat arbeitet mit Scale rechts"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(778, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Scale"
        '
        'SB_Amplitude
        '
        Me.SB_Amplitude.Location = New System.Drawing.Point(826, 54)
        Me.SB_Amplitude.Maximum = 30000
        Me.SB_Amplitude.Minimum = -1000
        Me.SB_Amplitude.Name = "SB_Amplitude"
        Me.SB_Amplitude.Size = New System.Drawing.Size(39, 132)
        Me.SB_Amplitude.TabIndex = 3
        '
        'TB_Amplitude
        '
        Me.TB_Amplitude.Location = New System.Drawing.Point(826, 19)
        Me.TB_Amplitude.Name = "TB_Amplitude"
        Me.TB_Amplitude.Size = New System.Drawing.Size(63, 21)
        Me.TB_Amplitude.TabIndex = 4
        '
        'L_Amplitude
        '
        Me.L_Amplitude.AutoSize = True
        Me.L_Amplitude.Location = New System.Drawing.Point(827, 1)
        Me.L_Amplitude.Name = "L_Amplitude"
        Me.L_Amplitude.Size = New System.Drawing.Size(62, 15)
        Me.L_Amplitude.TabIndex = 5
        Me.L_Amplitude.Text = "Amplitude"
        '
        'B_Reset_Amp
        '
        Me.B_Reset_Amp.Location = New System.Drawing.Point(894, 18)
        Me.B_Reset_Amp.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Reset_Amp.Name = "B_Reset_Amp"
        Me.B_Reset_Amp.Size = New System.Drawing.Size(56, 22)
        Me.B_Reset_Amp.TabIndex = 0
        Me.B_Reset_Amp.Text = "Reset"
        Me.B_Reset_Amp.UseVisualStyleBackColor = True
        '
        'B_Clean
        '
        Me.B_Clean.Location = New System.Drawing.Point(883, 146)
        Me.B_Clean.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Clean.Name = "B_Clean"
        Me.B_Clean.Size = New System.Drawing.Size(90, 40)
        Me.B_Clean.TabIndex = 0
        Me.B_Clean.Text = "Clean"
        Me.B_Clean.UseVisualStyleBackColor = True
        '
        'B_Data_Flash_Status
        '
        Me.B_Data_Flash_Status.Location = New System.Drawing.Point(69, 19)
        Me.B_Data_Flash_Status.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Data_Flash_Status.Name = "B_Data_Flash_Status"
        Me.B_Data_Flash_Status.Size = New System.Drawing.Size(90, 40)
        Me.B_Data_Flash_Status.TabIndex = 0
        Me.B_Data_Flash_Status.Text = "Data Flash Status"
        Me.B_Data_Flash_Status.UseVisualStyleBackColor = True
        '
        'B_Page_Transfer
        '
        Me.B_Page_Transfer.Location = New System.Drawing.Point(69, 99)
        Me.B_Page_Transfer.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Page_Transfer.Name = "B_Page_Transfer"
        Me.B_Page_Transfer.Size = New System.Drawing.Size(90, 40)
        Me.B_Page_Transfer.TabIndex = 0
        Me.B_Page_Transfer.Text = "Page Transfer"
        Me.B_Page_Transfer.UseVisualStyleBackColor = True
        '
        'B_Format_Data_Flash
        '
        Me.B_Format_Data_Flash.Location = New System.Drawing.Point(69, 143)
        Me.B_Format_Data_Flash.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Format_Data_Flash.Name = "B_Format_Data_Flash"
        Me.B_Format_Data_Flash.Size = New System.Drawing.Size(90, 40)
        Me.B_Format_Data_Flash.TabIndex = 0
        Me.B_Format_Data_Flash.Text = "Format Data Flash"
        Me.B_Format_Data_Flash.UseVisualStyleBackColor = True
        '
        'B_Erase_Data_Flash_Page_1
        '
        Me.B_Erase_Data_Flash_Page_1.Location = New System.Drawing.Point(69, 187)
        Me.B_Erase_Data_Flash_Page_1.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Erase_Data_Flash_Page_1.Name = "B_Erase_Data_Flash_Page_1"
        Me.B_Erase_Data_Flash_Page_1.Size = New System.Drawing.Size(90, 40)
        Me.B_Erase_Data_Flash_Page_1.TabIndex = 0
        Me.B_Erase_Data_Flash_Page_1.Text = "Erase Page 1"
        Me.B_Erase_Data_Flash_Page_1.UseVisualStyleBackColor = True
        '
        'B_Erase_Data_Flash_Page_2
        '
        Me.B_Erase_Data_Flash_Page_2.Location = New System.Drawing.Point(69, 231)
        Me.B_Erase_Data_Flash_Page_2.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Erase_Data_Flash_Page_2.Name = "B_Erase_Data_Flash_Page_2"
        Me.B_Erase_Data_Flash_Page_2.Size = New System.Drawing.Size(90, 40)
        Me.B_Erase_Data_Flash_Page_2.TabIndex = 0
        Me.B_Erase_Data_Flash_Page_2.Text = "Erase Page 2"
        Me.B_Erase_Data_Flash_Page_2.UseVisualStyleBackColor = True
        '
        'B_Save_N_Presets
        '
        Me.B_Save_N_Presets.Location = New System.Drawing.Point(69, 310)
        Me.B_Save_N_Presets.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Save_N_Presets.Name = "B_Save_N_Presets"
        Me.B_Save_N_Presets.Size = New System.Drawing.Size(90, 40)
        Me.B_Save_N_Presets.TabIndex = 0
        Me.B_Save_N_Presets.Text = "Save N Presets"
        Me.B_Save_N_Presets.UseVisualStyleBackColor = True
        '
        'B_Save_Single_Preset
        '
        Me.B_Save_Single_Preset.Location = New System.Drawing.Point(69, 389)
        Me.B_Save_Single_Preset.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Save_Single_Preset.Name = "B_Save_Single_Preset"
        Me.B_Save_Single_Preset.Size = New System.Drawing.Size(90, 40)
        Me.B_Save_Single_Preset.TabIndex = 0
        Me.B_Save_Single_Preset.Text = "Save single Preset"
        Me.B_Save_Single_Preset.UseVisualStyleBackColor = True
        '
        'TB_N
        '
        Me.TB_N.AcceptsReturn = True
        Me.TB_N.Location = New System.Drawing.Point(127, 279)
        Me.TB_N.Name = "TB_N"
        Me.TB_N.Size = New System.Drawing.Size(32, 21)
        Me.TB_N.TabIndex = 4
        Me.TB_N.Text = "20"
        Me.TB_N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_Rampe_ms
        '
        Me.TB_Rampe_ms.AcceptsReturn = True
        Me.TB_Rampe_ms.Location = New System.Drawing.Point(127, 68)
        Me.TB_Rampe_ms.Name = "TB_Rampe_ms"
        Me.TB_Rampe_ms.Size = New System.Drawing.Size(32, 21)
        Me.TB_Rampe_ms.TabIndex = 4
        Me.TB_Rampe_ms.Text = "20"
        Me.TB_Rampe_ms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(39, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Rampe [ms]"
        '
        'TB_Preset_Nr
        '
        Me.TB_Preset_Nr.AcceptsReturn = True
        Me.TB_Preset_Nr.Location = New System.Drawing.Point(127, 358)
        Me.TB_Preset_Nr.Name = "TB_Preset_Nr"
        Me.TB_Preset_Nr.Size = New System.Drawing.Size(32, 21)
        Me.TB_Preset_Nr.TabIndex = 4
        Me.TB_Preset_Nr.Text = "1"
        Me.TB_Preset_Nr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 361)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 15)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Record/Presets Nr"
        '
        'GB_Data_Flash
        '
        Me.GB_Data_Flash.Controls.Add(Me.Label7)
        Me.GB_Data_Flash.Controls.Add(Me.Label8)
        Me.GB_Data_Flash.Controls.Add(Me.Label4)
        Me.GB_Data_Flash.Controls.Add(Me.TB_Rampe_ms)
        Me.GB_Data_Flash.Controls.Add(Me.TB_Preset_Nr)
        Me.GB_Data_Flash.Controls.Add(Me.TB_N)
        Me.GB_Data_Flash.Controls.Add(Me.B_Erase_RecordNr)
        Me.GB_Data_Flash.Controls.Add(Me.B_Save_Single_Preset)
        Me.GB_Data_Flash.Controls.Add(Me.B_Save_N_Presets)
        Me.GB_Data_Flash.Controls.Add(Me.B_Erase_Data_Flash_Page_2)
        Me.GB_Data_Flash.Controls.Add(Me.B_Erase_Data_Flash_Page_1)
        Me.GB_Data_Flash.Controls.Add(Me.B_Format_Data_Flash)
        Me.GB_Data_Flash.Controls.Add(Me.B_Page_Transfer)
        Me.GB_Data_Flash.Controls.Add(Me.B_Data_Flash_Status)
        Me.GB_Data_Flash.Location = New System.Drawing.Point(857, 198)
        Me.GB_Data_Flash.Name = "GB_Data_Flash"
        Me.GB_Data_Flash.Size = New System.Drawing.Size(173, 500)
        Me.GB_Data_Flash.TabIndex = 7
        Me.GB_Data_Flash.TabStop = False
        Me.GB_Data_Flash.Text = "Data Flash"
        '
        'B_Erase_RecordNr
        '
        Me.B_Erase_RecordNr.Location = New System.Drawing.Point(69, 433)
        Me.B_Erase_RecordNr.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Erase_RecordNr.Name = "B_Erase_RecordNr"
        Me.B_Erase_RecordNr.Size = New System.Drawing.Size(90, 40)
        Me.B_Erase_RecordNr.TabIndex = 0
        Me.B_Erase_RecordNr.Text = "Erase RecordNr"
        Me.B_Erase_RecordNr.UseVisualStyleBackColor = True
        '
        'TB_Button_Border
        '
        Me.TB_Button_Border.AcceptsReturn = True
        Me.TB_Button_Border.Location = New System.Drawing.Point(254, 664)
        Me.TB_Button_Border.Name = "TB_Button_Border"
        Me.TB_Button_Border.Size = New System.Drawing.Size(32, 21)
        Me.TB_Button_Border.TabIndex = 4
        Me.TB_Button_Border.Text = "0"
        Me.TB_Button_Border.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(166, 667)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 15)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Button Border"
        '
        'B_Refresh
        '
        Me.B_Refresh.Location = New System.Drawing.Point(294, 659)
        Me.B_Refresh.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Refresh.Name = "B_Refresh"
        Me.B_Refresh.Size = New System.Drawing.Size(90, 40)
        Me.B_Refresh.TabIndex = 0
        Me.B_Refresh.Text = "Refresh"
        Me.B_Refresh.UseVisualStyleBackColor = True
        '
        'TB_R
        '
        Me.TB_R.AcceptsReturn = True
        Me.TB_R.Location = New System.Drawing.Point(405, 664)
        Me.TB_R.Name = "TB_R"
        Me.TB_R.Size = New System.Drawing.Size(32, 21)
        Me.TB_R.TabIndex = 0
        Me.TB_R.Text = "150"
        Me.TB_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_G
        '
        Me.TB_G.AcceptsReturn = True
        Me.TB_G.Location = New System.Drawing.Point(443, 664)
        Me.TB_G.Name = "TB_G"
        Me.TB_G.Size = New System.Drawing.Size(32, 21)
        Me.TB_G.TabIndex = 1
        Me.TB_G.Text = "150"
        Me.TB_G.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_B
        '
        Me.TB_B.AcceptsReturn = True
        Me.TB_B.Location = New System.Drawing.Point(481, 664)
        Me.TB_B.Name = "TB_B"
        Me.TB_B.Size = New System.Drawing.Size(32, 21)
        Me.TB_B.TabIndex = 2
        Me.TB_B.Text = "150"
        Me.TB_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HS_Color
        '
        Me.HS_Color.Location = New System.Drawing.Point(516, 664)
        Me.HS_Color.Maximum = 255
        Me.HS_Color.Name = "HS_Color"
        Me.HS_Color.Size = New System.Drawing.Size(244, 21)
        Me.HS_Color.TabIndex = 8
        '
        'SC_Value
        '
        Me.SC_Value.LargeChange = 1
        Me.SC_Value.Location = New System.Drawing.Point(310, 184)
        Me.SC_Value.Maximum = 1000
        Me.SC_Value.Name = "SC_Value"
        Me.SC_Value.Size = New System.Drawing.Size(39, 422)
        Me.SC_Value.TabIndex = 3
        '
        'TB_Value
        '
        Me.TB_Value.Location = New System.Drawing.Point(307, 146)
        Me.TB_Value.Name = "TB_Value"
        Me.TB_Value.Size = New System.Drawing.Size(60, 21)
        Me.TB_Value.TabIndex = 4
        Me.TB_Value.Text = "0.0"
        '
        'TB_Von
        '
        Me.TB_Von.Location = New System.Drawing.Point(301, 54)
        Me.TB_Von.Name = "TB_Von"
        Me.TB_Von.Size = New System.Drawing.Size(60, 21)
        Me.TB_Von.TabIndex = 4
        Me.TB_Von.Text = "0.0"
        '
        'TB_Bis
        '
        Me.TB_Bis.Location = New System.Drawing.Point(301, 84)
        Me.TB_Bis.Name = "TB_Bis"
        Me.TB_Bis.Size = New System.Drawing.Size(60, 21)
        Me.TB_Bis.TabIndex = 4
        Me.TB_Bis.Text = "0.0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(266, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Von"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(263, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Bis"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(263, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Steps"
        '
        'TB_Steps
        '
        Me.TB_Steps.Location = New System.Drawing.Point(301, 111)
        Me.TB_Steps.Name = "TB_Steps"
        Me.TB_Steps.Size = New System.Drawing.Size(60, 21)
        Me.TB_Steps.TabIndex = 4
        Me.TB_Steps.Text = "0.0"
        '
        'Va
        '
        Me.Va.AutoSize = True
        Me.Va.Location = New System.Drawing.Point(263, 149)
        Me.Va.Name = "Va"
        Me.Va.Size = New System.Drawing.Size(38, 15)
        Me.Va.TabIndex = 5
        Me.Va.Text = "Value"
        '
        'CB_Stop_Heartbeat
        '
        Me.CB_Stop_Heartbeat.AutoSize = True
        Me.CB_Stop_Heartbeat.Location = New System.Drawing.Point(193, 327)
        Me.CB_Stop_Heartbeat.Name = "CB_Stop_Heartbeat"
        Me.CB_Stop_Heartbeat.Size = New System.Drawing.Size(108, 19)
        Me.CB_Stop_Heartbeat.TabIndex = 2
        Me.CB_Stop_Heartbeat.Text = "Stop Heartbeat"
        Me.CB_Stop_Heartbeat.UseVisualStyleBackColor = True
        '
        'TB_HeartBeat_Single
        '
        Me.TB_HeartBeat_Single.Location = New System.Drawing.Point(9, 324)
        Me.TB_HeartBeat_Single.Name = "TB_HeartBeat_Single"
        Me.TB_HeartBeat_Single.Size = New System.Drawing.Size(36, 21)
        Me.TB_HeartBeat_Single.TabIndex = 4
        Me.TB_HeartBeat_Single.Text = "0.0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Single"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(51, 269)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "min"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(98, 269)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 15)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "max"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(138, 269)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 15)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "aver."
        '
        'TB_HeartBeat_min
        '
        Me.TB_HeartBeat_min.Location = New System.Drawing.Point(51, 324)
        Me.TB_HeartBeat_min.Name = "TB_HeartBeat_min"
        Me.TB_HeartBeat_min.Size = New System.Drawing.Size(36, 21)
        Me.TB_HeartBeat_min.TabIndex = 4
        Me.TB_HeartBeat_min.Text = "0.0"
        '
        'TB_HeartBeat_max
        '
        Me.TB_HeartBeat_max.Location = New System.Drawing.Point(93, 324)
        Me.TB_HeartBeat_max.Name = "TB_HeartBeat_max"
        Me.TB_HeartBeat_max.Size = New System.Drawing.Size(36, 21)
        Me.TB_HeartBeat_max.TabIndex = 4
        Me.TB_HeartBeat_max.Text = "0.0"
        '
        'TB_HeartBeat_average
        '
        Me.TB_HeartBeat_average.Location = New System.Drawing.Point(135, 324)
        Me.TB_HeartBeat_average.Name = "TB_HeartBeat_average"
        Me.TB_HeartBeat_average.Size = New System.Drawing.Size(36, 21)
        Me.TB_HeartBeat_average.TabIndex = 4
        Me.TB_HeartBeat_average.Text = "0.0"
        '
        'B_Clear_Timer
        '
        Me.B_Clear_Timer.Location = New System.Drawing.Point(11, 227)
        Me.B_Clear_Timer.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Clear_Timer.Name = "B_Clear_Timer"
        Me.B_Clear_Timer.Size = New System.Drawing.Size(90, 40)
        Me.B_Clear_Timer.TabIndex = 0
        Me.B_Clear_Timer.Text = "Clear Timer"
        Me.B_Clear_Timer.UseVisualStyleBackColor = True
        '
        'CB_Timer_1
        '
        Me.CB_Timer_1.AutoSize = True
        Me.CB_Timer_1.Location = New System.Drawing.Point(193, 299)
        Me.CB_Timer_1.Name = "CB_Timer_1"
        Me.CB_Timer_1.Size = New System.Drawing.Size(96, 19)
        Me.CB_Timer_1.TabIndex = 2
        Me.CB_Timer_1.Text = "Stop Timer 1"
        Me.CB_Timer_1.UseVisualStyleBackColor = True
        '
        'TB_Timer1_Single
        '
        Me.TB_Timer1_Single.Location = New System.Drawing.Point(9, 297)
        Me.TB_Timer1_Single.Name = "TB_Timer1_Single"
        Me.TB_Timer1_Single.Size = New System.Drawing.Size(36, 21)
        Me.TB_Timer1_Single.TabIndex = 4
        Me.TB_Timer1_Single.Text = "0.0"
        '
        'TB_Timer1_min
        '
        Me.TB_Timer1_min.Location = New System.Drawing.Point(51, 297)
        Me.TB_Timer1_min.Name = "TB_Timer1_min"
        Me.TB_Timer1_min.Size = New System.Drawing.Size(36, 21)
        Me.TB_Timer1_min.TabIndex = 4
        Me.TB_Timer1_min.Text = "0.0"
        '
        'TB_Timer1_max
        '
        Me.TB_Timer1_max.Location = New System.Drawing.Point(93, 297)
        Me.TB_Timer1_max.Name = "TB_Timer1_max"
        Me.TB_Timer1_max.Size = New System.Drawing.Size(36, 21)
        Me.TB_Timer1_max.TabIndex = 4
        Me.TB_Timer1_max.Text = "0.0"
        '
        'TB_Timer1_average
        '
        Me.TB_Timer1_average.Location = New System.Drawing.Point(135, 297)
        Me.TB_Timer1_average.Name = "TB_Timer1_average"
        Me.TB_Timer1_average.Size = New System.Drawing.Size(36, 21)
        Me.TB_Timer1_average.TabIndex = 4
        Me.TB_Timer1_average.Text = "0.0"
        '
        'TB_RENBELIX_1_single
        '
        Me.TB_RENBELIX_1_single.Location = New System.Drawing.Point(9, 378)
        Me.TB_RENBELIX_1_single.Name = "TB_RENBELIX_1_single"
        Me.TB_RENBELIX_1_single.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_1_single.TabIndex = 4
        Me.TB_RENBELIX_1_single.Text = "0.0"
        '
        'TB_RENBELIX_0_single
        '
        Me.TB_RENBELIX_0_single.Location = New System.Drawing.Point(9, 351)
        Me.TB_RENBELIX_0_single.Name = "TB_RENBELIX_0_single"
        Me.TB_RENBELIX_0_single.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_0_single.TabIndex = 4
        Me.TB_RENBELIX_0_single.Text = "0.0"
        '
        'TB_RENBELIX_1_min
        '
        Me.TB_RENBELIX_1_min.Location = New System.Drawing.Point(51, 378)
        Me.TB_RENBELIX_1_min.Name = "TB_RENBELIX_1_min"
        Me.TB_RENBELIX_1_min.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_1_min.TabIndex = 4
        Me.TB_RENBELIX_1_min.Text = "0.0"
        '
        'TB_RENBELIX_0_min
        '
        Me.TB_RENBELIX_0_min.Location = New System.Drawing.Point(51, 351)
        Me.TB_RENBELIX_0_min.Name = "TB_RENBELIX_0_min"
        Me.TB_RENBELIX_0_min.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_0_min.TabIndex = 4
        Me.TB_RENBELIX_0_min.Text = "0.0"
        '
        'TB_RENBELIX_1_max
        '
        Me.TB_RENBELIX_1_max.Location = New System.Drawing.Point(93, 378)
        Me.TB_RENBELIX_1_max.Name = "TB_RENBELIX_1_max"
        Me.TB_RENBELIX_1_max.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_1_max.TabIndex = 4
        Me.TB_RENBELIX_1_max.Text = "0.0"
        '
        'TB_RENBELIX_0_max
        '
        Me.TB_RENBELIX_0_max.Location = New System.Drawing.Point(93, 351)
        Me.TB_RENBELIX_0_max.Name = "TB_RENBELIX_0_max"
        Me.TB_RENBELIX_0_max.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_0_max.TabIndex = 4
        Me.TB_RENBELIX_0_max.Text = "0.0"
        '
        'TB_RENBELIX_1_average
        '
        Me.TB_RENBELIX_1_average.Location = New System.Drawing.Point(135, 378)
        Me.TB_RENBELIX_1_average.Name = "TB_RENBELIX_1_average"
        Me.TB_RENBELIX_1_average.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_1_average.TabIndex = 4
        Me.TB_RENBELIX_1_average.Text = "0.0"
        '
        'TB_RENBELIX_0_average
        '
        Me.TB_RENBELIX_0_average.Location = New System.Drawing.Point(135, 351)
        Me.TB_RENBELIX_0_average.Name = "TB_RENBELIX_0_average"
        Me.TB_RENBELIX_0_average.Size = New System.Drawing.Size(36, 21)
        Me.TB_RENBELIX_0_average.TabIndex = 4
        Me.TB_RENBELIX_0_average.Text = "0.0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(190, 357)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 15)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "RENBELIX 0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(190, 381)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 15)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "RENBELIX 1"
        '
        'EVAL_WINDOW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1042, 710)
        Me.Controls.Add(Me.HS_Color)
        Me.Controls.Add(Me.GB_Data_Flash)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TB_MiniFloat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.L_Amplitude)
        Me.Controls.Add(Me.TB_B)
        Me.Controls.Add(Me.TB_G)
        Me.Controls.Add(Me.TB_R)
        Me.Controls.Add(Me.TB_Button_Border)
        Me.Controls.Add(Me.B_Clear_Timer)
        Me.Controls.Add(Me.B_Refresh)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Va)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TB_Count)
        Me.Controls.Add(Me.TB_Steps)
        Me.Controls.Add(Me.TB_Bis)
        Me.Controls.Add(Me.TB_RENBELIX_0_average)
        Me.Controls.Add(Me.TB_Timer1_average)
        Me.Controls.Add(Me.TB_RENBELIX_1_average)
        Me.Controls.Add(Me.TB_HeartBeat_average)
        Me.Controls.Add(Me.TB_RENBELIX_0_max)
        Me.Controls.Add(Me.TB_Timer1_max)
        Me.Controls.Add(Me.TB_RENBELIX_1_max)
        Me.Controls.Add(Me.TB_HeartBeat_max)
        Me.Controls.Add(Me.TB_RENBELIX_0_min)
        Me.Controls.Add(Me.TB_Timer1_min)
        Me.Controls.Add(Me.TB_RENBELIX_1_min)
        Me.Controls.Add(Me.TB_HeartBeat_min)
        Me.Controls.Add(Me.TB_RENBELIX_0_single)
        Me.Controls.Add(Me.TB_Timer1_Single)
        Me.Controls.Add(Me.TB_RENBELIX_1_single)
        Me.Controls.Add(Me.TB_HeartBeat_Single)
        Me.Controls.Add(Me.TB_Von)
        Me.Controls.Add(Me.TB_Value)
        Me.Controls.Add(Me.TB_Multiplikator)
        Me.Controls.Add(Me.TB_Step)
        Me.Controls.Add(Me.TB_Start)
        Me.Controls.Add(Me.TB_Amplitude)
        Me.Controls.Add(Me.TB_Scaling)
        Me.Controls.Add(Me.SB_Amplitude)
        Me.Controls.Add(Me.SC_Value)
        Me.Controls.Add(Me.CB_Timer_1)
        Me.Controls.Add(Me.SB_Scaling)
        Me.Controls.Add(Me.CB_Stop_Heartbeat)
        Me.Controls.Add(Me.CB_Stop_Wenn_Delta)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.B_Reset_Amp)
        Me.Controls.Add(Me.B_Clean)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Read_Biquad)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "EVAL_WINDOW"
        Me.Text = "EVAL_WIINDOW"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Data_Flash.ResumeLayout(False)
        Me.GB_Data_Flash.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Read_Biquad As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents C_COE_from_RENBELIX As DataGridViewTextBoxColumn
    Friend WithEvents C_COE_from_RC1 As DataGridViewTextBoxColumn
    Friend WithEvents C_Comment As DataGridViewTextBoxColumn
    Friend WithEvents CB_Stop_Wenn_Delta As CheckBox
    Friend WithEvents SB_Scaling As VScrollBar
    Friend WithEvents TB_Scaling As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents TB_Start As TextBox
    Friend WithEvents TB_Step As TextBox
    Friend WithEvents TB_Count As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TB_MiniFloat As TextBox
    Friend WithEvents TB_Multiplikator As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents SB_Amplitude As VScrollBar
    Friend WithEvents TB_Amplitude As TextBox
    Friend WithEvents L_Amplitude As Label
    Friend WithEvents B_Reset_Amp As Button
    Friend WithEvents B_Clean As Button
    Friend WithEvents B_Data_Flash_Status As Button
    Friend WithEvents B_Page_Transfer As Button
    Friend WithEvents B_Format_Data_Flash As Button
    Friend WithEvents B_Erase_Data_Flash_Page_1 As Button
    Friend WithEvents B_Erase_Data_Flash_Page_2 As Button
    Friend WithEvents B_Save_N_Presets As Button
    Friend WithEvents B_Save_Single_Preset As Button
    Friend WithEvents TB_N As TextBox
    Friend WithEvents TB_Rampe_ms As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TB_Preset_Nr As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents GB_Data_Flash As GroupBox
    Friend WithEvents TB_Button_Border As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents B_Refresh As Button
    Friend WithEvents TB_R As TextBox
    Friend WithEvents TB_G As TextBox
    Friend WithEvents TB_B As TextBox
    Friend WithEvents HS_Color As HScrollBar
    Friend WithEvents SC_Value As VScrollBar
    Friend WithEvents TB_Value As TextBox
    Friend WithEvents TB_Von As TextBox
    Friend WithEvents TB_Bis As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TB_Steps As TextBox
    Friend WithEvents Va As Label
    Friend WithEvents B_Erase_RecordNr As Button
    Friend WithEvents CB_Stop_Heartbeat As CheckBox
    Friend WithEvents TB_HeartBeat_Single As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TB_HeartBeat_min As TextBox
    Friend WithEvents TB_HeartBeat_max As TextBox
    Friend WithEvents TB_HeartBeat_average As TextBox
    Friend WithEvents B_Clear_Timer As Button
    Friend WithEvents CB_Timer_1 As CheckBox
    Friend WithEvents TB_Timer1_Single As TextBox
    Friend WithEvents TB_Timer1_min As TextBox
    Friend WithEvents TB_Timer1_max As TextBox
    Friend WithEvents TB_Timer1_average As TextBox
    Friend WithEvents TB_RENBELIX_1_single As TextBox
    Friend WithEvents TB_RENBELIX_0_single As TextBox
    Friend WithEvents TB_RENBELIX_1_min As TextBox
    Friend WithEvents TB_RENBELIX_0_min As TextBox
    Friend WithEvents TB_RENBELIX_1_max As TextBox
    Friend WithEvents TB_RENBELIX_0_max As TextBox
    Friend WithEvents TB_RENBELIX_1_average As TextBox
    Friend WithEvents TB_RENBELIX_0_average As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
End Class
