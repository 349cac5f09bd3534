''' <summary>
''' The BOM config id of a query, under the name the other BOM calls use.
''' </summary>
Public Class ConfigIdParameter(Of T)
    Public Property config_id As T

    Public Sub New(value As T)
        Me.config_id = value
    End Sub
End Class
