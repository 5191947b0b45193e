Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class W_Generator
    Inherits MyForm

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
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TB_Frequency = New MyTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_Amp_linear = New System.Windows.Forms.Label()
        Me.L_Amp_dB = New System.Windows.Forms.Label()
        Me.L_Frequency = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CB_Noise = New MyRadioButton()
        Me.CB_Sinus = New MyRadioButton()
        Me.SB_Amplitude = New MyTrackBar()
        Me.SB_Frequency = New MyTrackBar()
        Me.TB_Amp_linear = New MyTextBox()
        Me.TB_Amp_dB = New MyTextBox()
        Me.L_Generator_Info = New System.Windows.Forms.Label()
        CType(Me.SB_Amplitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SB_Frequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB_Frequency
        '
        Me.TB_Frequency.BackColor = System.Drawing.Color.LightGray
        Me.TB_Frequency.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Frequency.Location = New System.Drawing.Point(101, 73)
        Me.TB_Frequency.MyFormat = "0.0"
        Me.TB_Frequency.MyMax = 3.0R
        Me.TB_Frequency.MyMin = 0R
        Me.TB_Frequency.MyStyle = MyTextBox.eStyle.Standard
        Me.TB_Frequency.MyValue = 0R
        Me.TB_Frequency.Name = "TB_Frequency"
        Me.TB_Frequency.Size = New System.Drawing.Size(62, 16)
        Me.TB_Frequency.TabIndex = 3
        Me.TB_Frequency.Text = "3"
        Me.TB_Frequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_Frequency, "Delay Time")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(435, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 15)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "-15 dB"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(609, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "+15 dB"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(532, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "0 dB"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(281, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "-40 dB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(166, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "-60 dB"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(94, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "-80 dB"
        Me.Label2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(173, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 15)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "20"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(23, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 15)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "-100 dB"
        Me.Label1.Visible = False
        '
        'L_Amp_linear
        '
        Me.L_Amp_linear.Location = New System.Drawing.Point(8, 154)
        Me.L_Amp_linear.Name = "L_Amp_linear"
        Me.L_Amp_linear.Size = New System.Drawing.Size(95, 15)
        Me.L_Amp_linear.TabIndex = 7
        Me.L_Amp_linear.Text = "Output [Vrms]"
        Me.L_Amp_linear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Amp_dB
        '
        Me.L_Amp_dB.Location = New System.Drawing.Point(8, 132)
        Me.L_Amp_dB.Name = "L_Amp_dB"
        Me.L_Amp_dB.Size = New System.Drawing.Size(95, 15)
        Me.L_Amp_dB.TabIndex = 7
        Me.L_Amp_dB.Text = "Amplitude [dBu]"
        Me.L_Amp_dB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Frequency
        '
        Me.L_Frequency.Location = New System.Drawing.Point(8, 73)
        Me.L_Frequency.Name = "L_Frequency"
        Me.L_Frequency.Size = New System.Drawing.Size(95, 15)
        Me.L_Frequency.TabIndex = 7
        Me.L_Frequency.Text = "Frequency [Hz]"
        Me.L_Frequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(236, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "50"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(280, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 15)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "100"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(328, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 15)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "200"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(389, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 15)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "500"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(439, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 15)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "1K"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(486, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "2K"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(548, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 15)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "5K"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(593, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 15)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "10K"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(621, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 15)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "16K"
        '
        'CB_Noise
        '
        Me.CB_Noise.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Noise.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Noise.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.CB_Noise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Noise.Location = New System.Drawing.Point(92, 29)
        Me.CB_Noise.My_Check_PW = False
        Me.CB_Noise.My_Checked_BackColor = System.Drawing.Color.LimeGreen
        Me.CB_Noise.My_Style = MyRadioButton.eMyCheckBoxStyle.Standard
        Me.CB_Noise.My_Text = "Noise"
        Me.CB_Noise.Name = "CB_Noise"
        Me.CB_Noise.Size = New System.Drawing.Size(70, 25)
        Me.CB_Noise.TabIndex = 2
        Me.CB_Noise.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Noise.UseVisualStyleBackColor = True
        '
        'CB_Sinus
        '
        Me.CB_Sinus.Appearance = System.Windows.Forms.Appearance.Button
        Me.CB_Sinus.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_Sinus.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.CB_Sinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Sinus.Location = New System.Drawing.Point(11, 29)
        Me.CB_Sinus.My_Check_PW = False
        Me.CB_Sinus.My_Checked_BackColor = System.Drawing.Color.LimeGreen
        Me.CB_Sinus.My_Style = MyRadioButton.eMyCheckBoxStyle.Standard
        Me.CB_Sinus.My_Text = "Sine-Wave"
        Me.CB_Sinus.Name = "CB_Sinus"
        Me.CB_Sinus.Size = New System.Drawing.Size(70, 25)
        Me.CB_Sinus.TabIndex = 1
        Me.CB_Sinus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Sinus.UseVisualStyleBackColor = True
        '
        'SB_Amplitude
        '
        Me.SB_Amplitude.LargeChange = 1
        Me.SB_Amplitude.Location = New System.Drawing.Point(169, 127)
        Me.SB_Amplitude.Maximum = 150
        Me.SB_Amplitude.Minimum = -600
        Me.SB_Amplitude.My_dB = 0!
        Me.SB_Amplitude.My_is_Custom = False
        Me.SB_Amplitude.My_Is_Mixer = False
        Me.SB_Amplitude.My_Is_Volume = False
        Me.SB_Amplitude.Name = "SB_Amplitude"
        Me.SB_Amplitude.Size = New System.Drawing.Size(481, 45)
        Me.SB_Amplitude.TabIndex = 7
        Me.SB_Amplitude.TickFrequency = 120
        Me.SB_Amplitude.TickStyle = System.Windows.Forms.TickStyle.None
        Me.SB_Amplitude.Value = -400
        '
        'SB_Frequency
        '
        Me.SB_Frequency.LargeChange = 1
        Me.SB_Frequency.Location = New System.Drawing.Point(169, 60)
        Me.SB_Frequency.Maximum = 1000
        Me.SB_Frequency.My_dB = 0!
        Me.SB_Frequency.My_is_Custom = False
        Me.SB_Frequency.My_Is_Mixer = False
        Me.SB_Frequency.My_Is_Volume = False
        Me.SB_Frequency.Name = "SB_Frequency"
        Me.SB_Frequency.Size = New System.Drawing.Size(481, 45)
        Me.SB_Frequency.TabIndex = 4
        Me.SB_Frequency.TickFrequency = 1000
        Me.SB_Frequency.TickStyle = System.Windows.Forms.TickStyle.None
        Me.SB_Frequency.Value = 1000
        '
        'TB_Amp_linear
        '
        Me.TB_Amp_linear.BackColor = System.Drawing.Color.LightGray
        Me.TB_Amp_linear.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Amp_linear.Location = New System.Drawing.Point(101, 154)
        Me.TB_Amp_linear.MyFormat = "0.0"
        Me.TB_Amp_linear.MyMax = 3.0R
        Me.TB_Amp_linear.MyMin = 0R
        Me.TB_Amp_linear.MyStyle = MyTextBox.eStyle.Standard
        Me.TB_Amp_linear.MyValue = 0R
        Me.TB_Amp_linear.Name = "TB_Amp_linear"
        Me.TB_Amp_linear.Size = New System.Drawing.Size(62, 16)
        Me.TB_Amp_linear.TabIndex = 6
        Me.TB_Amp_linear.Text = "3"
        Me.TB_Amp_linear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_Amp_dB
        '
        Me.TB_Amp_dB.BackColor = System.Drawing.Color.LightGray
        Me.TB_Amp_dB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Amp_dB.Location = New System.Drawing.Point(101, 132)
        Me.TB_Amp_dB.MyFormat = "0.0"
        Me.TB_Amp_dB.MyMax = 3.0R
        Me.TB_Amp_dB.MyMin = 0R
        Me.TB_Amp_dB.MyStyle = MyTextBox.eStyle.Standard
        Me.TB_Amp_dB.MyValue = 0R
        Me.TB_Amp_dB.Name = "TB_Amp_dB"
        Me.TB_Amp_dB.Size = New System.Drawing.Size(62, 16)
        Me.TB_Amp_dB.TabIndex = 5
        Me.TB_Amp_dB.Text = "3"
        Me.TB_Amp_dB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L_Generator_Info
        '
        Me.L_Generator_Info.Location = New System.Drawing.Point(173, 31)
        Me.L_Generator_Info.Name = "L_Generator_Info"
        Me.L_Generator_Info.Size = New System.Drawing.Size(383, 20)
        Me.L_Generator_Info.TabIndex = 7
        Me.L_Generator_Info.Text = "Switch Remote/Group Control on to use the Generator!"
        Me.L_Generator_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Generator_Info.Visible = False
        '
        'W_Generator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(660, 188)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_Noise)
        Me.Controls.Add(Me.CB_Sinus)
        Me.Controls.Add(Me.SB_Amplitude)
        Me.Controls.Add(Me.L_Amp_linear)
        Me.Controls.Add(Me.L_Amp_dB)
        Me.Controls.Add(Me.TB_Amp_linear)
        Me.Controls.Add(Me.L_Generator_Info)
        Me.Controls.Add(Me.L_Frequency)
        Me.Controls.Add(Me.TB_Amp_dB)
        Me.Controls.Add(Me.TB_Frequency)
        Me.Controls.Add(Me.SB_Frequency)
        Me.My_Button_Close_is_Visible = True
        Me.My_Form_Header_Heigth = 25
        Me.My_Form_Header_State = True
        Me.My_Form_Header_Text = "Generator"
        Me.Name = "W_Generator"
        Me.Text = "Generator"
        Me.Controls.SetChildIndex(Me.SB_Frequency, 0)
        Me.Controls.SetChildIndex(Me.TB_Frequency, 0)
        Me.Controls.SetChildIndex(Me.TB_Amp_dB, 0)
        Me.Controls.SetChildIndex(Me.L_Frequency, 0)
        Me.Controls.SetChildIndex(Me.L_Generator_Info, 0)
        Me.Controls.SetChildIndex(Me.TB_Amp_linear, 0)
        Me.Controls.SetChildIndex(Me.L_Amp_dB, 0)
        Me.Controls.SetChildIndex(Me.L_Amp_linear, 0)
        Me.Controls.SetChildIndex(Me.SB_Amplitude, 0)
        Me.Controls.SetChildIndex(Me.CB_Sinus, 0)
        Me.Controls.SetChildIndex(Me.CB_Noise, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.Label13, 0)
        Me.Controls.SetChildIndex(Me.Label14, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.Label17, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        CType(Me.SB_Amplitude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SB_Frequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB_Sinus As MyRadioButton
    Friend WithEvents CB_Noise As MyRadioButton
    Friend WithEvents TB_Frequency As MyTextBox
    Friend WithEvents L_Frequency As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TB_Amp_dB As MyTextBox
    Friend WithEvents L_Amp_dB As Label
    Friend WithEvents TB_Amp_linear As MyTextBox
    Friend WithEvents L_Amp_linear As Label
    Friend WithEvents SB_Frequency As MyTrackBar
    Friend WithEvents SB_Amplitude As MyTrackBar
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents L_Generator_Info As Label
End Class
