<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDialog_RENBELIX_FW_Update_v2
    Inherits MyDialog

    'Dialog overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.B_OK = New System.Windows.Forms.Button()
        Me.L_Info = New System.Windows.Forms.Label()
        Me.PB_FW_Update = New LANREVIO.MyProgressBar()
        Me.L_SerialNumber = New System.Windows.Forms.Label()
        Me.L_Product = New System.Windows.Forms.Label()
        Me.L_Manufacturer = New System.Windows.Forms.Label()
        Me.TB_SerialNumber = New System.Windows.Forms.TextBox()
        Me.TB_Product = New System.Windows.Forms.TextBox()
        Me.TB_Manufacturer = New System.Windows.Forms.TextBox()
        Me.TB_FW_Info = New System.Windows.Forms.RichTextBox()
        Me.B_Program = New System.Windows.Forms.Button()
        Me.TB_Bootloader = New System.Windows.Forms.TextBox()
        Me.L_Bootloader = New System.Windows.Forms.Label()
        Me.TB_Actual_Firmware = New System.Windows.Forms.TextBox()
        Me.L_Firmware = New System.Windows.Forms.Label()
        Me.L_New_FW = New System.Windows.Forms.Label()
        Me.TB_New_Firmware = New System.Windows.Forms.TextBox()
        Me.T_Timeout_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.L_ID = New System.Windows.Forms.Label()
        Me.TB_ID = New System.Windows.Forms.TextBox()
        Me.L_Name = New System.Windows.Forms.Label()
        Me.TB_Name = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'B_OK
        '
        Me.B_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_OK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.B_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.B_OK.Location = New System.Drawing.Point(267, 330)
        Me.B_OK.Margin = New System.Windows.Forms.Padding(2)
        Me.B_OK.Name = "B_OK"
        Me.B_OK.Size = New System.Drawing.Size(83, 27)
        Me.B_OK.TabIndex = 2
        Me.B_OK.Text = "Cancel"
        Me.B_OK.UseVisualStyleBackColor = True
        '
        'L_Info
        '
        Me.L_Info.AutoSize = True
        Me.L_Info.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Info.Location = New System.Drawing.Point(20, 40)
        Me.L_Info.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.Size = New System.Drawing.Size(28, 15)
        Me.L_Info.TabIndex = 29
        Me.L_Info.Text = "Info"
        '
        'PB_FW_Update
        '
        Me.PB_FW_Update.Location = New System.Drawing.Point(20, 311)
        Me.PB_FW_Update.Margin = New System.Windows.Forms.Padding(2)
        Me.PB_FW_Update.Name = "PB_FW_Update"
        Me.PB_FW_Update.Size = New System.Drawing.Size(330, 10)
        Me.PB_FW_Update.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB_FW_Update.TabIndex = 30
        Me.PB_FW_Update.Visible = False
        '
        'L_SerialNumber
        '
        Me.L_SerialNumber.AutoSize = True
        Me.L_SerialNumber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_SerialNumber.Location = New System.Drawing.Point(20, 247)
        Me.L_SerialNumber.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_SerialNumber.Name = "L_SerialNumber"
        Me.L_SerialNumber.Size = New System.Drawing.Size(82, 15)
        Me.L_SerialNumber.TabIndex = 37
        Me.L_SerialNumber.Text = "Serial Number"
        '
        'L_Product
        '
        Me.L_Product.AutoSize = True
        Me.L_Product.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Product.Location = New System.Drawing.Point(22, 227)
        Me.L_Product.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Product.Name = "L_Product"
        Me.L_Product.Size = New System.Drawing.Size(49, 15)
        Me.L_Product.TabIndex = 36
        Me.L_Product.Text = "Product"
        '
        'L_Manufacturer
        '
        Me.L_Manufacturer.AutoSize = True
        Me.L_Manufacturer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Manufacturer.Location = New System.Drawing.Point(22, 207)
        Me.L_Manufacturer.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Manufacturer.Name = "L_Manufacturer"
        Me.L_Manufacturer.Size = New System.Drawing.Size(79, 15)
        Me.L_Manufacturer.TabIndex = 38
        Me.L_Manufacturer.Text = "Manufacturer"
        '
        'TB_SerialNumber
        '
        Me.TB_SerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_SerialNumber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_SerialNumber.Location = New System.Drawing.Point(125, 247)
        Me.TB_SerialNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_SerialNumber.Name = "TB_SerialNumber"
        Me.TB_SerialNumber.Size = New System.Drawing.Size(225, 16)
        Me.TB_SerialNumber.TabIndex = 33
        '
        'TB_Product
        '
        Me.TB_Product.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Product.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Product.Location = New System.Drawing.Point(125, 227)
        Me.TB_Product.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_Product.Name = "TB_Product"
        Me.TB_Product.Size = New System.Drawing.Size(225, 16)
        Me.TB_Product.TabIndex = 34
        '
        'TB_Manufacturer
        '
        Me.TB_Manufacturer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Manufacturer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Manufacturer.Location = New System.Drawing.Point(125, 207)
        Me.TB_Manufacturer.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_Manufacturer.Name = "TB_Manufacturer"
        Me.TB_Manufacturer.Size = New System.Drawing.Size(225, 16)
        Me.TB_Manufacturer.TabIndex = 35
        '
        'TB_FW_Info
        '
        Me.TB_FW_Info.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_FW_Info.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TB_FW_Info.Location = New System.Drawing.Point(125, 40)
        Me.TB_FW_Info.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_FW_Info.Name = "TB_FW_Info"
        Me.TB_FW_Info.Size = New System.Drawing.Size(216, 66)
        Me.TB_FW_Info.TabIndex = 39
        Me.TB_FW_Info.Text = "After Firmware Update the RENBELIX will be restart."
        Me.TB_FW_Info.WordWrap = False
        '
        'B_Program
        '
        Me.B_Program.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Program.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.B_Program.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Program.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.B_Program.Location = New System.Drawing.Point(20, 330)
        Me.B_Program.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Program.Name = "B_Program"
        Me.B_Program.Size = New System.Drawing.Size(243, 27)
        Me.B_Program.TabIndex = 2
        Me.B_Program.Text = "Start Firmware Update"
        Me.B_Program.UseVisualStyleBackColor = True
        '
        'TB_Bootloader
        '
        Me.TB_Bootloader.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Bootloader.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Bootloader.Location = New System.Drawing.Point(125, 187)
        Me.TB_Bootloader.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_Bootloader.Name = "TB_Bootloader"
        Me.TB_Bootloader.Size = New System.Drawing.Size(225, 16)
        Me.TB_Bootloader.TabIndex = 35
        '
        'L_Bootloader
        '
        Me.L_Bootloader.AutoSize = True
        Me.L_Bootloader.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Bootloader.Location = New System.Drawing.Point(22, 187)
        Me.L_Bootloader.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Bootloader.Name = "L_Bootloader"
        Me.L_Bootloader.Size = New System.Drawing.Size(65, 15)
        Me.L_Bootloader.TabIndex = 38
        Me.L_Bootloader.Text = "Bootloader"
        '
        'TB_Actual_Firmware
        '
        Me.TB_Actual_Firmware.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Actual_Firmware.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_Actual_Firmware.Location = New System.Drawing.Point(125, 267)
        Me.TB_Actual_Firmware.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_Actual_Firmware.Name = "TB_Actual_Firmware"
        Me.TB_Actual_Firmware.Size = New System.Drawing.Size(106, 16)
        Me.TB_Actual_Firmware.TabIndex = 35
        '
        'L_Firmware
        '
        Me.L_Firmware.AutoSize = True
        Me.L_Firmware.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_Firmware.Location = New System.Drawing.Point(22, 267)
        Me.L_Firmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Firmware.Name = "L_Firmware"
        Me.L_Firmware.Size = New System.Drawing.Size(56, 15)
        Me.L_Firmware.TabIndex = 38
        Me.L_Firmware.Text = "Firmware"
        '
        'L_New_FW
        '
        Me.L_New_FW.AutoSize = True
        Me.L_New_FW.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_New_FW.Location = New System.Drawing.Point(20, 287)
        Me.L_New_FW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_New_FW.Name = "L_New_FW"
        Me.L_New_FW.Size = New System.Drawing.Size(89, 15)
        Me.L_New_FW.TabIndex = 38
        Me.L_New_FW.Text = "New Firmware"
        '
        'TB_New_Firmware
        '
        Me.TB_New_Firmware.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_New_Firmware.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TB_New_Firmware.Location = New System.Drawing.Point(125, 287)
        Me.TB_New_Firmware.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_New_Firmware.Name = "TB_New_Firmware"
        Me.TB_New_Firmware.Size = New System.Drawing.Size(225, 16)
        Me.TB_New_Firmware.TabIndex = 35
        '
        'T_Timeout_Timer
        '
        Me.T_Timeout_Timer.Interval = 5000
        '
        'L_ID
        '
        Me.L_ID.AutoSize = True
        Me.L_ID.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_ID.Location = New System.Drawing.Point(18, 112)
        Me.L_ID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_ID.Name = "L_ID"
        Me.L_ID.Size = New System.Drawing.Size(32, 25)
        Me.L_ID.TabIndex = 29
        Me.L_ID.Text = "ID"
        '
        'TB_ID
        '
        Me.TB_ID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_ID.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ID.Location = New System.Drawing.Point(125, 111)
        Me.TB_ID.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_ID.Name = "TB_ID"
        Me.TB_ID.Size = New System.Drawing.Size(32, 26)
        Me.TB_ID.TabIndex = 35
        '
        'L_Name
        '
        Me.L_Name.AutoSize = True
        Me.L_Name.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Name.Location = New System.Drawing.Point(20, 141)
        Me.L_Name.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.L_Name.Name = "L_Name"
        Me.L_Name.Size = New System.Drawing.Size(64, 25)
        Me.L_Name.TabIndex = 29
        Me.L_Name.Text = "Name"
        '
        'TB_Name
        '
        Me.TB_Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_Name.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Name.Location = New System.Drawing.Point(125, 141)
        Me.TB_Name.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_Name.Name = "TB_Name"
        Me.TB_Name.Size = New System.Drawing.Size(225, 26)
        Me.TB_Name.TabIndex = 35
        '
        'myDialog_RENBELIX_FW_Update_v2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(368, 376)
        Me.Controls.Add(Me.TB_FW_Info)
        Me.Controls.Add(Me.L_SerialNumber)
        Me.Controls.Add(Me.L_Product)
        Me.Controls.Add(Me.L_New_FW)
        Me.Controls.Add(Me.L_Firmware)
        Me.Controls.Add(Me.L_Bootloader)
        Me.Controls.Add(Me.L_Manufacturer)
        Me.Controls.Add(Me.TB_SerialNumber)
        Me.Controls.Add(Me.TB_New_Firmware)
        Me.Controls.Add(Me.TB_Name)
        Me.Controls.Add(Me.TB_ID)
        Me.Controls.Add(Me.TB_Actual_Firmware)
        Me.Controls.Add(Me.TB_Product)
        Me.Controls.Add(Me.TB_Bootloader)
        Me.Controls.Add(Me.TB_Manufacturer)
        Me.Controls.Add(Me.PB_FW_Update)
        Me.Controls.Add(Me.L_Name)
        Me.Controls.Add(Me.L_ID)
        Me.Controls.Add(Me.L_Info)
        Me.Controls.Add(Me.B_Program)
        Me.Controls.Add(Me.B_OK)
        Me.Form_Header_Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "myDialog_RENBELIX_FW_Update_v2"
        Me.Controls.SetChildIndex(Me.B_OK, 0)
        Me.Controls.SetChildIndex(Me.B_Program, 0)
        Me.Controls.SetChildIndex(Me.L_Info, 0)
        Me.Controls.SetChildIndex(Me.L_ID, 0)
        Me.Controls.SetChildIndex(Me.L_Name, 0)
        Me.Controls.SetChildIndex(Me.PB_FW_Update, 0)
        Me.Controls.SetChildIndex(Me.TB_Manufacturer, 0)
        Me.Controls.SetChildIndex(Me.TB_Bootloader, 0)
        Me.Controls.SetChildIndex(Me.TB_Product, 0)
        Me.Controls.SetChildIndex(Me.TB_Actual_Firmware, 0)
        Me.Controls.SetChildIndex(Me.TB_ID, 0)
        Me.Controls.SetChildIndex(Me.TB_Name, 0)
        Me.Controls.SetChildIndex(Me.TB_New_Firmware, 0)
        Me.Controls.SetChildIndex(Me.TB_SerialNumber, 0)
        Me.Controls.SetChildIndex(Me.L_Manufacturer, 0)
        Me.Controls.SetChildIndex(Me.L_Bootloader, 0)
        Me.Controls.SetChildIndex(Me.L_Firmware, 0)
        Me.Controls.SetChildIndex(Me.L_New_FW, 0)
        Me.Controls.SetChildIndex(Me.L_Product, 0)
        Me.Controls.SetChildIndex(Me.L_SerialNumber, 0)
        Me.Controls.SetChildIndex(Me.TB_FW_Info, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_OK As Windows.Forms.Button
    Friend WithEvents L_Info As Windows.Forms.Label
    Friend WithEvents PB_FW_Update As MyProgressBar
    Friend WithEvents L_SerialNumber As Windows.Forms.Label
    Friend WithEvents L_Product As Windows.Forms.Label
    Friend WithEvents L_Manufacturer As Windows.Forms.Label
    Friend WithEvents TB_SerialNumber As Windows.Forms.TextBox
    Friend WithEvents TB_Product As Windows.Forms.TextBox
    Friend WithEvents TB_Manufacturer As Windows.Forms.TextBox
    Friend WithEvents TB_FW_Info As Windows.Forms.RichTextBox
    Friend WithEvents B_Program As Windows.Forms.Button
    Friend WithEvents TB_Bootloader As Windows.Forms.TextBox
    Friend WithEvents L_Bootloader As Windows.Forms.Label
    Friend WithEvents TB_Actual_Firmware As Windows.Forms.TextBox
    Friend WithEvents L_Firmware As Windows.Forms.Label
    Friend WithEvents L_New_FW As Windows.Forms.Label
    Friend WithEvents TB_New_Firmware As Windows.Forms.TextBox
    Friend WithEvents T_Timeout_Timer As Windows.Forms.Timer
    Friend WithEvents L_ID As Windows.Forms.Label
    Friend WithEvents TB_ID As Windows.Forms.TextBox
    Friend WithEvents L_Name As Windows.Forms.Label
    Friend WithEvents TB_Name As Windows.Forms.TextBox
End Class
