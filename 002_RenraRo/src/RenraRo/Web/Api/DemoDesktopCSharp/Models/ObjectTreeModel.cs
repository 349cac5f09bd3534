/*
 * Models for browsing the object tree: a paged list of tree nodes, a single-object lookup, and
 * groups of special-object filters. Nodes carry parent_id, level and has_children for nesting, and
 * no list here has a default value except filters.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ObjectTreeModel
    {
        public List<ObjectTreeModelList> items { get; set; }
        public int currentPage { get; set; }
        public int totalPages { get; set; }
        public int pageSize { get; set; }
        public int totalCount { get; set; }
        public bool hasPrevious { get; set; }
        public bool hasNext { get; set; }
    }

    public class ObjectTreeModelList
    {
        public int object_id { get; set; }
        public string description { get; set; }
        public bool is_filter { get; set; }
        public int object_type { get; set; }
        public string section_id { get; set; }
        public string section_name { get; set; }
        /// <summary>
        /// parent_id is a string, unlike the int object_id, so any match against a numeric id needs
        /// a conversion.
        /// </summary>
        public string parent_id { get; set; }
        public int level { get; set; }
        /// <summary>
        /// group_object_id is a long, while object_id is an int.
        /// </summary>
        public long group_object_id { get; set; }
        public bool has_children { get; set; }
        public string sub_object_guid { get; set; }
    }

    public class ObjectByIdModel
    {
        public long id { get; set; }
        public string system_name { get; set; }
        public string display_name { get; set; }
        public int object_type { get; set; }
    }

    public class SpecialObjectsResourceModel
    {
        public string group_name { get; set; }
        public int object_id { get; set; }
        public long filter_id { get; set; }
        public List<SpecialObjectsFiltesModel> filters { get; set; }

        /// <summary>
        /// The constructor gives filters an empty list so callers can add filter entries straight
        /// away.
        /// </summary>
        public SpecialObjectsResourceModel()
        {
            filters = new List<SpecialObjectsFiltesModel>();
        }
    }

    /// <summary>
    /// Holds the same three fields as SpecialObjectsResourceModel without the list, so an entry
    /// cannot hold nested filters.
    /// </summary>
    public class SpecialObjectsFiltesModel
    {
        public string group_name { get; set; }
        public int object_id { get; set; }
        public long filter_id { get; set; }
    }
}
