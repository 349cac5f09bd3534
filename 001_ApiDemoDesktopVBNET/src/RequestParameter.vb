''' <summary>
''' The single value of a query. Its callers send different things (a group id, an object id, a flag), so the name says no more than that.
''' </summary>
Public Class RequestParameter(Of T)
    Public Property value As T

    Public Sub New(value As T)
        Me.value = value
    End Sub
End Class
