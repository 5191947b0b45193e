''' <summary>
''' Keeps the IoC_te value and group flag passed to its constructor, after designer setup, as public
''' fields callers may reassign.
''' </summary>
Public Class UserC_Source

    Public IoC As A_Communication.IoC_te
    Public IsGroup As Boolean

    Public Sub New(ByVal _IoC As A_Communication.IoC_te, ByVal _IsGroup As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        Try

            IoC = _IoC
            IsGroup = _IsGroup

        Catch ex As Exception

        End Try

    End Sub

End Class
