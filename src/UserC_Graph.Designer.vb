<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserC_Graph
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(100.0R, 0R)
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.L_20K = New System.Windows.Forms.Label()
        Me.L_10K = New System.Windows.Forms.Label()
        Me.L_05K = New System.Windows.Forms.Label()
        Me.L_03K = New System.Windows.Forms.Label()
        Me.L_02K = New System.Windows.Forms.Label()
        Me.L_01K = New System.Windows.Forms.Label()
        Me.L_500 = New System.Windows.Forms.Label()
        Me.L_300 = New System.Windows.Forms.Label()
        Me.L_200 = New System.Windows.Forms.Label()
        Me.L_100 = New System.Windows.Forms.Label()
        Me.L_050 = New System.Windows.Forms.Label()
        Me.L_030 = New System.Windows.Forms.Label()
        Me.L_020 = New System.Windows.Forms.Label()
        CType(Me.Chart1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        ChartArea6.AxisX.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.IsLabelAutoFit = false
        ChartArea6.AxisX.IsLogarithmic = true
        ChartArea6.AxisX.IsMarksNextToAxis = false
        ChartArea6.AxisX.LabelStyle.Enabled = false
        ChartArea6.AxisX.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ChartArea6.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea6.AxisX.LabelStyle.Format = "0"
        ChartArea6.AxisX.LabelStyle.Interval = 1.0R
        ChartArea6.AxisX.LabelStyle.IntervalOffset = 0R
        ChartArea6.AxisX.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.LineColor = System.Drawing.Color.Chartreuse
        ChartArea6.AxisX.MajorGrid.Interval = 1.0R
        ChartArea6.AxisX.MajorGrid.IntervalOffset = 1.0R
        ChartArea6.AxisX.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.MajorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea6.AxisX.MajorTickMark.Enabled = false
        ChartArea6.AxisX.Maximum = 19995R
        ChartArea6.AxisX.Minimum = 10.0R
        ChartArea6.AxisX.MinorGrid.Enabled = true
        ChartArea6.AxisX.MinorGrid.Interval = 1.0R
        ChartArea6.AxisX.MinorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea6.AxisX.ScaleBreakStyle.LineColor = System.Drawing.Color.Empty
        ChartArea6.AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ChartArea6.AxisX2.Crossing = 1.0R
        ChartArea6.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea6.AxisX2.LineColor = System.Drawing.Color.Maroon
        ChartArea6.AxisX2.MajorGrid.Enabled = false
        ChartArea6.AxisX2.MajorTickMark.Enabled = false
        ChartArea6.AxisX2.TitleFont = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ChartArea6.AxisY.Crossing = 1.7976931348623157E+308R
        ChartArea6.AxisY.IntervalOffset = -0.0001R
        ChartArea6.AxisY.IsStartedFromZero = false
        ChartArea6.AxisY.LabelStyle.Enabled = false
        ChartArea6.AxisY.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ChartArea6.AxisY.LabelStyle.ForeColor = System.Drawing.Color.DarkGray
        ChartArea6.AxisY.LabelStyle.Format = "+0;-0;0"
        ChartArea6.AxisY.LabelStyle.Interval = 6.0R
        ChartArea6.AxisY.LabelStyle.IntervalOffset = 0R
        ChartArea6.AxisY.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea6.AxisY.LabelStyle.IsEndLabelVisible = false
        ChartArea6.AxisY.LineColor = System.Drawing.Color.Empty
        ChartArea6.AxisY.LineWidth = 0
        ChartArea6.AxisY.MajorGrid.Interval = 6.0R
        ChartArea6.AxisY.MajorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea6.AxisY.MajorTickMark.Enabled = false
        ChartArea6.AxisY.Maximum = 11.9999R
        ChartArea6.AxisY.Minimum = -11.9999R
        ChartArea6.AxisY.MinorGrid.Enabled = true
        ChartArea6.AxisY.MinorGrid.Interval = 3.0R
        ChartArea6.AxisY.MinorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea6.AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ChartArea6.AxisY2.Crossing = 0R
        ChartArea6.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea6.AxisY2.IsLabelAutoFit = false
        ChartArea6.AxisY2.LabelStyle.Interval = 30.0R
        ChartArea6.AxisY2.MajorGrid.Enabled = false
        ChartArea6.AxisY2.MajorGrid.Interval = 30.0R
        ChartArea6.AxisY2.MajorTickMark.Enabled = false
        ChartArea6.AxisY2.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisY2.Maximum = 11.9999R
        ChartArea6.AxisY2.Minimum = -11.9999R
        ChartArea6.AxisY2.TitleFont = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ChartArea6.BackColor = System.Drawing.Color.Transparent
        ChartArea6.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center
        ChartArea6.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.Unscaled
        ChartArea6.BorderColor = System.Drawing.Color.Gray
        ChartArea6.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea6.BorderWidth = 0
        ChartArea6.Name = "ChartArea1"
        ChartArea6.Position.Auto = false
        ChartArea6.Position.Height = 100!
        ChartArea6.Position.Width = 100!
        Me.Chart1.ChartAreas.Add(ChartArea6)
        Me.Chart1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Chart1.Location = New System.Drawing.Point(10, 10)
        Me.Chart1.Name = "Chart1"
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series8.Name = "Phase"
        Series8.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series9.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        Series9.BorderWidth = 2
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series9.Name = "Amplitude"
        Series9.Points.Add(DataPoint6)
        Me.Chart1.Series.Add(Series8)
        Me.Chart1.Series.Add(Series9)
        Me.Chart1.Size = New System.Drawing.Size(848, 317)
        Me.Chart1.TabIndex = 33
        Me.Chart1.TabStop = false
        Me.Chart1.Text = "Chart1"
        '
        'L_20K
        '
        Me.L_20K.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_20K.ForeColor = System.Drawing.Color.Gray
        Me.L_20K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_20K.Location = New System.Drawing.Point(846, 330)
        Me.L_20K.Name = "L_20K"
        Me.L_20K.Size = New System.Drawing.Size(30, 16)
        Me.L_20K.TabIndex = 87
        Me.L_20K.Text = "20K"
        Me.L_20K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_10K
        '
        Me.L_10K.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_10K.ForeColor = System.Drawing.Color.Gray
        Me.L_10K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_10K.Location = New System.Drawing.Point(764, 331)
        Me.L_10K.Name = "L_10K"
        Me.L_10K.Size = New System.Drawing.Size(30, 16)
        Me.L_10K.TabIndex = 88
        Me.L_10K.Text = "10K"
        Me.L_10K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_05K
        '
        Me.L_05K.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_05K.ForeColor = System.Drawing.Color.Gray
        Me.L_05K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_05K.Location = New System.Drawing.Point(685, 331)
        Me.L_05K.Name = "L_05K"
        Me.L_05K.Size = New System.Drawing.Size(30, 16)
        Me.L_05K.TabIndex = 89
        Me.L_05K.Text = "5K"
        Me.L_05K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_03K
        '
        Me.L_03K.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_03K.ForeColor = System.Drawing.Color.Gray
        Me.L_03K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_03K.Location = New System.Drawing.Point(621, 331)
        Me.L_03K.Name = "L_03K"
        Me.L_03K.Size = New System.Drawing.Size(30, 16)
        Me.L_03K.TabIndex = 86
        Me.L_03K.Text = "3K"
        Me.L_03K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_02K
        '
        Me.L_02K.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_02K.ForeColor = System.Drawing.Color.Gray
        Me.L_02K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_02K.Location = New System.Drawing.Point(574, 331)
        Me.L_02K.Name = "L_02K"
        Me.L_02K.Size = New System.Drawing.Size(30, 16)
        Me.L_02K.TabIndex = 85
        Me.L_02K.Text = "2K"
        Me.L_02K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_01K
        '
        Me.L_01K.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_01K.ForeColor = System.Drawing.Color.Gray
        Me.L_01K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_01K.Location = New System.Drawing.Point(485, 331)
        Me.L_01K.Name = "L_01K"
        Me.L_01K.Size = New System.Drawing.Size(30, 16)
        Me.L_01K.TabIndex = 92
        Me.L_01K.Text = "1K"
        Me.L_01K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_500
        '
        Me.L_500.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_500.ForeColor = System.Drawing.Color.Gray
        Me.L_500.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_500.Location = New System.Drawing.Point(405, 331)
        Me.L_500.Name = "L_500"
        Me.L_500.Size = New System.Drawing.Size(30, 16)
        Me.L_500.TabIndex = 91
        Me.L_500.Text = "500"
        Me.L_500.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_300
        '
        Me.L_300.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_300.ForeColor = System.Drawing.Color.Gray
        Me.L_300.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_300.Location = New System.Drawing.Point(344, 331)
        Me.L_300.Name = "L_300"
        Me.L_300.Size = New System.Drawing.Size(30, 16)
        Me.L_300.TabIndex = 90
        Me.L_300.Text = "300"
        Me.L_300.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_200
        '
        Me.L_200.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_200.ForeColor = System.Drawing.Color.Gray
        Me.L_200.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_200.Location = New System.Drawing.Point(296, 331)
        Me.L_200.Name = "L_200"
        Me.L_200.Size = New System.Drawing.Size(30, 16)
        Me.L_200.TabIndex = 82
        Me.L_200.Text = "200"
        Me.L_200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_100
        '
        Me.L_100.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_100.ForeColor = System.Drawing.Color.Gray
        Me.L_100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_100.Location = New System.Drawing.Point(213, 331)
        Me.L_100.Name = "L_100"
        Me.L_100.Size = New System.Drawing.Size(30, 16)
        Me.L_100.TabIndex = 81
        Me.L_100.Text = "100"
        Me.L_100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_050
        '
        Me.L_050.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_050.ForeColor = System.Drawing.Color.Gray
        Me.L_050.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_050.Location = New System.Drawing.Point(133, 331)
        Me.L_050.Name = "L_050"
        Me.L_050.Size = New System.Drawing.Size(30, 16)
        Me.L_050.TabIndex = 80
        Me.L_050.Text = "50"
        Me.L_050.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_030
        '
        Me.L_030.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_030.ForeColor = System.Drawing.Color.Gray
        Me.L_030.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_030.Location = New System.Drawing.Point(71, 330)
        Me.L_030.Name = "L_030"
        Me.L_030.Size = New System.Drawing.Size(30, 16)
        Me.L_030.TabIndex = 84
        Me.L_030.Text = "30"
        Me.L_030.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_020
        '
        Me.L_020.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.L_020.ForeColor = System.Drawing.Color.Gray
        Me.L_020.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_020.Location = New System.Drawing.Point(24, 331)
        Me.L_020.Name = "L_020"
        Me.L_020.Size = New System.Drawing.Size(30, 16)
        Me.L_020.TabIndex = 83
        Me.L_020.Text = "20"
        Me.L_020.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UC_Graph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(30,Byte),Integer), CType(CType(30,Byte),Integer), CType(CType(30,Byte),Integer))
        Me.Controls.Add(Me.L_20K)
        Me.Controls.Add(Me.L_10K)
        Me.Controls.Add(Me.L_05K)
        Me.Controls.Add(Me.L_03K)
        Me.Controls.Add(Me.L_02K)
        Me.Controls.Add(Me.L_01K)
        Me.Controls.Add(Me.L_500)
        Me.Controls.Add(Me.L_300)
        Me.Controls.Add(Me.L_200)
        Me.Controls.Add(Me.L_100)
        Me.Controls.Add(Me.L_050)
        Me.Controls.Add(Me.L_030)
        Me.Controls.Add(Me.L_020)
        Me.Controls.Add(Me.Chart1)
        Me.Font = New System.Drawing.Font("Segoe UI", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Name = "UC_Graph"
        Me.Size = New System.Drawing.Size(872, 362)
        CType(Me.Chart1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents L_20K As System.Windows.Forms.Label
    Friend WithEvents L_10K As System.Windows.Forms.Label
    Friend WithEvents L_05K As System.Windows.Forms.Label
    Friend WithEvents L_03K As System.Windows.Forms.Label
    Friend WithEvents L_02K As System.Windows.Forms.Label
    Friend WithEvents L_01K As System.Windows.Forms.Label
    Friend WithEvents L_500 As System.Windows.Forms.Label
    Friend WithEvents L_300 As System.Windows.Forms.Label
    Friend WithEvents L_200 As System.Windows.Forms.Label
    Friend WithEvents L_100 As System.Windows.Forms.Label
    Friend WithEvents L_050 As System.Windows.Forms.Label
    Friend WithEvents L_030 As System.Windows.Forms.Label
    Friend WithEvents L_020 As System.Windows.Forms.Label
End Class
