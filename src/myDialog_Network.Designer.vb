<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_Network
    Inherits LANREVIO.MyDialog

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myDialog_Network))
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.TB_SN = New System.Windows.Forms.TextBox()
        Me.TB_Base_Port = New System.Windows.Forms.TextBox()
        Me.TB_IP = New System.Windows.Forms.TextBox()
        Me.L_SN = New System.Windows.Forms.Label()
        Me.L_IP = New System.Windows.Forms.Label()
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter = New System.Windows.Forms.Label()
        Me.CMS_all_available_IPs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.L_Info = New System.Windows.Forms.Label()
        Me.TB_Status = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OK.Location = New System.Drawing.Point(10, 201)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(100, 37)
        Me.OK.TabIndex = 2
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Cancel.Location = New System.Drawing.Point(116, 201)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(100, 37)
        Me.Cancel.TabIndex = 3
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'TB_SN
        '
        Me.TB_SN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB_SN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_SN.Location = New System.Drawing.Point(116, 75)
        Me.TB_SN.Name = "TB_SN"
        Me.TB_SN.Size = New System.Drawing.Size(119, 20)
        Me.TB_SN.TabIndex = 48
        Me.TB_SN.Text = "255.255.255.0"
        Me.TB_SN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_Base_Port
        '
        Me.TB_Base_Port.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB_Base_Port.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Base_Port.Location = New System.Drawing.Point(116, 100)
        Me.TB_Base_Port.Name = "TB_PORT_UDP_RC1_to_RENBELIX_Hunter"
        Me.TB_Base_Port.Size = New System.Drawing.Size(119, 20)
        Me.TB_Base_Port.TabIndex = 46
        Me.TB_Base_Port.Text = "13669"
        Me.TB_Base_Port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_IP
        '
        Me.TB_IP.BackColor = System.Drawing.Color.Gray
        Me.TB_IP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_IP.ForeColor = System.Drawing.Color.White
        Me.TB_IP.Location = New System.Drawing.Point(116, 50)
        Me.TB_IP.Name = "TB_IP"
        Me.TB_IP.Size = New System.Drawing.Size(119, 20)
        Me.TB_IP.TabIndex = 47
        Me.TB_IP.Text = "0.0.0.0"
        Me.TB_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L_SN
        '
        Me.L_SN.AutoSize = True
        Me.L_SN.Location = New System.Drawing.Point(18, 75)
        Me.L_SN.Name = "L_SN"
        Me.L_SN.Size = New System.Drawing.Size(92, 19)
        Me.L_SN.TabIndex = 42
        Me.L_SN.Text = "Subnet Mask"
        '
        'L_IP
        '
        Me.L_IP.AutoSize = True
        Me.L_IP.Location = New System.Drawing.Point(18, 50)
        Me.L_IP.Name = "L_IP"
        Me.L_IP.Size = New System.Drawing.Size(77, 19)
        Me.L_IP.TabIndex = 44
        Me.L_IP.Text = "IP Address"
        '
        'L_PORT_UDP_RC1_to_RENBELIX_Hunter
        '
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter.AutoSize = True
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter.Location = New System.Drawing.Point(18, 100)
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter.Name = "L_PORT_UDP_RC1_to_RENBELIX_Hunter"
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter.Size = New System.Drawing.Size(35, 19)
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter.TabIndex = 43
        Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter.Text = "Port"
        '
        'CMS_all_available_IPs
        '
        Me.CMS_all_available_IPs.Name = "ContextMenuStrip1"
        Me.CMS_all_available_IPs.Size = New System.Drawing.Size(61, 4)
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(241, 50)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'L_Info
        '
        Me.L_Info.AutoSize = True
        Me.L_Info.Location = New System.Drawing.Point(18, 128)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.Size = New System.Drawing.Size(34, 19)
        Me.L_Info.TabIndex = 50
        Me.L_Info.Text = "Info"
        '
        'TB_Status
        '
        Me.TB_Status.BackColor = System.Drawing.Color.White
        Me.TB_Status.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Status.Location = New System.Drawing.Point(116, 128)
        Me.TB_Status.Multiline = True
        Me.TB_Status.Name = "TB_Status"
        Me.TB_Status.ReadOnly = True
        Me.TB_Status.Size = New System.Drawing.Size(260, 45)
        Me.TB_Status.TabIndex = 51
        '
        'myDialog_Network
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(384, 249)
        Me.Controls.Add(Me.TB_Status)
        Me.Controls.Add(Me.L_Info)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TB_SN)
        Me.Controls.Add(Me.TB_Base_Port)
        Me.Controls.Add(Me.TB_IP)
        Me.Controls.Add(Me.L_SN)
        Me.Controls.Add(Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter)
        Me.Controls.Add(Me.L_IP)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Name = "myDialog_Network"
        Me.Controls.SetChildIndex(Me.OK, 0)
        Me.Controls.SetChildIndex(Me.Cancel, 0)
        Me.Controls.SetChildIndex(Me.L_IP, 0)
        Me.Controls.SetChildIndex(Me.L_PORT_UDP_RC1_to_RENBELIX_Hunter, 0)
        Me.Controls.SetChildIndex(Me.L_SN, 0)
        Me.Controls.SetChildIndex(Me.TB_IP, 0)
        Me.Controls.SetChildIndex(Me.TB_Base_Port, 0)
        Me.Controls.SetChildIndex(Me.TB_SN, 0)
        Me.Controls.SetChildIndex(Me.PictureBox1, 0)
        Me.Controls.SetChildIndex(Me.L_Info, 0)
        Me.Controls.SetChildIndex(Me.TB_Status, 0)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OK As Button
    Friend WithEvents Cancel As Button
    Friend WithEvents TB_SN As TextBox
    Friend WithEvents TB_Base_Port As TextBox
    Friend WithEvents TB_IP As TextBox
    Friend WithEvents L_SN As Label
    Friend WithEvents L_IP As Label
    Friend WithEvents L_PORT_UDP_RC1_to_RENBELIX_Hunter As Label
    Friend WithEvents CMS_all_available_IPs As ContextMenuStrip
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents L_Info As Label
    Friend WithEvents TB_Status As TextBox
End Class
