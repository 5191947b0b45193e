Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Sie kann mit dem Designer geändert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.L_Ch_Gain_Phase = New System.Windows.Forms.Label()
        Me.L_Ch_EQ = New System.Windows.Forms.Label()
        Me.L_Ch_Limiter = New System.Windows.Forms.Label()
        Me.L_In_Mute = New System.Windows.Forms.Label()
        Me.L_Ch_LPF = New System.Windows.Forms.Label()
        Me.L_Ch_HPF = New System.Windows.Forms.Label()
        Me.L_Ch_Delay = New System.Windows.Forms.Label()
        Me.L_In_Delay = New System.Windows.Forms.Label()
        Me.L_In_EQ = New System.Windows.Forms.Label()
        Me.L_Ch_Routing = New System.Windows.Forms.Label()
        Me.L_Ch_Link = New System.Windows.Forms.Label()
        Me.L_In_Link = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_LinkAH_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_Link18_In_04 = New LANREVIO.MyCheckBox()
        Me.B_Link56_In_05 = New LANREVIO.MyCheckBox()
        Me.B_Link58_In_06 = New LANREVIO.MyCheckBox()
        Me.B_Link78_In_07 = New LANREVIO.MyCheckBox()
        Me.B_LinkGH_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_LinkEH_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_LinkEF_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_Link12_In_01 = New LANREVIO.MyCheckBox()
        Me.B_Link14_In_02 = New LANREVIO.MyCheckBox()
        Me.B_Link34_In_03 = New LANREVIO.MyCheckBox()
        Me.B_LinkCD_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_LinkAD_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_LinkAB_Ch_01 = New LANREVIO.MyCheckBox()
        Me.ContextMenu_EQ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_EQ_Clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_EQ_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.L_In_Mono = New System.Windows.Forms.Label()
        Me.L_XOVER_Warning = New System.Windows.Forms.Label()
        Me.L_XX_Fader = New System.Windows.Forms.Label()
        Me.UC_Mixer1 = New LANREVIO.UserC_Mixer()
        Me.B_Routing_Ch_08 = New LANREVIO.MyButton()
        Me.B_Routing_Ch_07 = New LANREVIO.MyButton()
        Me.B_Routing_Ch_06 = New LANREVIO.MyButton()
        Me.B_Routing_Ch_05 = New LANREVIO.MyButton()
        Me.B_EQ_In_08 = New LANREVIO.MyButton()
        Me.B_EQ_In_07 = New LANREVIO.MyButton()
        Me.B_EQ_In_06 = New LANREVIO.MyButton()
        Me.B_EQ_In_05 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_08 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_07 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_06 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_05 = New LANREVIO.MyButton()
        Me.B_HPFOnOff_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_HPFOnOff_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_HPFOnOff_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_HPFOnOff_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_LPF_Ch_08 = New LANREVIO.MyButton()
        Me.B_EQOnOff_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_Channel_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_HPF_Ch_08 = New LANREVIO.MyButton()
        Me.B_LimiterOnOff_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_Delay_Ch_08 = New LANREVIO.MyButton()
        Me.B_Limiter_Ch_08 = New LANREVIO.MyButton()
        Me.B_LPF_Ch_07 = New LANREVIO.MyButton()
        Me.B_EQOnOff_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_Channel_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_LimiterOnOff_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_Delay_Ch_07 = New LANREVIO.MyButton()
        Me.B_Limiter_Ch_07 = New LANREVIO.MyButton()
        Me.B_DelayOnOff_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_HPF_Ch_07 = New LANREVIO.MyButton()
        Me.B_LPF_Ch_06 = New LANREVIO.MyButton()
        Me.B_EQOnOff_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_LimiterOnOff_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_Limiter_Ch_06 = New LANREVIO.MyButton()
        Me.B_DelayOnOff_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_HPF_Ch_06 = New LANREVIO.MyButton()
        Me.B_Delay_Ch_06 = New LANREVIO.MyButton()
        Me.B_Channel_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_08 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_07 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_06 = New LANREVIO.MyCheckBox()
        Me.CB_Mono78 = New LANREVIO.MyCheckBox()
        Me.CB_Mono56 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_05 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_MuteOnOff_In_08 = New LANREVIO.MyCheckBox()
        Me.B_MuteOnOff_In_07 = New LANREVIO.MyCheckBox()
        Me.B_MuteOnOff_In_06 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_08 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_07 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_06 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_06 = New LANREVIO.MyButton()
        Me.B_EQOnOff_In_06 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_07 = New LANREVIO.MyButton()
        Me.B_EQOnOff_In_07 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_08 = New LANREVIO.MyButton()
        Me.B_EQOnOff_In_08 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_05 = New LANREVIO.MyCheckBox()
        Me.B_EQOnOff_In_05 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_05 = New LANREVIO.MyButton()
        Me.B_Channel_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_Delay_Ch_05 = New LANREVIO.MyButton()
        Me.B_HPF_Ch_05 = New LANREVIO.MyButton()
        Me.B_LPF_Ch_05 = New LANREVIO.MyButton()
        Me.B_Limiter_Ch_05 = New LANREVIO.MyButton()
        Me.B_MuteOnOff_In_05 = New LANREVIO.MyCheckBox()
        Me.B_LimiterOnOff_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_EQOnOff_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_GainDB_Ch_08 = New LANREVIO.MyButton()
        Me.B_GainDB_Ch_07 = New LANREVIO.MyButton()
        Me.B_GainDB_Ch_06 = New LANREVIO.MyButton()
        Me.B_GainDB_Ch_05 = New LANREVIO.MyButton()
        Me.B_FxLink_Ch_08 = New LANREVIO.MyCheckBox()
        Me.B_Routing_Ch_04 = New LANREVIO.MyButton()
        Me.B_Routing_Ch_03 = New LANREVIO.MyButton()
        Me.B_Routing_Ch_02 = New LANREVIO.MyButton()
        Me.B_Routing_Ch_01 = New LANREVIO.MyButton()
        Me.B_EQ_In_04 = New LANREVIO.MyButton()
        Me.B_EQ_In_03 = New LANREVIO.MyButton()
        Me.B_EQ_In_02 = New LANREVIO.MyButton()
        Me.B_EQ_In_01 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_04 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_03 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_02 = New LANREVIO.MyButton()
        Me.B_EQ_Ch_01 = New LANREVIO.MyButton()
        Me.B_HPFOnOff_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_HPFOnOff_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_HPFOnOff_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_HPFOnOff_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_LPFOnOff_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_LPF_Ch_04 = New LANREVIO.MyButton()
        Me.B_EQOnOff_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_Channel_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_HPF_Ch_04 = New LANREVIO.MyButton()
        Me.B_LimiterOnOff_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_Delay_Ch_04 = New LANREVIO.MyButton()
        Me.B_Limiter_Ch_04 = New LANREVIO.MyButton()
        Me.B_LPF_Ch_03 = New LANREVIO.MyButton()
        Me.B_EQOnOff_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_Channel_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_LimiterOnOff_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_Delay_Ch_03 = New LANREVIO.MyButton()
        Me.B_Limiter_Ch_03 = New LANREVIO.MyButton()
        Me.B_DelayOnOff_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_HPF_Ch_03 = New LANREVIO.MyButton()
        Me.B_LPF_Ch_02 = New LANREVIO.MyButton()
        Me.B_EQOnOff_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_LimiterOnOff_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_Limiter_Ch_02 = New LANREVIO.MyButton()
        Me.B_DelayOnOff_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_HPF_Ch_02 = New LANREVIO.MyButton()
        Me.B_Delay_Ch_02 = New LANREVIO.MyButton()
        Me.B_Channel_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_04 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_03 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_02 = New LANREVIO.MyCheckBox()
        Me.CB_Mono34 = New LANREVIO.MyCheckBox()
        Me.CB_Mono12 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_In_01 = New LANREVIO.MyCheckBox()
        Me.B_DelayOnOff_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_MuteOnOff_In_04 = New LANREVIO.MyCheckBox()
        Me.B_MuteOnOff_In_03 = New LANREVIO.MyCheckBox()
        Me.B_MuteOnOff_In_02 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_04 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_03 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_02 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_02 = New LANREVIO.MyButton()
        Me.B_EQOnOff_In_02 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_03 = New LANREVIO.MyButton()
        Me.B_EQOnOff_In_03 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_04 = New LANREVIO.MyButton()
        Me.B_EQOnOff_In_04 = New LANREVIO.MyCheckBox()
        Me.B_Input_In_01 = New LANREVIO.MyCheckBox()
        Me.B_EQOnOff_In_01 = New LANREVIO.MyCheckBox()
        Me.B_Delay_In_01 = New LANREVIO.MyButton()
        Me.B_Channel_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_Delay_Ch_01 = New LANREVIO.MyButton()
        Me.B_HPF_Ch_01 = New LANREVIO.MyButton()
        Me.B_LPF_Ch_01 = New LANREVIO.MyButton()
        Me.B_Limiter_Ch_01 = New LANREVIO.MyButton()
        Me.B_MuteOnOff_In_01 = New LANREVIO.MyCheckBox()
        Me.B_LimiterOnOff_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_EQOnOff_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_GainDB_Ch_04 = New LANREVIO.MyButton()
        Me.B_GainDB_Ch_03 = New LANREVIO.MyButton()
        Me.B_GainDB_Ch_02 = New LANREVIO.MyButton()
        Me.B_GainDB_Ch_01 = New LANREVIO.MyButton()
        Me.MyEQButton1 = New LANREVIO.MyButton()
        Me.B_ChannelOnOff_Ch_01 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_02 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_03 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_04 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_05 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_06 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_07 = New LANREVIO.MyCheckBox()
        Me.B_ChannelOnOff_Ch_08 = New LANREVIO.MyCheckBox()
        Me.L_Ch_OnOff = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenu_EQ.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Ch_Gain_Phase
        '
        Me.L_Ch_Gain_Phase.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_Gain_Phase.ForeColor = System.Drawing.Color.White
        Me.L_Ch_Gain_Phase.Location = New System.Drawing.Point(628, 0)
        Me.L_Ch_Gain_Phase.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_Gain_Phase.Name = "L_Ch_Gain_Phase"
        Me.L_Ch_Gain_Phase.Size = New System.Drawing.Size(73, 21)
        Me.L_Ch_Gain_Phase.TabIndex = 2
        Me.L_Ch_Gain_Phase.Text = "Phase / Gain"
        Me.L_Ch_Gain_Phase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_EQ
        '
        Me.L_Ch_EQ.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_EQ.ForeColor = System.Drawing.Color.White
        Me.L_Ch_EQ.Location = New System.Drawing.Point(951, 0)
        Me.L_Ch_EQ.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_EQ.Name = "L_Ch_EQ"
        Me.L_Ch_EQ.Size = New System.Drawing.Size(106, 21)
        Me.L_Ch_EQ.TabIndex = 2
        Me.L_Ch_EQ.Text = "EQ"
        Me.L_Ch_EQ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_Limiter
        '
        Me.L_Ch_Limiter.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_Limiter.ForeColor = System.Drawing.Color.White
        Me.L_Ch_Limiter.Location = New System.Drawing.Point(1057, 0)
        Me.L_Ch_Limiter.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_Limiter.Name = "L_Ch_Limiter"
        Me.L_Ch_Limiter.Size = New System.Drawing.Size(76, 21)
        Me.L_Ch_Limiter.TabIndex = 2
        Me.L_Ch_Limiter.Text = "Limiter"
        Me.L_Ch_Limiter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_In_Mute
        '
        Me.L_In_Mute.BackColor = System.Drawing.Color.Transparent
        Me.L_In_Mute.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_In_Mute.ForeColor = System.Drawing.Color.White
        Me.L_In_Mute.Location = New System.Drawing.Point(61, 0)
        Me.L_In_Mute.Margin = New System.Windows.Forms.Padding(0)
        Me.L_In_Mute.Name = "L_In_Mute"
        Me.L_In_Mute.Size = New System.Drawing.Size(41, 21)
        Me.L_In_Mute.TabIndex = 2
        Me.L_In_Mute.Text = "Mute"
        Me.L_In_Mute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_LPF
        '
        Me.L_Ch_LPF.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_LPF.ForeColor = System.Drawing.Color.White
        Me.L_Ch_LPF.Location = New System.Drawing.Point(835, 0)
        Me.L_Ch_LPF.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_LPF.Name = "L_Ch_LPF"
        Me.L_Ch_LPF.Size = New System.Drawing.Size(116, 21)
        Me.L_Ch_LPF.TabIndex = 2
        Me.L_Ch_LPF.Text = "LPF"
        Me.L_Ch_LPF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_HPF
        '
        Me.L_Ch_HPF.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_HPF.ForeColor = System.Drawing.Color.White
        Me.L_Ch_HPF.Location = New System.Drawing.Point(701, 0)
        Me.L_Ch_HPF.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_HPF.Name = "L_Ch_HPF"
        Me.L_Ch_HPF.Size = New System.Drawing.Size(134, 21)
        Me.L_Ch_HPF.TabIndex = 2
        Me.L_Ch_HPF.Text = "HPF"
        Me.L_Ch_HPF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_Delay
        '
        Me.L_Ch_Delay.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_Delay.ForeColor = System.Drawing.Color.White
        Me.L_Ch_Delay.Location = New System.Drawing.Point(1133, 0)
        Me.L_Ch_Delay.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_Delay.Name = "L_Ch_Delay"
        Me.L_Ch_Delay.Size = New System.Drawing.Size(101, 21)
        Me.L_Ch_Delay.TabIndex = 2
        Me.L_Ch_Delay.Text = "Driver Delay"
        Me.L_Ch_Delay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_In_Delay
        '
        Me.L_In_Delay.BackColor = System.Drawing.Color.Transparent
        Me.L_In_Delay.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_In_Delay.ForeColor = System.Drawing.Color.White
        Me.L_In_Delay.Location = New System.Drawing.Point(120, 0)
        Me.L_In_Delay.Margin = New System.Windows.Forms.Padding(0)
        Me.L_In_Delay.Name = "L_In_Delay"
        Me.L_In_Delay.Size = New System.Drawing.Size(102, 21)
        Me.L_In_Delay.TabIndex = 2
        Me.L_In_Delay.Text = "Input Delay"
        Me.L_In_Delay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_In_EQ
        '
        Me.L_In_EQ.BackColor = System.Drawing.Color.Transparent
        Me.L_In_EQ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_In_EQ.ForeColor = System.Drawing.Color.White
        Me.L_In_EQ.Location = New System.Drawing.Point(222, 0)
        Me.L_In_EQ.Margin = New System.Windows.Forms.Padding(0)
        Me.L_In_EQ.Name = "L_In_EQ"
        Me.L_In_EQ.Size = New System.Drawing.Size(116, 21)
        Me.L_In_EQ.TabIndex = 2
        Me.L_In_EQ.Text = "EQ"
        Me.L_In_EQ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_Routing
        '
        Me.L_Ch_Routing.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_Routing.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Ch_Routing.ForeColor = System.Drawing.Color.White
        Me.L_Ch_Routing.Location = New System.Drawing.Point(537, 0)
        Me.L_Ch_Routing.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_Routing.Name = "L_Ch_Routing"
        Me.L_Ch_Routing.Size = New System.Drawing.Size(55, 21)
        Me.L_Ch_Routing.TabIndex = 2
        Me.L_Ch_Routing.Text = "Routing"
        Me.L_Ch_Routing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Ch_Link
        '
        Me.L_Ch_Link.BackColor = System.Drawing.Color.Transparent
        Me.L_Ch_Link.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.L_Ch_Link.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.L_Ch_Link.Location = New System.Drawing.Point(1234, 0)
        Me.L_Ch_Link.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Ch_Link.Name = "L_Ch_Link"
        Me.L_Ch_Link.Size = New System.Drawing.Size(83, 21)
        Me.L_Ch_Link.TabIndex = 2
        Me.L_Ch_Link.Text = "Link"
        Me.L_Ch_Link.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_In_Link
        '
        Me.L_In_Link.BackColor = System.Drawing.Color.Transparent
        Me.L_In_Link.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.L_In_Link.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.L_In_Link.Location = New System.Drawing.Point(-3, 0)
        Me.L_In_Link.Margin = New System.Windows.Forms.Padding(0)
        Me.L_In_Link.Name = "L_In_Link"
        Me.L_In_Link.Size = New System.Drawing.Size(54, 21)
        Me.L_In_Link.TabIndex = 2
        Me.L_In_Link.Text = "Link"
        Me.L_In_Link.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.ClearAllSettingsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 76)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripMenuItem1.Text = "Copy"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripMenuItem2.Text = "Reset"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(158, 6)
        '
        'ClearAllSettingsToolStripMenuItem
        '
        Me.ClearAllSettingsToolStripMenuItem.Name = "ClearAllSettingsToolStripMenuItem"
        Me.ClearAllSettingsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ClearAllSettingsToolStripMenuItem.Text = "Clear all Settings"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'B_LinkAH_Ch_04
        '
        Me.B_LinkAH_Ch_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkAH_Ch_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkAH_Ch_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAH_Ch_04.FlatAppearance.BorderSize = 0
        Me.B_LinkAH_Ch_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkAH_Ch_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkAH_Ch_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkAH_Ch_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkAH_Ch_04.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkAH_Ch_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAH_Ch_04.Location = New System.Drawing.Point(1250, 195)
        Me.B_LinkAH_Ch_04.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkAH_Ch_04.My_Check_PW = False
        Me.B_LinkAH_Ch_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_Enabled = True
        Me.B_LinkAH_Ch_04.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkAH_Ch_04.My_Text = "A-H"
        Me.B_LinkAH_Ch_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkAH_Ch_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkAH_Ch_04.Name = "B_LinkAH_Ch_04"
        Me.B_LinkAH_Ch_04.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkAH_Ch_04.TabIndex = 90
        Me.B_LinkAH_Ch_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkAH_Ch_04, "Links the Settings of Channel C and D")
        Me.B_LinkAH_Ch_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkAH_Ch_04.Use_Normal_Enabled = False
        Me.B_LinkAH_Ch_04.Use_Separator = False
        Me.B_LinkAH_Ch_04.UseVisualStyleBackColor = False
        '
        'B_Link18_In_04
        '
        Me.B_Link18_In_04.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link18_In_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link18_In_04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link18_In_04.FlatAppearance.BorderSize = 0
        Me.B_Link18_In_04.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link18_In_04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link18_In_04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link18_In_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link18_In_04.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link18_In_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link18_In_04.Location = New System.Drawing.Point(22, 195)
        Me.B_Link18_In_04.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link18_In_04.My_Check_PW = False
        Me.B_Link18_In_04.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link18_In_04.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link18_In_04.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link18_In_04.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link18_In_04.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link18_In_04.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link18_In_04.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link18_In_04.My_Enabled = True
        Me.B_Link18_In_04.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link18_In_04.My_Text = "1-8"
        Me.B_Link18_In_04.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link18_In_04.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link18_In_04.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link18_In_04.Name = "B_Link18_In_04"
        Me.B_Link18_In_04.Size = New System.Drawing.Size(39, 20)
        Me.B_Link18_In_04.TabIndex = 89
        Me.B_Link18_In_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link18_In_04, "Links the Settings of Input 1 and 2")
        Me.B_Link18_In_04.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link18_In_04.Use_Normal_Enabled = False
        Me.B_Link18_In_04.Use_Separator = False
        Me.B_Link18_In_04.UseVisualStyleBackColor = False
        '
        'B_Link56_In_05
        '
        Me.B_Link56_In_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link56_In_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link56_In_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link56_In_05.FlatAppearance.BorderSize = 0
        Me.B_Link56_In_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link56_In_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link56_In_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link56_In_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link56_In_05.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link56_In_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link56_In_05.Location = New System.Drawing.Point(22, 239)
        Me.B_Link56_In_05.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link56_In_05.My_Check_PW = False
        Me.B_Link56_In_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link56_In_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link56_In_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link56_In_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link56_In_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link56_In_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link56_In_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link56_In_05.My_Enabled = True
        Me.B_Link56_In_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link56_In_05.My_Text = "5+6"
        Me.B_Link56_In_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link56_In_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link56_In_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link56_In_05.Name = "B_Link56_In_05"
        Me.B_Link56_In_05.Size = New System.Drawing.Size(39, 20)
        Me.B_Link56_In_05.TabIndex = 21
        Me.B_Link56_In_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link56_In_05, "Links the Settings of Input 1 and 2")
        Me.B_Link56_In_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link56_In_05.Use_Normal_Enabled = False
        Me.B_Link56_In_05.Use_Separator = False
        Me.B_Link56_In_05.UseVisualStyleBackColor = False
        '
        'B_Link58_In_06
        '
        Me.B_Link58_In_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link58_In_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link58_In_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link58_In_06.FlatAppearance.BorderSize = 0
        Me.B_Link58_In_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link58_In_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link58_In_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link58_In_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link58_In_06.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link58_In_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link58_In_06.Location = New System.Drawing.Point(22, 283)
        Me.B_Link58_In_06.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link58_In_06.My_Check_PW = False
        Me.B_Link58_In_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link58_In_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link58_In_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link58_In_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link58_In_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link58_In_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link58_In_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link58_In_06.My_Enabled = True
        Me.B_Link58_In_06.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link58_In_06.My_Text = "5-8"
        Me.B_Link58_In_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link58_In_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link58_In_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link58_In_06.Name = "B_Link58_In_06"
        Me.B_Link58_In_06.Size = New System.Drawing.Size(39, 20)
        Me.B_Link58_In_06.TabIndex = 22
        Me.B_Link58_In_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link58_In_06, "Links the Settings of Inputs 1 to 4")
        Me.B_Link58_In_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link58_In_06.Use_Normal_Enabled = False
        Me.B_Link58_In_06.Use_Separator = False
        Me.B_Link58_In_06.UseVisualStyleBackColor = False
        '
        'B_Link78_In_07
        '
        Me.B_Link78_In_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link78_In_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link78_In_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link78_In_07.FlatAppearance.BorderSize = 0
        Me.B_Link78_In_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link78_In_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link78_In_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link78_In_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link78_In_07.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link78_In_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link78_In_07.Location = New System.Drawing.Point(22, 327)
        Me.B_Link78_In_07.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link78_In_07.My_Check_PW = False
        Me.B_Link78_In_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link78_In_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link78_In_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link78_In_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link78_In_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link78_In_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link78_In_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link78_In_07.My_Enabled = True
        Me.B_Link78_In_07.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link78_In_07.My_Text = "7+8"
        Me.B_Link78_In_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link78_In_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link78_In_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link78_In_07.Name = "B_Link78_In_07"
        Me.B_Link78_In_07.Size = New System.Drawing.Size(39, 20)
        Me.B_Link78_In_07.TabIndex = 23
        Me.B_Link78_In_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link78_In_07, "Links the Settings of Inputs 3 and 4")
        Me.B_Link78_In_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link78_In_07.Use_Normal_Enabled = False
        Me.B_Link78_In_07.Use_Separator = False
        Me.B_Link78_In_07.UseVisualStyleBackColor = False
        '
        'B_LinkGH_Ch_07
        '
        Me.B_LinkGH_Ch_07.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkGH_Ch_07.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkGH_Ch_07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkGH_Ch_07.FlatAppearance.BorderSize = 0
        Me.B_LinkGH_Ch_07.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkGH_Ch_07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkGH_Ch_07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkGH_Ch_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkGH_Ch_07.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkGH_Ch_07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkGH_Ch_07.Location = New System.Drawing.Point(1250, 327)
        Me.B_LinkGH_Ch_07.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkGH_Ch_07.My_Check_PW = False
        Me.B_LinkGH_Ch_07.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_Enabled = True
        Me.B_LinkGH_Ch_07.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkGH_Ch_07.My_Text = "G+H"
        Me.B_LinkGH_Ch_07.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkGH_Ch_07.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkGH_Ch_07.Name = "B_LinkGH_Ch_07"
        Me.B_LinkGH_Ch_07.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkGH_Ch_07.TabIndex = 32
        Me.B_LinkGH_Ch_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkGH_Ch_07, "Links the Settings of Channel C and D")
        Me.B_LinkGH_Ch_07.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkGH_Ch_07.Use_Normal_Enabled = False
        Me.B_LinkGH_Ch_07.Use_Separator = False
        Me.B_LinkGH_Ch_07.UseVisualStyleBackColor = False
        '
        'B_LinkEH_Ch_06
        '
        Me.B_LinkEH_Ch_06.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkEH_Ch_06.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkEH_Ch_06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkEH_Ch_06.FlatAppearance.BorderSize = 0
        Me.B_LinkEH_Ch_06.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkEH_Ch_06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkEH_Ch_06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkEH_Ch_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkEH_Ch_06.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkEH_Ch_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkEH_Ch_06.Location = New System.Drawing.Point(1250, 283)
        Me.B_LinkEH_Ch_06.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkEH_Ch_06.My_Check_PW = False
        Me.B_LinkEH_Ch_06.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_Enabled = True
        Me.B_LinkEH_Ch_06.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkEH_Ch_06.My_Text = "E-H"
        Me.B_LinkEH_Ch_06.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkEH_Ch_06.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkEH_Ch_06.Name = "B_LinkEH_Ch_06"
        Me.B_LinkEH_Ch_06.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkEH_Ch_06.TabIndex = 31
        Me.B_LinkEH_Ch_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkEH_Ch_06, "Links the Settings of Channel A to D")
        Me.B_LinkEH_Ch_06.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkEH_Ch_06.Use_Normal_Enabled = False
        Me.B_LinkEH_Ch_06.Use_Separator = False
        Me.B_LinkEH_Ch_06.UseVisualStyleBackColor = False
        '
        'B_LinkEF_Ch_05
        '
        Me.B_LinkEF_Ch_05.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkEF_Ch_05.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkEF_Ch_05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkEF_Ch_05.FlatAppearance.BorderSize = 0
        Me.B_LinkEF_Ch_05.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkEF_Ch_05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkEF_Ch_05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkEF_Ch_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkEF_Ch_05.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkEF_Ch_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkEF_Ch_05.Location = New System.Drawing.Point(1250, 239)
        Me.B_LinkEF_Ch_05.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkEF_Ch_05.My_Check_PW = False
        Me.B_LinkEF_Ch_05.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_Enabled = True
        Me.B_LinkEF_Ch_05.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkEF_Ch_05.My_Text = "E+F"
        Me.B_LinkEF_Ch_05.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkEF_Ch_05.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkEF_Ch_05.Name = "B_LinkEF_Ch_05"
        Me.B_LinkEF_Ch_05.Size = New System.Drawing.Size(39, 20)
        Me.B_LinkEF_Ch_05.TabIndex = 28
        Me.B_LinkEF_Ch_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_LinkEF_Ch_05, "Links the Settings of Channel A and B")
        Me.B_LinkEF_Ch_05.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_LinkEF_Ch_05.Use_Normal_Enabled = False
        Me.B_LinkEF_Ch_05.Use_Separator = False
        Me.B_LinkEF_Ch_05.UseVisualStyleBackColor = False
        '
        'B_Link12_In_01
        '
        Me.B_Link12_In_01.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link12_In_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link12_In_01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link12_In_01.FlatAppearance.BorderSize = 0
        Me.B_Link12_In_01.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link12_In_01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link12_In_01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link12_In_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link12_In_01.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link12_In_01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link12_In_01.Location = New System.Drawing.Point(22, 63)
        Me.B_Link12_In_01.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link12_In_01.My_Check_PW = False
        Me.B_Link12_In_01.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link12_In_01.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link12_In_01.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link12_In_01.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link12_In_01.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link12_In_01.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link12_In_01.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link12_In_01.My_Enabled = True
        Me.B_Link12_In_01.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link12_In_01.My_Text = "1+2"
        Me.B_Link12_In_01.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link12_In_01.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link12_In_01.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link12_In_01.Name = "B_Link12_In_01"
        Me.B_Link12_In_01.Size = New System.Drawing.Size(39, 20)
        Me.B_Link12_In_01.TabIndex = 2
        Me.B_Link12_In_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link12_In_01, "Links the Settings of Input 1 and 2")
        Me.B_Link12_In_01.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link12_In_01.Use_Normal_Enabled = False
        Me.B_Link12_In_01.Use_Separator = False
        Me.B_Link12_In_01.UseVisualStyleBackColor = False
        '
        'B_Link14_In_02
        '
        Me.B_Link14_In_02.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link14_In_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link14_In_02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link14_In_02.FlatAppearance.BorderSize = 0
        Me.B_Link14_In_02.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link14_In_02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link14_In_02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link14_In_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link14_In_02.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link14_In_02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link14_In_02.Location = New System.Drawing.Point(22, 107)
        Me.B_Link14_In_02.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link14_In_02.My_Check_PW = False
        Me.B_Link14_In_02.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link14_In_02.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link14_In_02.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link14_In_02.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link14_In_02.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link14_In_02.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link14_In_02.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link14_In_02.My_Enabled = True
        Me.B_Link14_In_02.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link14_In_02.My_Text = "1-4"
        Me.B_Link14_In_02.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link14_In_02.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link14_In_02.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link14_In_02.Name = "B_Link14_In_02"
        Me.B_Link14_In_02.Size = New System.Drawing.Size(39, 20)
        Me.B_Link14_In_02.TabIndex = 2
        Me.B_Link14_In_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link14_In_02, "Links the Settings of Inputs 1 to 4")
        Me.B_Link14_In_02.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link14_In_02.Use_Normal_Enabled = False
        Me.B_Link14_In_02.Use_Separator = False
        Me.B_Link14_In_02.UseVisualStyleBackColor = False
        '
        'B_Link34_In_03
        '
        Me.B_Link34_In_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_Link34_In_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link34_In_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link34_In_03.FlatAppearance.BorderSize = 0
        Me.B_Link34_In_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link34_In_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_Link34_In_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_Link34_In_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Link34_In_03.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_Link34_In_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link34_In_03.Location = New System.Drawing.Point(22, 151)
        Me.B_Link34_In_03.Margin = New System.Windows.Forms.Padding(0)
        Me.B_Link34_In_03.My_Check_PW = False
        Me.B_Link34_In_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_Link34_In_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link34_In_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link34_In_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link34_In_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link34_In_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Link34_In_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Link34_In_03.My_Enabled = True
        Me.B_Link34_In_03.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_Link34_In_03.My_Text = "3+4"
        Me.B_Link34_In_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Link34_In_03.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Link34_In_03.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Link34_In_03.Name = "B_Link34_In_03"
        Me.B_Link34_In_03.Size = New System.Drawing.Size(39, 20)
        Me.B_Link34_In_03.TabIndex = 2
        Me.B_Link34_In_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.B_Link34_In_03, "Links the Settings of Inputs 3 and 4")
        Me.B_Link34_In_03.Use_Checked_for_Not_Cheched_BackColor = False
        Me.B_Link34_In_03.Use_Normal_Enabled = False
        Me.B_Link34_In_03.Use_Separator = False
        Me.B_Link34_In_03.UseVisualStyleBackColor = False
        '
        'B_LinkCD_Ch_03
        '
        Me.B_LinkCD_Ch_03.Appearance = System.Windows.Forms.Appearance.Button
        Me.B_LinkCD_Ch_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_LinkCD_Ch_03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkCD_Ch_03.FlatAppearance.BorderSize = 0
        Me.B_LinkCD_Ch_03.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkCD_Ch_03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.B_LinkCD_Ch_03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.B_LinkCD_Ch_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_LinkCD_Ch_03.Font = New System.Drawing.Font("Segoe UI", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel)
        Me.B_LinkCD_Ch_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkCD_Ch_03.Location = New System.Drawing.Point(1250, 151)
        Me.B_LinkCD_Ch_03.Margin = New System.Windows.Forms.Padding(0)
        Me.B_LinkCD_Ch_03.My_Check_PW = False
        Me.B_LinkCD_Ch_03.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_LinkCD_Ch_03.My_Enabled = True
        Me.B_LinkCD_Ch_03.My_Style = LANREVIO.MyCheckBox.eMyCheckBoxStyle.Standard
        Me.B_LinkCD_Ch_03.My_Text = "C+D"
        Me.B_LinkCD_Ch_03.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub

End Class
