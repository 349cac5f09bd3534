''' <summary>
''' Holds a record's audit data: creation and version creation times and authors, last change and
''' its author, a numeric status with its text, and a part number.
''' </summary>
Public Class RecordInfoModel
    Public Property record_created_date As DateTime
    Public Property created_by As String
    Public Property version_created_date As DateTime
    Public Property version_created_by As String
    Public Property last_modified As DateTime
    Public Property last_modified_by As String
    Public Property status As Integer
    Public Property status_description As String
    Public Property part_number As String
End Class
