''' <summary>
''' Holds one bill-of-materials resource entry: item number, order index and several numeric and
''' string identifiers, most paired with a parent counterpart. Its custom_properties list starts
''' empty rather than Nothing, so callers can add fields at once.
''' </summary>
Public Class BillOfMaterialResourcesModel
    Public Property item_number As String
    Public Property order_index As Integer

    Public Property config_id As Long

    Public Property key_id As Long

    Public Property parent_key_id As Long

    Public Property id As String

    Public Property parent_id As String

    Public Property parent_object_id As Long

    Public Property record_id As Long

    Public Property config_instance_id As Long

    Public Property parent_config_instance_id As Long

    Public Property child_obj_id As Long

    Public Property custom_properties As New List(Of CustomFieldsModel)

End Class
