''' <summary>
''' Two property-only classes: a folder named and identified by a Long id, and a referenced record
''' whose fields, dates and revision included, are all Strings, so date handling must parse them
''' first.
''' </summary>
Public Class ReferenceFolderModel
    Public Property folder_name As String
    Public Property folder_id As Long

End Class
Public Class ReferencedRecordModel

    Public Property part_number As String
    Public Property description As String
    Public Property group_name As String
    Public Property revision As String
    Public Property created_by As String
    Public Property created_date As String
    Public Property modified_by As String
    Public Property date_modified As String
    Public Property sub_object As String
    Public Property status As String
    Public Property location As String
    Public Property file_name As String

End Class
