' Stand-in for the charting library System.Windows.Forms.DataVisualization (the real one is unavailable under
' Mono: its copy there throws NotImplementedException). Only the members LANREVIO calls are here.
' This file: the chart's collections. The elements have plain properties, so instead of each property
' repainting the chart, every reach into the chart through these collections (Chart1.Series("x"),
' ChartAreas(0), Points(i), ...) and every change of them asks the chart to repaint.
Imports System.Collections

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>A list of chart elements found by index or by Name.</summary>
    Public Class ChartElementCollection(Of T As Class)

        Friend ReadOnly Items As New List(Of T)
        Friend ReadOnly Owner As Chart
        Private ReadOnly NameOf_ As Func(Of T, String)

        Friend Sub New(owner As Chart, nameOf_ As Func(Of T, String))
            Me.Owner = owner
            Me.NameOf_ = nameOf_
        End Sub

        Friend Sub Touch()
            If Owner IsNot Nothing Then Owner.Dirty()
        End Sub

        Friend Function Find(name As String) As T
            Return Items.Find(Function(x) NameOf_(x) = name)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Touch()
                Return Items(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As T
            Get
                Touch()
                Dim found = Find(name)
                If found Is Nothing Then Throw New ArgumentException("The chart has no element named '" & name & "'.")
                Return found
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overridable Sub Add(item As T)
            Items.Add(item)
            Touch()
        End Sub

        Public Function Remove(item As T) As Boolean
            Touch()
            Return Items.Remove(item)
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits ChartElementCollection(Of ChartArea)

        Friend Sub New(owner As Chart)
            MyBase.New(owner, Function(a) a.Name)
        End Sub

        Public Overrides Sub Add(item As ChartArea)
            item.Chart = Owner
            MyBase.Add(item)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartElementCollection(Of Series)

        Friend Sub New(owner As Chart)
            MyBase.New(owner, Function(s) s.Name)
        End Sub

        Public Overrides Sub Add(item As Series)
            item.Chart = Owner
            MyBase.Add(item)
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class NamedImagesCollection
        Inherits ChartElementCollection(Of NamedImage)

        Friend Sub New(owner As Chart)
            MyBase.New(owner, Function(i) i.Name)
        End Sub
    End Class

    Public Class DataPointCollection

        Friend ReadOnly Items As New List(Of DataPoint)
        Private ReadOnly Series As Series

        Friend Sub New(series As Series)
            Me.Series = series
        End Sub

        Private Sub Touch()
            If Series.Chart IsNot Nothing Then Series.Chart.Dirty()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As DataPoint
            Get
                Touch()
                Return Items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub Add(point As DataPoint)
            Items.Add(point)
            Touch()
        End Sub

        ''' <summary>Replaces all points by (x(i), y(i)); markers and labels of the old points go with them.</summary>
        Public Sub DataBindXY(xValue As IEnumerable, yValue As IEnumerable)
            Items.Clear()
            Dim ys = yValue.GetEnumerator()
            For Each x In xValue
                If Not ys.MoveNext() Then Exit For
                Items.Add(New DataPoint(Convert.ToDouble(x), Convert.ToDouble(ys.Current)))
            Next
            Touch()
        End Sub
    End Class

End Namespace
