''' <summary>
''' Pairs object and record identifiers with a list of RecordDataModel items.
''' </summary>
Public Class AffectedItemsDataModel
    Public Property object_id As Long
    Public Property record_id As Long
    Public Property record_guid As String
    Public Property affected_items As List(Of RecordDataModel)
End Class
