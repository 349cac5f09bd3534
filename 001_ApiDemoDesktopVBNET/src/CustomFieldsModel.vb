''' <summary>
''' Holds one custom field: its system name, description and string value, a numeric id and type,
''' and flags for multiple items, reference, mapping and required.
''' </summary>
Public Class CustomFieldsModel
    Public Property system_name As String
    Public Property system_description As String
    Public Property value As String
    Public Property Id As Long
    Public Property TypeId As Integer
    Public Property AllowMultipleItems As Boolean
    Public Property IsReference As Boolean
    Public Property IsMapped As Boolean
    Public Property Required As Boolean

End Class
