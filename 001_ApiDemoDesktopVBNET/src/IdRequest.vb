''' <summary>
''' The group id of a JSON body, under the name the other group calls use.
''' </summary>
Public Class IdRequest(Of T)
    Public Property group_id As T

    Public Sub New(value As T)
        Me.group_id = value
    End Sub
End Class
