''' <summary>
''' The user id list of a JSON body, under the name the other user calls use.
''' </summary>
Public Class BatchRequest(Of T)
    Public Property user_ids As T

    Public Sub New(value As T)
        Me.user_ids = value
    End Sub
End Class
