''' <summary>
''' Describes one grid row as a flat property bag with no logic. A row can point to its parent
''' several ways: object id, guid, record id, record guid, key id and version. Values such as level,
''' has_children and is_visible are stored as given; nothing here computes or checks them against
''' each other.
''' </summary>
Public Class BomGridViewModel
    Public Property revision As String
    Public Property system_obj_nbs As String
    Public Property system_obj_description As String
    Public Property folder As String
    Public Property version_index As Integer
    Public Property checked_status As Integer
    Public Property sub_object_guid As String
    Public Property is_visibility_normal As Boolean
    Public Property max_version As Integer
    Public Property file_name As String
    Public Property configuration As String
    Public Property bom_source As String
    Public Property record_id As Long
    Public Property object_id As Long
    Public Property record_guid As String
    Public Property parent_object_id As Long
    Public Property parent_guid As String
    Public Property object_type As Integer
    Public Property is_latest As Integer
    Public Property parent_record_id As Long
    Public Property parent_record_guid As String
    Public Property level As Long
    Public Property key_id As String
    ''' <summary>
    ''' Typed Long, unlike key_id and p_key_id, which are strings.
    ''' </summary>
    Public Property parent_key_id As Long
    Public Property p_key_id As String
    Public Property key_order_id As Long
    Public Property parent_version As Integer
    Public Property date_modified As String
    Public Property is_visible As Boolean
    Public Property has_children As Boolean
    Public Property grid_record_guid As String
End Class
