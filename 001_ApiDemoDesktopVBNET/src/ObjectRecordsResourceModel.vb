''' <summary>
''' Holds a system name, description and string value together; there is no logic.
''' </summary>
Public Class ObjectRecordsResourceModel
    Public Property system_name As String
    Public Property system_description As String
    Public Property value As String
End Class
