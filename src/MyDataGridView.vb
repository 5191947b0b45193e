''' <summary>
''' DataGridView subclass whose paint override only runs the base painting.
''' </summary>
Public Class MyDataGridView : Inherits DataGridView
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub
End Class
