' Declares property-only classes for records, object groups, object-tree nodes, search fields and
' recent or shortcut entries, plus three page wrappers that pair a list with paging counters. The
' classes hold no logic and share no state. They link only through their list properties, such as
' a record holding its field list or a group set holding its GroupObject entries. No attributes
' rename any property, so Json.NET would bind each one by its own name.
Imports Newtonsoft.Json
''' <summary>
''' A record carries both a numeric record_id and a record_guid string, and its field values sit in
''' the nested record_fields list.
''' </summary>
Public Class RecordDataModel
    Public Property object_id As Integer
    Public Property record_id As Integer
    Public Property record_guid As String
    Public Property record_fields As List(Of ObjectRecordsResourceModel)
End Class
Public Class GroupObject
    Public Property id As Integer
    Public Property group_name As String

    Public Property order_index As Integer

    Public Property is_default As Integer


End Class
Public Class ObjectGroups
    Public Property object_id As Integer
    Public Property object_name As String
    Public Property object_groups As List(Of GroupObject)
End Class
''' <summary>
''' Paging wrapper where records holds one page and totalCount and totalPages describe the whole
''' set; ObjectGroupsList and ObjectTreeModel repeat the same counters around an items list.
''' </summary>
Public Class ObjectModulesModel
    Public Property records As List(Of RecordDataModel)

    Public Property currentPage As Integer
    Public Property totalPages As Integer
    Public Property pageSize As Integer
    Public Property totalCount As Integer
    Public Property hasPrevious As Boolean
    Public Property hasNext As Boolean
End Class

Public Class ObjectGroupsList
    Public Property items As List(Of ObjectGroups)
    Public Property currentPage As Integer
    Public Property totalPages As Integer
    Public Property pageSize As Integer

    Public Property totalCount As Integer

    Public Property hasPrevious As Boolean

    Public Property hasNext As Boolean
End Class

Public Class ObjectTreeModel
    Public Property items As List(Of ObjectTreeModelList)
    Public Property currentPage As Integer
    Public Property totalPages As Integer
    Public Property pageSize As Integer

    Public Property totalCount As Integer

    Public Property hasPrevious As Boolean

    Public Property hasNext As Boolean

End Class
''' <summary>
''' parent_id is a String while object_id is an Integer, so matching a node to its parent needs a
''' conversion.
''' </summary>
Public Class ObjectTreeModelList
    Public Property object_id As Integer

    Public Property [description] As String

    Public Property is_filter As Boolean

    Public Property object_type As Integer

    Public Property section_id As String

    Public Property section_name As String

    Public Property parent_id As String

    Public Property level As Integer

    Public Property has_children As Boolean

    Public Property sub_object_guid As String
End Class


''' <summary>
''' id is a Long here, wider than the Integer object_id used by most other classes.
''' </summary>
Public Class ObjectByIdModel
    Public Property id As Long
    Public Property system_name As String
    Public Property display_name As String
    Public Property object_type As Integer
End Class
Public Class SimpleSearchModel
    Public Property field_name As String
    Public Property display_name As String
    Public Property type_id As Integer
End Class

Public Class RecentsAndShortcutsModel

    Public Property record_guid As String

    Public Property display_name As String
    Public Property object_id As Long
    Public Property checked_status As Long

End Class
