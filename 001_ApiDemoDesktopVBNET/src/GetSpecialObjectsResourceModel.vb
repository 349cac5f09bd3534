' Shapes groups of special objects: each group has a name, object id and filter id, plus a list of
' filters carrying the same three fields.
Imports System.Collections.Generic
Imports Newtonsoft.Json

Public Class SpecialObjectsResourceModel
    Public Property group_name As String
    Public Property object_id As Integer
    Public Property filter_id As Long
    Public Property filters As List(Of SpecialObjectsFiltesModel) = New List(Of SpecialObjectsFiltesModel)
End Class

Public Class SpecialObjectsFiltesModel
    Public Property group_name As String
    Public Property object_id As Integer
    Public Property filter_id As Long
End Class
