<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class L_LAN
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
        Me.CB_SW_HW = New System.Windows.Forms.CheckBox()
        Me.CB_Auto_Manual = New System.Windows.Forms.CheckBox()
        Me.CB_100_10 = New System.Windows.Forms.CheckBox()
        Me.CB_Full_Half = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.B_PHY_Get = New System.Windows.Forms.Button()
        Me.B_PHY_Set = New System.Windows.Forms.Button()
        Me.B_reset_W5500 = New System.Windows.Forms.Button()
        Me.B_Get_Socket_Info = New System.Windows.Forms.Button()
        Me.TB_Socket_Info = New System.Windows.Forms.TextBox()
        Me.CB_Mute_Volume_Polling = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.B_Send_TCP_to_Server = New System.Windows.Forms.Button()
        Me.Kill_RC1 = New System.Windows.Forms.Button()
        Me.B_RENBELIX_to_disconnect_TCP_Server = New System.Windows.Forms.Button()
        Me.B_TCP_Client_connect = New System.Windows.Forms.Button()
        Me.B_PHY_Reset = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CB_SW_HW
        '
        Me.CB_SW_HW.AutoSize = True
        Me.CB_SW_HW.Location = New System.Drawing.Point(8, 23)
        Me.CB_SW_HW.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_SW_HW.Name = "CB_SW_HW"
        Me.CB_SW_HW.Size = New System.Drawing.Size(135, 21)
        Me.CB_SW_HW.TabIndex = 0
        Me.CB_SW_HW.Text = "SW = 1 / HW = 0"
        Me.CB_SW_HW.UseVisualStyleBackColor = True
        '
        'CB_Auto_Manual
        '
        Me.CB_Auto_Manual.AutoSize = True
        Me.CB_Auto_Manual.Location = New System.Drawing.Point(8, 52)
        Me.CB_Auto_Manual.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_Auto_Manual.Name = "CB_Auto_Manual"
        Me.CB_Auto_Manual.Size = New System.Drawing.Size(165, 21)
        Me.CB_Auto_Manual.TabIndex = 0
        Me.CB_Auto_Manual.Text = "Auto = 1 / Manual = 0"
        Me.CB_Auto_Manual.UseVisualStyleBackColor = True
        '
        'CB_100_10
        '
        Me.CB_100_10.AutoSize = True
        Me.CB_100_10.Location = New System.Drawing.Point(8, 80)
        Me.CB_100_10.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_100_10.Name = "CB_100_10"
        Me.CB_100_10.Size = New System.Drawing.Size(130, 21)
        Me.CB_100_10.TabIndex = 0
        Me.CB_100_10.Text = "100 = 1 / 10 = 0"
        Me.CB_100_10.UseVisualStyleBackColor = True
        '
        'CB_Full_Half
        '
        Me.CB_Full_Half.AutoSize = True
        Me.CB_Full_Half.Location = New System.Drawing.Point(8, 108)
        Me.CB_Full_Half.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_Full_Half.Name = "CB_Full_Half"
        Me.CB_Full_Half.Size = New System.Drawing.Size(184, 21)
        Me.CB_Full_Half.TabIndex = 0
        Me.CB_Full_Half.Text = "Full Duplex = 1 / Half = 0"
        Me.CB_Full_Half.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CB_SW_HW)
        Me.GroupBox1.Controls.Add(Me.CB_Full_Half)
        Me.GroupBox1.Controls.Add(Me.CB_Auto_Manual)
        Me.GroupBox1.Controls.Add(Me.CB_100_10)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(201, 138)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PHY Configuration"
        '
        'B_PHY_Get
        '
        Me.B_PHY_Get.Location = New System.Drawing.Point(16, 161)
        Me.B_PHY_Get.Margin = New System.Windows.Forms.Padding(4)
        Me.B_PHY_Get.Name = "B_PHY_Get"
        Me.B_PHY_Get.Size = New System.Drawing.Size(216, 28)
        Me.B_PHY_Get.TabIndex = 2
        Me.B_PHY_Get.Text = "Get"
        Me.B_PHY_Get.UseVisualStyleBackColor = True
        '
        'B_PHY_Set
        '
        Me.B_PHY_Set.Location = New System.Drawing.Point(16, 197)
        Me.B_PHY_Set.Margin = New System.Windows.Forms.Padding(4)
        Me.B_PHY_Set.Name = "B_PHY_Set"
        Me.B_PHY_Set.Size = New System.Drawing.Size(216, 28)
        Me.B_PHY_Set.TabIndex = 2
        Me.B_PHY_Set.Text = "Set"
        Me.B_PHY_Set.UseVisualStyleBackColor = True
        '
        'B_reset_W5500
        '
        Me.B_reset_W5500.Location = New System.Drawing.Point(24, 272)
        Me.B_reset_W5500.Margin = New System.Windows.Forms.Padding(4)
        Me.B_reset_W5500.Name = "B_reset_W5500"
        Me.B_reset_W5500.Size = New System.Drawing.Size(208, 28)
        Me.B_reset_W5500.TabIndex = 2
        Me.B_reset_W5500.Text = "Reset WIZ5500"
        Me.B_reset_W5500.UseVisualStyleBackColor = True
        '
        'B_Get_Socket_Info
        '
        Me.B_Get_Socket_Info.Location = New System.Drawing.Point(24, 308)
        Me.B_Get_Socket_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.B_Get_Socket_Info.Name = "B_Get_Socket_Info"
        Me.B_Get_Socket_Info.Size = New System.Drawing.Size(208, 28)
        Me.B_Get_Socket_Info.TabIndex = 2
        Me.B_Get_Socket_Info.Text = "Get Socket Info"
        Me.B_Get_Socket_Info.UseVisualStyleBackColor = True
        '
        'TB_Socket_Info
        '
        Me.TB_Socket_Info.Location = New System.Drawing.Point(24, 343)
        Me.TB_Socket_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_Socket_Info.Multiline = True
        Me.TB_Socket_Info.Name = "TB_Socket_Info"
        Me.TB_Socket_Info.Size = New System.Drawing.Size(365, 139)
        Me.TB_Socket_Info.TabIndex = 3
        '
        'CB_Mute_Volume_Polling
        '
        Me.CB_Mute_Volume_Polling.AutoSize = True
        Me.CB_Mute_Volume_Polling.Location = New System.Drawing.Point(244, 38)
        Me.CB_Mute_Volume_Polling.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_Mute_Volume_Polling.Name = "CB_Mute_Volume_Polling"
        Me.CB_Mute_Volume_Polling.Size = New System.Drawing.Size(158, 21)
        Me.CB_Mute_Volume_Polling.TabIndex = 0
        Me.CB_Mute_Volume_Polling.Text = "Mute/Volume Polling"
        Me.CB_Mute_Volume_Polling.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(291, 160)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Set"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'B_Send_TCP_to_Server
        '
        Me.B_Send_TCP_to_Server.Location = New System.Drawing.Point(244, 308)
        Me.B_Send_TCP_to_Server.Margin = New System.Windows.Forms.Padding(4)
        Me.B_Send_TCP_to_Server.Name = "B_Send_TCP_to_Server"
        Me.B_Send_TCP_to_Server.Size = New System.Drawing.Size(147, 28)
        Me.B_Send_TCP_to_Server.TabIndex = 2
        Me.B_Send_TCP_to_Server.Text = "LAN: Goto Bootloader"
        Me.B_Send_TCP_to_Server.UseVisualStyleBackColor = True
        '
        'Kill_RC1
        '
        Me.Kill_RC1.Location = New System.Drawing.Point(291, 87)
        Me.Kill_RC1.Margin = New System.Windows.Forms.Padding(4)
        Me.Kill_RC1.Name = "Kill_RC1"
        Me.Kill_RC1.Size = New System.Drawing.Size(100, 28)
        Me.Kill_RC1.TabIndex = 2
        Me.Kill_RC1.Text = "Kill RC1"
        Me.Kill_RC1.UseVisualStyleBackColor = True
        '
        'B_RENBELIX_to_disconnect_TCP_Server
        '
        Me.B_RENBELIX_to_disconnect_TCP_Server.Location = New System.Drawing.Point(23, 490)
        Me.B_RENBELIX_to_disconnect_TCP_Server.Margin = New System.Windows.Forms.Padding(4)
        Me.B_RENBELIX_to_disconnect_TCP_Server.Name = "B_RENBELIX_to_disconnect_TCP_Server"
        Me.B_RENBELIX_to_disconnect_TCP_Server.Size = New System.Drawing.Size(237, 28)
        Me.B_RENBELIX_to_disconnect_TCP_Server.TabIndex = 2
        Me.B_RENBELIX_to_disconnect_TCP_Server.Text = "RENBELIX to disconnect TCP Server"
        Me.B_RENBELIX_to_disconnect_TCP_Server.UseVisualStyleBackColor = True
        '
        'B_TCP_Client_connect
        '
        Me.B_TCP_Client_connect.Location = New System.Drawing.Point(244, 272)
        Me.B_TCP_Client_connect.Margin = New System.Windows.Forms.Padding(4)
        Me.B_TCP_Client_connect.Name = "B_TCP_Client_connect"
        Me.B_TCP_Client_connect.Size = New System.Drawing.Size(147, 28)
        Me.B_TCP_Client_connect.TabIndex = 2
        Me.B_TCP_Client_connect.Text = "TCP Client connect"
        Me.B_TCP_Client_connect.UseVisualStyleBackColor = True
        '
        'B_PHY_Reset
        '
        Me.B_PHY_Reset.Location = New System.Drawing.Point(16, 233)
        Me.B_PHY_Reset.Margin = New System.Windows.Forms.Padding(4)
        Me.B_PHY_Reset.Name = "B_PHY_Reset"
        Me.B_PHY_Reset.Size = New System.Drawing.Size(216, 28)
        Me.B_PHY_Reset.TabIndex = 2
        Me.B_PHY_Reset.Text = "PHY Reset"
        Me.B_PHY_Reset.UseVisualStyleBackColor = True
        '
        'L_LAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(443, 534)
        Me.Controls.Add(Me.CB_Mute_Volume_Polling)
        Me.Controls.Add(Me.TB_Socket_Info)
        Me.Controls.Add(Me.B_Get_Socket_Info)
        Me.Controls.Add(Me.B_reset_W5500)
        Me.Controls.Add(Me.B_TCP_Client_connect)
        Me.Controls.Add(Me.B_Send_TCP_to_Server)
        Me.Controls.Add(Me.B_RENBELIX_to_disconnect_TCP_Server)
        Me.Controls.Add(Me.Kill_RC1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B_PHY_Reset)
        Me.Controls.Add(Me.B_PHY_Set)
        Me.Controls.Add(Me.B_PHY_Get)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "L_LAN"
        Me.Text = "LAN"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB_SW_HW As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Auto_Manual As System.Windows.Forms.CheckBox
    Friend WithEvents CB_100_10 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Full_Half As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents B_PHY_Get As System.Windows.Forms.Button
    Friend WithEvents B_PHY_Set As System.Windows.Forms.Button
    Friend WithEvents B_reset_W5500 As System.Windows.Forms.Button
    Friend WithEvents B_Get_Socket_Info As System.Windows.Forms.Button
    Friend WithEvents TB_Socket_Info As System.Windows.Forms.TextBox
    Friend WithEvents CB_Mute_Volume_Polling As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents B_Send_TCP_to_Server As System.Windows.Forms.Button
    Friend WithEvents Kill_RC1 As System.Windows.Forms.Button
    Friend WithEvents B_RENBELIX_to_disconnect_TCP_Server As System.Windows.Forms.Button
    Friend WithEvents B_TCP_Client_connect As System.Windows.Forms.Button
    Friend WithEvents B_PHY_Reset As System.Windows.Forms.Button
End Class
