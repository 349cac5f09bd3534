''' <summary>
''' The object id of a query, under the name the other object calls use.
''' </summary>
Public Class ObjectIdParameter(Of T)
    Public Property object_id As T

    Public Sub New(value As T)
        Me.object_id = value
    End Sub
End Class
