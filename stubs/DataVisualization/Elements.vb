' Stand-in for the charting library System.Windows.Forms.DataVisualization (the real one is unavailable under
' Mono: its copy there throws NotImplementedException). Only the members LANREVIO calls are here.
' This file: the enums, the chart areas with their axes, the series and their data points, named images.
Namespace System.Windows.Forms.DataVisualization.Charting

    ' The enums hold only the values the program uses.
    Public Enum DateTimeIntervalType
        Auto
        Number
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    ''' <summary>Only Center is drawn (the back image is always centered).</summary>
    Public Enum ChartImageAlignmentStyle
        Center
    End Enum

    ''' <summary>Only Unscaled is drawn (the back image keeps its size).</summary>
    Public Enum ChartImageWrapMode
        Unscaled
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dot
        Solid
    End Enum

    Public Enum SeriesChartType
        Line
        Spline
        Area
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum GradientStyle
        None
        TopBottom
    End Enum

    Public Enum MarkerStyle
        None
        Circle
    End Enum

    ''' <summary>An image that data points (MarkerImage) and areas (BackImage) refer to by name.</summary>
    Public Class NamedImage
        Public Property Name As String
        Public Property Image As Image

        Public Sub New(name As String, image As Image)
            Me.Name = name
            Me.Image = image
        End Sub
    End Class

    ''' <summary>Where a chart area lies, in percent of the chart; Auto fills the whole chart.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single = 100
        Public Property Height As Single = 100
    End Class

    ''' <summary>Grid lines of an axis (also the base of TickMark, which is stored but not drawn).</summary>
    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double = Double.NaN
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
        Public Property Format As String = ""
        Public Property Interval As Double = Double.NaN
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsEndLabelVisible As Boolean = True
    End Class

    ''' <summary>Stored only: the chart draws no scale breaks.</summary>
    Public Class AxisScaleBreakStyle
        Public Property LineColor As Color
    End Class

    ''' <summary>
    ''' One axis of a chart area. Positions are values, or their log10 on a logarithmic axis: so
    ''' ValueToPixelPosition takes a value (Hz) while PixelPositionToValue gives its log10 there,
    ''' which is what UserC_Graph expects (it takes 10 ^ of the result).
    ''' </summary>
    Public Class Axis
        Friend ReadOnly Area As ChartArea
        Friend ReadOnly IsX As Boolean
        Friend ReadOnly IsSecondary As Boolean

        Public Property Enabled As AxisEnabled
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property IsLogarithmic As Boolean
        Public Property Crossing As Double = Double.NaN
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IsMarksNextToAxis As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public Property TitleFont As Font
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid With {.Enabled = False}
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property ScaleBreakStyle As New AxisScaleBreakStyle

        Friend Sub New(area As ChartArea, isX As Boolean, isSecondary As Boolean)
            Me.Area = area
            Me.IsX = isX
            Me.IsSecondary = isSecondary
        End Sub

        Friend Function ToPos(value As Double) As Double
            Return If(IsLogarithmic, Math.Log10(value), value)
        End Function

        ''' <summary>Lower end of the scale as a position; an unset Minimum counts as 0.</summary>
        Friend Function Lo() As Double
            Return If(Double.IsNaN(Minimum), 0.0, ToPos(Minimum))
        End Function

        ''' <summary>Upper end of the scale as a position; an unset Maximum counts as Lo + 1.</summary>
        Friend Function Hi() As Double
            Return If(Double.IsNaN(Maximum), Lo() + 1, ToPos(Maximum))
        End Function

        Friend Function PosToPixel(pos As Double) As Double
            Dim r = Area.PlotRect()
            Dim span = Hi() - Lo()
            Dim f = If(span = 0, 0.0, (pos - Lo()) / span)
            Return If(IsX, r.Left + f * r.Width, r.Bottom - f * r.Height)
        End Function

        ''' <summary>Pixel (in the chart's client coordinates) of a value.</summary>
        Public Function ValueToPixelPosition(value As Double) As Double
            Return PosToPixel(ToPos(value))
        End Function

        ''' <summary>Position (the value, or its log10 on a logarithmic axis) at a pixel.</summary>
        Public Function PixelPositionToValue(position As Double) As Double
            Dim r = Area.PlotRect()
            Dim f = If(IsX, (position - r.Left) / r.Width, (r.Bottom - position) / r.Height)
            Return Lo() + f * (Hi() - Lo())
        End Function

        ''' <summary>
        ''' Positions of grid lines or labels: every interval from the offset on (an unset interval
        ''' gives five steps); the minor grid of a logarithmic axis instead takes 2..9 × each decade.
        ''' </summary>
        Friend Function Positions(interval As Double, offset As Double, logMinor As Boolean) As List(Of Double)
            Dim result As New List(Of Double)
            Dim low = Lo(), high = Hi()
            If Double.IsNaN(low) OrElse Double.IsNaN(high) OrElse Double.IsInfinity(low) OrElse Double.IsInfinity(high) OrElse high <= low Then Return result
            If logMinor Then
                For d = Math.Floor(low) To Math.Ceiling(high)
                    For k = 2 To 9
                        Dim p = d + Math.Log10(k)
                        If p >= low AndAlso p <= high Then result.Add(p)
                    Next
                Next
                Return result
            End If
            If Double.IsNaN(interval) OrElse interval <= 0 Then interval = (high - low) / 5
            If Double.IsNaN(offset) Then offset = 0
            Dim first = Math.Ceiling((low - offset) / interval - 0.000000001) * interval + offset
            For i = 0 To 1000
                Dim p = first + i * interval
                If p > high + 0.000000001 Then Exit For
                result.Add(p)
            Next
            Return result
        End Function
    End Class

    Public Class ChartArea
        Friend Chart As Chart

        Public Property Name As String = ""
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisX2 As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property AxisY2 As Axis
        Public Property BackColor As Color
        Public Property BackImage As String = ""
        Public Property BackImageAlignment As ChartImageAlignmentStyle
        Public Property BackImageWrapMode As ChartImageWrapMode
        Public Property BackImageTransparentColor As Color
        Public Property BorderColor As Color = Color.Black
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BorderWidth As Integer
        Public ReadOnly Property Position As New ElementPosition

        Public Sub New()
            AxisX = New Axis(Me, True, False)
            AxisX2 = New Axis(Me, True, True) With {.Enabled = AxisEnabled.Auto}
            AxisY = New Axis(Me, False, False)
            AxisY2 = New Axis(Me, False, True)
        End Sub

        Friend ReadOnly Property Axes As Axis()
            Get
                Return {AxisX, AxisX2, AxisY, AxisY2}
            End Get
        End Property

        ''' <summary>The plot rectangle in the chart's client coordinates (axis labels are drawn inside it).</summary>
        Friend Function PlotRect() As RectangleF
            Dim size = If(Chart Is Nothing, Drawing.Size.Empty, Chart.ClientSize)
            If Position.Auto Then Return New RectangleF(0, 0, size.Width, size.Height)
            Return New RectangleF(Position.X * size.Width / 100, Position.Y * size.Height / 100,
                                  Position.Width * size.Width / 100, Position.Height * size.Height / 100)
        End Function
    End Class

    Public Class DataPoint
        Friend X As Double
        Friend Y As Double

        Public Property Label As String = ""
        Public Property LabelForeColor As Color
        Public Property LabelBackColor As Color
        Public Property Font As Font
        Public Property MarkerStyle As MarkerStyle
        Public Property MarkerSize As Integer = 5
        Public Property MarkerColor As Color
        Public Property MarkerBorderColor As Color
        Public Property MarkerBorderWidth As Integer = 1
        ''' <summary>Name of an image in Chart.Images, drawn centered on the point.</summary>
        Public Property MarkerImage As String = ""

        Public Sub New()
        End Sub

        Public Sub New(xValue As Double, yValue As Double)
            X = xValue
            Y = yValue
        End Sub
    End Class

    Public Class Series
        Friend Chart As Chart

        Public Property Name As String = ""
        ''' <summary>Name of the chart area; empty or unknown means the first one.</summary>
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType
        ''' <summary>Secondary: the Y values are scaled by AxisY2 (whether AxisY2 is shown or not).</summary>
        Public Property YAxisType As AxisType
        Public Property Enabled As Boolean = True
        ''' <summary>Line colour; for an area the top colour of its fill.</summary>
        Public Property Color As Color
        ''' <summary>For an area with BackGradientStyle TopBottom: the bottom colour of its fill.</summary>
        Public Property BackSecondaryColor As Color
        Public Property BackGradientStyle As GradientStyle
        ''' <summary>Outline of an area (none when Empty).</summary>
        Public Property BorderColor As Color
        ''' <summary>Width of a line, or of an area's outline.</summary>
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub
    End Class

End Namespace
