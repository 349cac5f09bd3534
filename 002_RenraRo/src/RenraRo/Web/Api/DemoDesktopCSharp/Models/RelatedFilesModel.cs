/*
 * Describes a file or folder entry together with a list of lighter related entries that carry only
 * name, id and parent id. The constructor creates the related list empty, so a new instance can be
 * looped over or added to without a null check.
 */
using System;
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class RelatedFilesModel
    {

        public RelatedFilesModel()
        {
            // Newtonsoft.Json leaves a property untouched when its key is absent, so a reply
            // without related still yields an empty list; an explicit null in the JSON would
            // replace it with null.
            related = new List<RelatedRecordsModel>();
        }

        public string file_name { get; set; }
        public string file_size { get; set; }
        public DateTime uploaded_date { get; set; }
        public DateTime modified_date { get; set; }
        public string revision { get; set; }
        public string user_name { get; set; }
        public bool access { get; set; }
        public Int64 file_id { get; set; }
        public bool is_folder { get; set; }
        public string file_guid { get; set; }
        public Int64 parent_id { get; set; }
        /// <summary>
        /// Each RelatedRecordsModel repeats file_id and parent_id, so entries can be tied back to
        /// files by id.
        /// </summary>
        public List<RelatedRecordsModel> related { get; set; }
    }

    public class RelatedRecordsModel
    {
        public string file_name { get; set; }
        public Int64 file_id { get; set; }
        public Int64 parent_id { get; set; }
    }
}
