/*
 * Flat row for a BOM grid, holding the ids and guids of the row's own record and object next to
 * the matching parent values, plus version, check-in and visibility state, level and has_children
 * for nesting.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class BomGridViewModel
    {
        public string revision { get; set; }
        public string system_obj_nbs { get; set; }
        public string system_obj_description { get; set; }
        public string folder { get; set; }
        public int version_index { get; set; }
        public int checked_status { get; set; }
        public string sub_object_guid { get; set; }
        public bool is_visibility_normal { get; set; }
        public int max_version { get; set; }
        public string file_name { get; set; }
        public string configuration { get; set; }
        public string bom_source { get; set; }
        public long record_id { get; set; }
        public long object_id { get; set; }
        public string record_guid { get; set; }
        public long parent_object_id { get; set; }
        public string parent_guid { get; set; }
        public int object_type { get; set; }
        /// <summary>
        /// is_latest is an int, unlike the bool is_visible and has_children, so code testing it
        /// compares against a number.
        /// </summary>
        public int is_latest { get; set; }
        public long parent_record_id { get; set; }
        public string parent_record_guid { get; set; }
        public long level { get; set; }
        /// <summary>
        /// key_id is a string while parent_key_id and key_order_id are longs, so comparing one
        /// row's key with another row's parent key needs a conversion.
        /// </summary>
        public string key_id { get; set; }
        public long parent_key_id { get; set; }
        public string p_key_id { get; set; }
        public long key_order_id { get; set; }
        public int parent_version { get; set; }
        /// <summary>
        /// date_modified is text, so sorting on it orders strings, not dates.
        /// </summary>
        public string date_modified { get; set; }
        public bool is_visible { get; set; }
        public bool has_children { get; set; }
        public string grid_record_guid { get; set; }
    }
}
