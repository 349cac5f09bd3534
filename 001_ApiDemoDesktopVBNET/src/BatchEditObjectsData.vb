''' <summary>
''' Describes one custom property entry: numeric id, name, string value, an integer type number and
''' four independent Boolean flags, with no logic.
''' </summary>
Public Class BatchEditObjectsData

    Public Property Id As Long
    Public Property Name As String
    Public Property Value As String
    Public Property TypeId As Integer
    Public Property AllowMultipleItems As Boolean
    Public Property IsReference As Boolean
    Public Property IsMapped As Boolean
    Public Property Required As Boolean

End Class
