''' <summary>
''' Draws a slider with ten tick marks and a blue arrow marker that the user drags sideways.
''' Pressing the mouse on the marker starts a drag. Each mouse move during a drag shifts the
''' marker's rectangle and repaints. Releasing the button ends the drag.
''' </summary>
Public Class myTrackBar2 : Inherits Control
    Private Value As Integer
    Private Pointer As New Bitmap(20, 40)
    Private Rect As New Rectangle(10, 10, 20, 40)

    Public Sub New()
        Size = New Size(210, 50)
        DoubleBuffered = True

        Using g = Graphics.FromImage(Pointer)
            g.Clear(Color.Transparent)
            g.FillRectangle(Brushes.Blue, New Rectangle(0, 0, 10, 15))
            g.FillPolygon(Brushes.Blue, {New Point(0, 15), New Point(5, 20), New Point(10, 15)})
        End Using
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.FillRectangle(Brushes.Black, New Rectangle(0, 0, Width, Height))
        ' The ten ticks fall at x = 15, 35, … 195, twenty pixels apart.
        Dim i As Integer = 15

        For ii = 1 To 10
            e.Graphics.DrawLine(Pens.White, New Point(i, 35), New Point(i, 40))
            i += 20
        Next

        Using p As New Pen(Brushes.White) With {.DashStyle = Drawing2D.DashStyle.Dot}
            e.Graphics.DrawRectangle(p, New Rectangle(1, 1, Width - 2, Height - 2))
        End Using

        e.Graphics.DrawImage(Pointer, Rect)
    End Sub

    Private Moving As Boolean
    Private Offset As Integer

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If Rect.Contains(e.Location) Then
            Moving = True
            ' Storing the grab point keeps the marker from jumping under the cursor.
            Offset = e.Location.X - Rect.X
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        Moving = False
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If Moving Then
            ' Clamping X to 10..190 puts the arrow tip, 5 pixels into the bitmap, between the
            ' first tick at 15 and the last at 195.
            Rect.X = Math.Min(Math.Max(e.Location.X - Offset, 10), 190)
            Invalidate()
        End If
    End Sub

End Class
