''' <summary>
''' Holds one group of property-card fields: its name, whether it shows as a tab, its type, parent
''' and order index, settings for a linked field, several version ids, and the fields themselves as
''' PropertyFieldResourcesModel items in properties. It has no logic, so any rules about these
''' values belong to the code that fills it.
''' </summary>
Public Class GroupsAndFieldsResourceModel

    Public Property id As Long

    Public Property group_name As String

    Public Property is_tab As Boolean

    Public Property group_type As Integer

    Public Property parent_id As Long

    Public Property order_index As Integer

    Public Property linked_field_id As Long

    Public Property linked_delimiter As String

    Public Property linked_enabled As Boolean

    Public Property linked_reset_counter As Boolean

    Public Property linked_before As Boolean

    Public Property linked_char_limit As Integer

    Public Property nbs_version_id As Long

    Public Property nbs_part_version_id As Long

    Public Property nbs_drw_version_id As Long

    Public Property nbs_ass_version_id As Long

    Public Property sw_pdm_card_id As Long

    Public Property is_default As Boolean

    Public Property properties As ICollection(Of PropertyFieldResourcesModel)

End Class
