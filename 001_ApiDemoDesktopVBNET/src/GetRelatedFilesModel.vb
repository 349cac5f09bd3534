' Shapes file entries for a file tree: each file or folder has an id, a parent id and a GUID, and
' lists related records that share only the name, id and parent id fields.
Imports System.Collections.Generic
Imports Newtonsoft.Json

Public Class RelatedFilesModel
    Public Property file_name As String
    Public Property file_size As String
    Public Property uploaded_date As DateTime
    Public Property modified_date As DateTime
    Public Property revision As String
    Public Property user_name As String
    Public Property access As Boolean
    Public Property file_id As Long
    Public Property is_folder As Boolean
    Public Property file_guid As String
    Public Property parent_id As Long
    ''' <summary>
    ''' Starts as an empty list, so a new entry can be iterated before anything is added.
    ''' </summary>
    Public Property related As List(Of RelatedRecordsModel) = New List(Of RelatedRecordsModel)
End Class

Public Class RelatedRecordsModel
    Public Property file_name As String
    Public Property file_id As Long
    Public Property parent_id As Long
End Class
