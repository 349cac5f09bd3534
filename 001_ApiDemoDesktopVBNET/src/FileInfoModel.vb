''' <summary>
''' Holds one file's name, size as text, upload and change times, uploader and status.
''' </summary>
Public Class FileInfoModel
    Public Property file_name As String
    Public Property file_size As String
    Public Property uploaded_date As DateTime
    Public Property uploaded_by As String
    Public Property last_modified As DateTime
    Public Property file_status As String
End Class
