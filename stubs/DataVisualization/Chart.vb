' Stand-in for the charting library System.Windows.Forms.DataVisualization (the real one is unavailable under
' Mono: its copy there throws NotImplementedException). Only the members LANREVIO calls are here.
' This file: the Chart control, which paints each chart area (back colour, back image, grid lines, axis lines,
' axis labels) and then the enabled series on it (lines, splines, filled areas, point markers and labels).
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Images As NamedImagesCollection

        Public Sub New()
            ChartAreas = New ChartAreaCollection(Me)
            Series = New SeriesCollection(Me)
            Images = New NamedImagesCollection(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dirty()
        End Sub

        ''' <summary>Asks for a repaint (the collections call this whenever the program reaches into them).</summary>
        Friend Sub Dirty()
            If IsHandleCreated AndAlso Not IsDisposed Then Invalidate()
        End Sub

        Private Function AreaOf(s As Series) As ChartArea
            Dim area = ChartAreas.Find(s.ChartArea)
            Return If(area, If(ChartAreas.Items.Count > 0, ChartAreas.Items(0), Nothing))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            For Each area In ChartAreas.Items
                Dim r = area.PlotRect()
                If r.Width < 1 OrElse r.Height < 1 Then Continue For
                Dim shown = Series.Items.FindAll(Function(s) s.Enabled AndAlso AreaOf(s) Is area)
                Dim usesY2 = shown.Exists(Function(s) s.YAxisType = AxisType.Secondary)
                Dim axes = Array.FindAll(area.Axes, Function(a) a.Enabled = AxisEnabled.True OrElse
                    (a.Enabled = AxisEnabled.Auto AndAlso (Not a.IsSecondary OrElse (a Is area.AxisY2 AndAlso usesY2))))

                If Not area.BackColor.IsEmpty Then
                    Using b As New SolidBrush(area.BackColor)
                        g.FillRectangle(b, r)
                    End Using
                End If
                DrawBackImage(g, area, r)

                g.SetClip(r)
                g.SmoothingMode = SmoothingMode.None
                For Each a In axes
                    DrawGrid(g, a, a.MinorGrid, r, True)
                Next
                For Each a In axes
                    DrawGrid(g, a, a.MajorGrid, r, False)
                Next
                g.SmoothingMode = SmoothingMode.AntiAlias
                For Each s In shown
                    DrawSeries(g, area, s)
                Next
                g.ResetClip()
                For Each s In shown
                    DrawPointExtras(g, area, s, r)
                Next
                g.SmoothingMode = SmoothingMode.None
                For Each a In axes
                    DrawAxisLineAndLabels(g, a, r)
                Next
                If area.BorderWidth > 0 AndAlso Not area.BorderColor.IsEmpty Then
                    Using p As New Pen(area.BorderColor, area.BorderWidth) With {.DashStyle = ToDash(area.BorderDashStyle)}
                        g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                    End Using
                End If
            Next
        End Sub

        Private Shared Function ToDash(style As ChartDashStyle) As DashStyle
            ' Only Dot gives a dotted pen, and every other ChartDashStyle is drawn solid here. In
            ' the library, Dash, DashDot and DashDotDot draw dashes, and NotSet draws no line.
            Return If(style = ChartDashStyle.Dot, DashStyle.Dot, DashStyle.Solid)
        End Function

        ''' <summary>The named back image, unscaled and centered, with its transparent colour left out.</summary>
        Private Sub DrawBackImage(g As Graphics, area As ChartArea, r As RectangleF)
            If String.IsNullOrEmpty(area.BackImage) Then Return
            Dim named = Images.Find(area.BackImage)
            If named Is Nothing OrElse named.Image Is Nothing Then Return
            Dim img = named.Image
            ' The back image is drawn once at its own size in the middle of the plot. The
            ' library's ChartArea tiles its back image by default (BackImageWrapMode Tile).
            Dim dest As New Rectangle(CInt(r.X + (r.Width - img.Width) / 2), CInt(r.Y + (r.Height - img.Height) / 2), img.Width, img.Height)
            Using attr As New ImageAttributes()
                If Not area.BackImageTransparentColor.IsEmpty Then attr.SetColorKey(area.BackImageTransparentColor, area.BackImageTransparentColor)
                g.DrawImage(img, dest, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, attr)
            End Using
        End Sub

        Private Shared Sub DrawGrid(g As Graphics, a As Axis, grid As Grid, r As RectangleF, minor As Boolean)
            If Not grid.Enabled OrElse grid.LineColor.IsEmpty Then Return
            Dim interval = If(Double.IsNaN(grid.Interval) AndAlso minor, a.MajorGrid.Interval / 2, grid.Interval)
            Using pen As New Pen(grid.LineColor)
                For Each pos In a.Positions(interval, grid.IntervalOffset, minor AndAlso a.IsLogarithmic)
                    Dim px = CSng(Math.Round(a.PosToPixel(pos)))
                    If a.IsX Then g.DrawLine(pen, px, r.Top, px, r.Bottom) Else g.DrawLine(pen, r.Left, px, r.Right, px)
                Next
            End Using
        End Sub

        ''' <summary>X axes lie along the bottom (X2: top), Y axes along the left (Y2: right); labels inside the plot.</summary>
        Private Sub DrawAxisLineAndLabels(g As Graphics, a As Axis, r As RectangleF)
            If a.LineWidth > 0 AndAlso Not a.LineColor.IsEmpty Then
                Using pen As New Pen(a.LineColor, a.LineWidth)
                    Dim x = If(a.IsSecondary, r.Right - 1, r.Left), y = If(a.IsSecondary, r.Top, r.Bottom - 1)
                    If a.IsX Then g.DrawLine(pen, r.Left, y, r.Right, y) Else g.DrawLine(pen, x, r.Top, x, r.Bottom)
                End Using
            End If
            ' Axis labels are drawn inside the plot rectangle, on top of the grid and series. The
            ' library places them outside the plot area, in the margin of the chart area.
            Dim ls = a.LabelStyle
            If Not ls.Enabled Then Return
            Dim interval = If(Double.IsNaN(ls.Interval), a.MajorGrid.Interval, ls.Interval)
            Dim font = If(ls.Font, Me.Font)
            Using b As New SolidBrush(ls.ForeColor)
                For Each pos In a.Positions(interval, ls.IntervalOffset, False)
                    If Not ls.IsEndLabelVisible AndAlso (Math.Abs(pos - a.Lo()) < 0.000001 OrElse Math.Abs(pos - a.Hi()) < 0.000001) Then Continue For
                    Dim text = If(a.IsLogarithmic, Math.Pow(10, pos), pos).ToString(ls.Format)
                    Dim size = g.MeasureString(text, font)
                    Dim px = CSng(a.PosToPixel(pos))
                    ' Centered on its grid line, but kept inside the plot.
                    Dim at = If(a.IsX, New PointF(Math.Max(r.Left, Math.Min(r.Right - size.Width, px - size.Width / 2)), If(a.IsSecondary, r.Top, r.Bottom - size.Height)),
                                       New PointF(If(a.IsSecondary, r.Right - size.Width, r.Left), Math.Max(r.Top, Math.Min(r.Bottom - size.Height, px - size.Height / 2))))
                    g.DrawString(text, font, b, at)
                Next
            End Using
        End Sub

        ''' <summary>Pixel of a data point, or Nothing when it has no place on the axes (log of x ≤ 0).</summary>
        Private Shared Function PixelOf(area As ChartArea, s As Series, p As DataPoint) As PointF?
            Dim ay = If(s.YAxisType = AxisType.Secondary, area.AxisY2, area.AxisY)
            Dim x = area.AxisX.PosToPixel(area.AxisX.ToPos(p.X))
            Dim y = ay.PosToPixel(ay.ToPos(p.Y))
            If Double.IsNaN(x) OrElse Double.IsNaN(y) OrElse Double.IsInfinity(x) OrElse Double.IsInfinity(y) Then Return Nothing
            ' Far-off points (such as the -100 dB dummy curve) are pulled in so GDI+ gets sane numbers.
            Return New PointF(CSng(Math.Max(-100000, Math.Min(100000, x))), CSng(Math.Max(-100000, Math.Min(100000, y))))
        End Function

        Private Sub DrawSeries(g As Graphics, area As ChartArea, s As Series)
            Dim pts As New List(Of PointF)
            For Each p In s.Points.Items
                Dim px = PixelOf(area, s, p)
                If px.HasValue Then pts.Add(px.Value)
            Next
            If pts.Count = 0 Then Return
            ' An empty series colour falls back to a fixed SteelBlue. The library instead gives
            ' each such series its own colour from the chart's palette.
            Dim color = If(s.Color.IsEmpty, Drawing.Color.SteelBlue, s.Color)

            If s.ChartType = SeriesChartType.Area Then
                ' Filled between the curve and the value 0 of its Y axis (or the nearer end of the axis).
                Dim ay = If(s.YAxisType = AxisType.Secondary, area.AxisY2, area.AxisY)
                Dim baseY = CSng(ay.PosToPixel(Math.Max(ay.Lo(), Math.Min(ay.Hi(), 0))))
                Dim poly As New List(Of PointF)(pts)
                poly.Add(New PointF(pts(pts.Count - 1).X, baseY))
                poly.Add(New PointF(pts(0).X, baseY))
                Dim bounds = PathBounds(poly)
                Dim brush As Brush
                If s.BackGradientStyle = GradientStyle.TopBottom AndAlso Not s.BackSecondaryColor.IsEmpty Then
                    brush = New LinearGradientBrush(bounds, color, s.BackSecondaryColor, LinearGradientMode.Vertical)
                Else
                    brush = New SolidBrush(color)
                End If
                Using brush
                    g.FillPolygon(brush, poly.ToArray())
                End Using
                If s.BorderColor.IsEmpty OrElse s.BorderWidth <= 0 OrElse pts.Count < 2 Then Return
                color = s.BorderColor
            End If

            If pts.Count < 2 OrElse s.BorderWidth <= 0 Then Return
            Using pen As New Pen(color, s.BorderWidth) With {.DashStyle = ToDash(s.BorderDashStyle), .LineJoin = LineJoin.Round}
                If s.ChartType = SeriesChartType.Spline Then g.DrawCurve(pen, pts.ToArray(), 0.5F) Else g.DrawLines(pen, pts.ToArray())
            End Using
        End Sub

        ''' <summary>Bounds of the points, at least one pixel high and wide (a gradient brush needs that).</summary>
        Private Shared Function PathBounds(pts As List(Of PointF)) As RectangleF
            Dim l = Single.MaxValue, t = Single.MaxValue, rr = Single.MinValue, b = Single.MinValue
            For Each p In pts
                l = Math.Min(l, p.X) : t = Math.Min(t, p.Y) : rr = Math.Max(rr, p.X) : b = Math.Max(b, p.Y)
            Next
            Return New RectangleF(l, t, Math.Max(1, rr - l), Math.Max(1, b - t))
        End Function

        ''' <summary>Marker images, circle markers and labels of the points that lie inside the plot.</summary>
        Private Sub DrawPointExtras(g As Graphics, area As ChartArea, s As Series, r As RectangleF)
            Dim markerColor = If(s.Color.IsEmpty, Drawing.Color.SteelBlue, s.Color)
            For Each p In s.Points.Items
                If p.MarkerImage = "" AndAlso p.MarkerStyle = MarkerStyle.None AndAlso String.IsNullOrEmpty(p.Label) Then Continue For
                Dim at = PixelOf(area, s, p)
                If Not at.HasValue Then Continue For
                Dim c = at.Value
                If c.X < r.Left - 1 OrElse c.X > r.Right + 1 OrElse c.Y < r.Top - 1 OrElse c.Y > r.Bottom + 1 Then Continue For

                Dim half As Single = 0
                Dim named = If(p.MarkerImage = "", Nothing, Images.Find(p.MarkerImage))
                If named IsNot Nothing AndAlso named.Image IsNot Nothing Then
                    Dim img = named.Image
                    g.DrawImage(img, c.X - img.Width / 2.0F, c.Y - img.Height / 2.0F, img.Width, img.Height)
                    half = img.Height / 2.0F
                ElseIf p.MarkerStyle = MarkerStyle.Circle Then
                    half = p.MarkerSize / 2.0F
                    Dim box As New RectangleF(c.X - half, c.Y - half, p.MarkerSize, p.MarkerSize)
                    Using b As New SolidBrush(If(p.MarkerColor.IsEmpty, markerColor, p.MarkerColor))
                        g.FillEllipse(b, box)
                    End Using
                    If p.MarkerBorderWidth > 0 AndAlso Not p.MarkerBorderColor.IsEmpty Then
                        Using pen As New Pen(p.MarkerBorderColor, p.MarkerBorderWidth)
                            g.DrawEllipse(pen, box)
                        End Using
                    End If
                End If

                If String.IsNullOrEmpty(p.Label) Then Continue For
                ' The label sits above the point, kept inside the chart.
                Dim font = If(p.Font, Me.Font)
                Dim size = g.MeasureString(p.Label, font)
                Dim x = Math.Max(0, Math.Min(ClientSize.Width - size.Width, c.X - size.Width / 2))
                Dim y = Math.Max(0, Math.Min(ClientSize.Height - size.Height, c.Y - half - 2 - size.Height))
                If Not p.LabelBackColor.IsEmpty Then
                    Using b As New SolidBrush(p.LabelBackColor)
                        g.FillRectangle(b, x, y, size.Width, size.Height)
                    End Using
                End If
                Using b As New SolidBrush(If(p.LabelForeColor.IsEmpty, Drawing.Color.Black, p.LabelForeColor))
                    g.DrawString(p.Label, font, b, x, y)
                End Using
            Next
        End Sub
    End Class

End Namespace
