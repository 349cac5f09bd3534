/*
 * Shapes for paged record lists: a page of records, each an object id, record id, guid and a list
 * of name, description and value fields.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ObjectModulesModel
    {
        public List<RecordDataModel> records { get; set; }
        public int currentPage { get; set; }
        public int totalPages { get; set; }
        public int pageSize { get; set; }
        public int totalCount { get; set; }
        public bool hasPrevious { get; set; }
        public bool hasNext { get; set; }
    }

    public class ObjectRecordsResourceModel
    {
        public string system_name { get; set; }
        public string system_description { get; set; }
        public string value { get; set; }
    }

    public class RecordDataModel
    {
        /// <summary>
        /// object_id and record_id are ints here, while BomGridViewModel uses longs for the same
        /// names, so copying between them needs a cast.
        /// </summary>
        public int object_id { get; set; }
        public int record_id { get; set; }
        public string record_guid { get; set; }
        public List<ObjectRecordsResourceModel> record_fields { get; set; }
    }

    /// <summary>
    /// Pairs one record's ids with the list of other records it reports as affected; affected_items
    /// starts null.
    /// </summary>
    public class AffectedItemsDataModel
    {
        public int object_id { get; set; }
        public int record_id { get; set; }
        public string record_guid { get; set; }
        public List<RecordDataModel> affected_items { get; set; }
    }
}
