/*
 * An object paired with its list of field groups; object_groups starts null, and is_default on
 * GroupObject is an int rather than a bool.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class GroupObject
    {
        public int id { get; set; }
        public string group_name { get; set; }
        public int order_index { get; set; }
        public int is_default { get; set; }
    }

    public class ObjectGroups
    {
        public int object_id { get; set; }
        public string object_name { get; set; }
        public List<GroupObject> object_groups { get; set; }
    }
}
