''' <summary>
''' Menu item whose click and drop-down-hide handlers skip the base code, so the Click event is not
''' raised from OnClick; the debugger steps over its code.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()>
<System.Windows.Forms.Design.ToolStripItemDesignerAvailability(System.Windows.Forms.Design.ToolStripItemDesignerAvailability.ToolStrip)>
Public Class MyToolStripMenuItem
    Inherits ToolStripMenuItem


    Public Sub New()
        MyBase.New
    End Sub


    ''' <summary>
    ''' Declared without Overrides, so it hides the base property only when called through this
    ''' type.
    ''' </summary>
    Public ReadOnly Property HasDropDownItems() As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Sub OnClick(ByVal e As EventArgs)

    End Sub

    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        MyBase.OnVisibleChanged(e)

    End Sub

    Protected Overrides Sub OnDropDownHide(ByVal e As EventArgs)

    End Sub

End Class
