/*
 * Describes one property-card field group: its name, tab flag, type, parent and order, linking
 * settings, version and card ids, a default flag and its fields.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class GroupsAndFieldsResourceModel
    {
        public long id { get; set; }
        public string group_name { get; set; }
        public bool is_tab { get; set; }
        public int group_type { get; set; }
        public long parent_id { get; set; }
        public int order_index { get; set; }
        public long linked_field_id { get; set; }
        public string linked_delimiter { get; set; }
        public bool linked_enabled { get; set; }
        public bool linked_reset_counter { get; set; }
        public bool linked_before { get; set; }
        public int linked_char_limit { get; set; }
        public long nbs_version_id { get; set; }
        public long nbs_part_version_id { get; set; }
        public long nbs_drw_version_id { get; set; }
        public long nbs_ass_version_id { get; set; }
        public long sw_pdm_card_id { get; set; }
        public bool is_default { get; set; }
        /// <summary>
        /// Declared as an ICollection with no initialiser, so it stays null until set, and code
        /// walking a group's fields must check for that.
        /// </summary>
        public ICollection<PropertyFieldResourcesModel> properties { get; set; }
    }
}
