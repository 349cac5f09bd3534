/*
 * Full definition of one property-card field: identity and placement (ids, group, tab, parent,
 * order), display text and styling, input limits and validation text, uniqueness options, list and
 * multi-value options, version ids and several text values. Every member is a plain auto-property
 * with no checks, so nothing here enforces the limits and rules it stores.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class PropertyFieldResourcesModel
    {
        public long id { get; set; }
        public long sw_pdm_variable_id { get; set; }
        public string display_name { get; set; }
        public string long_description { get; set; }
        public string detail_value { get; set; }
        public bool display_as_memo { get; set; }
        public int type { get; set; }
        public string system_name { get; set; }
        /// <summary>
        /// min_char and max_char are only stored: this class does not check that min_char is at
        /// most max_char or that a value fits between them.
        /// </summary>
        public long min_char { get; set; }
        public long max_char { get; set; }
        public bool required { get; set; }
        /// <summary>
        /// required, action and image_index each have an original_ twin; nothing here keeps a pair
        /// in step, so code that changes one value must decide separately whether its twin changes.
        /// </summary>
        public bool original_required { get; set; }
        public bool warn_if_zero { get; set; }
        public string help { get; set; }
        public bool bold { get; set; }
        public bool italic { get; set; }
        public bool use_upper_case_letters { get; set; }
        public bool use_lower_case_letters { get; set; }
        /// <summary>
        /// Colours are held as text, as are back_color_rgb and back_color_rgb_else below.
        /// </summary>
        public string color_rgb { get; set; }
        public bool first_letter_capital { get; set; }
        public bool unique_key { get; set; }
        public long value_id { get; set; }
        public bool encrypted { get; set; }
        public int action { get; set; }
        public int original_action { get; set; }
        public int order_index { get; set; }
        public string default_value { get; set; }
        public string custom_property { get; set; }
        public long parent_id { get; set; }
        public long group_id { get; set; }
        public int image_index { get; set; }
        public int original_image_index { get; set; }
        /// <summary>
        /// custom_property_list is one string, not a collection, so callers that need items must
        /// split it themselves.
        /// </summary>
        public string custom_property_list { get; set; }
        public long nbs_version_id { get; set; }
        public long nbs_part_version_id { get; set; }
        public long nbs_drw_version_id { get; set; }
        public long nbs_ass_version_id { get; set; }
        public string back_color_rgb { get; set; }
        public string back_color_rgb_else { get; set; }
        public bool use_back_color_rgb_else { get; set; }
        public string condition_highlight { get; set; }
        public string condtition_text { get; set; }
        public string condition_text2 { get; set; }
        public int unique_field_option { get; set; }
        public int unique_field_action { get; set; }
        public bool show_as_progress { get; set; }
        public bool show_as_cascade { get; set; }
        public bool allow_list_manual_entry { get; set; }
        /// <summary>
        /// The pattern and its error message are separate strings with no link enforced between
        /// them; either may be null.
        /// </summary>
        public string reg_ex_validation_string { get; set; }
        public string reg_ex_error_msg { get; set; }
        /// <summary>
        /// allow_multiple_items goes with multiple_values_delimiter below; both are plain values
        /// and are not checked against each other.
        /// </summary>
        public bool allow_multiple_items { get; set; }
        public string parent_field_system_name { get; set; }
        public string multiple_values_delimiter { get; set; }
        public bool use_memo_rich_text { get; set; }
        public int new_from_options { get; set; }
        public bool is_mapped { get; set; }
        public long tab_id { get; set; }
        public long object_id { get; set; }
        public long type_id { get; set; }
        public bool is_system { get; set; }
        public long look_up_type_id { get; set; }
        public long third_party_type_id { get; set; }
        public bool update_pdm_variable { get; set; }
        public bool visible_on_grid { get; set; }
        public bool is_reference { get; set; }
        public bool display_on_property_card { get; set; }
        public string date_format_string { get; set; }
        /// <summary>
        /// saved_value sits beside detail_value and default_value as a third text value; all three
        /// are independent and any may be null.
        /// </summary>
        public string saved_value { get; set; }
    }
}
