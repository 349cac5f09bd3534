' Shapes filter and task data: a filter holds its id, its parent id and a list of child entries
' that carry the same three fields, while task records carry counts and a priority.
Imports System.Collections.Generic
Imports Newtonsoft.Json

Public Class FilterTasksModel
    Public Property filter_name As String
    Public Property filter_id As Long
    Public Property parent_id As Long
    ''' <summary>
    ''' Starts as an empty list, so a new filter can be iterated before anything is added.
    ''' </summary>
    Public Property task As List(Of TaskModel) = New List(Of TaskModel)
End Class

Public Class TaskModel
    Public Property filter_name As String
    Public Property filter_id As Long
    Public Property parent_id As Long
End Class

Public Class RecordTaskModel
    Public Property subject As String
    Public Property part_number As String
    Public Property allocated As Integer
    Public Property complete As Integer
    Public Property priority As String
End Class
