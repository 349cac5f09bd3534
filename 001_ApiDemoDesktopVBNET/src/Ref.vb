''' <summary>
''' The value of a settings call, under the name Settings/Settings takes.
''' </summary>
Public Class Ref(Of T)
    Public Property value As T

    Public Sub New(value As T)
        Me.value = value
    End Sub
End Class
