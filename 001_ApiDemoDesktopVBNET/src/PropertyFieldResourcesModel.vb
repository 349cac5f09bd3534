''' <summary>
''' Carries one field's settings as a flat set of auto-implemented properties with no logic,
''' validation or linkage between them. Until assigned, String properties are Nothing, numeric ones
''' 0 and Boolean ones False, so readers must treat those defaults as possible values.
''' </summary>
Public Class PropertyFieldResourcesModel
    Public Property id As Long
    Public Property sw_pdm_variable_id As Long
    Public Property display_name As String
    Public Property long_description As String
    Public Property detail_value As String
    Public Property display_as_memo As Boolean
    Public Property type As Integer
    Public Property system_name As String
    ''' <summary>
    ''' These two Longs are unchecked: nothing here stops negatives or min_char exceeding max_char,
    ''' so any such rule belongs to the code that fills them.
    ''' </summary>
    Public Property min_char As Long
    Public Property max_char As Long
    Public Property required As Boolean
    ''' <summary>
    ''' original_required, like original_action and original_image_index below, is an independent
    ''' property; this class never copies or compares it with its counterpart, so callers keep the
    ''' pair in step.
    ''' </summary>
    Public Property original_required As Boolean
    Public Property warn_if_zero As Boolean
    Public Property help As String
    Public Property bold As Boolean
    Public Property italic As Boolean
    Public Property use_upper_case_letters As Boolean
    Public Property use_lower_case_letters As Boolean
    ''' <summary>
    ''' Colours are kept as text rather than numbers, so any parsing into a colour value happens
    ''' wherever the text is read.
    ''' </summary>
    Public Property color_rgb As String
    Public Property first_letter_capital As Boolean
    Public Property unique_key As Boolean
    Public Property value_id As Long
    Public Property encrypted As Boolean
    Public Property action As Integer
    Public Property original_action As Integer
    Public Property order_index As Integer
    Public Property default_value As String
    Public Property custom_property As String
    Public Property parent_id As Long
    Public Property group_id As Long
    Public Property image_index As Integer
    Public Property original_image_index As Integer
    Public Property custom_property_list As String
    Public Property nbs_version_id As Long
    Public Property nbs_part_version_id As Long
    Public Property nbs_drw_version_id As Long
    Public Property nbs_ass_version_id As Long
    Public Property back_color_rgb As String
    Public Property back_color_rgb_else As String
    Public Property use_back_color_rgb_else As Boolean
    Public Property condition_highlight As String
    Public Property condtition_text As String
    Public Property condition_text2 As String
    Public Property unique_field_option As Integer
    Public Property unique_field_action As Integer
    Public Property show_as_progress As Boolean
    Public Property show_as_cascade As Boolean
    Public Property allow_list_manual_entry As Boolean
    Public Property reg_ex_validation_string As String
    Public Property reg_ex_error_msg As String
    Public Property allow_multiple_items As Boolean
    Public Property parent_field_system_name As String
    ''' <summary>
    ''' Being a String, the delimiter may be Nothing or several characters long; splitting values by
    ''' it is left to callers.
    ''' </summary>
    Public Property multiple_values_delimiter As String
    Public Property use_memo_rich_text As Boolean
    Public Property new_from_options As Integer
    Public Property is_mapped As Boolean
    Public Property tab_id As Long
    Public Property object_id As Long
    Public Property type_id As Long
    Public Property is_system As Boolean
    Public Property look_up_type_id As Long
    Public Property third_party_type_id As Long
    Public Property update_pdm_variable As Boolean
    Public Property visible_on_grid As Boolean
    Public Property is_reference As Boolean
    Public Property display_on_property_card As Boolean
    Public Property date_format_string As String
    ''' <summary>
    ''' Like every String here, saved_value stays Nothing until some caller assigns it.
    ''' </summary>
    Public Property saved_value As String
End Class
