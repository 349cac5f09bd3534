/*
 * Describes one bill-of-materials row: an item number, an order index and id pairs that tie it to
 * a parent key, object, record and configuration instance.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class BillOfMaterialResourcesModel
    {
        public string item_number { get; set; }
        /// <summary>
        /// Starts as an empty list, so a new row has no custom properties rather than null.
        /// </summary>
        public List<CustomFieldsModel> custom_properties { get; set; } = new List<CustomFieldsModel>();
        public int order_index { get; set; }
        public long config_id { get; set; }
        public long key_id { get; set; }
        public long parent_key_id { get; set; }
        public string id { get; set; }
        public string parent_id { get; set; }
        public long parent_object_id { get; set; }
        public long record_id { get; set; }
        public long config_instance_id { get; set; }
        public long parent_config_instance_id { get; set; }
        public long child_obj_id { get; set; }
    }
}
