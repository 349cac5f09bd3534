/*
 * Four plain data holders: a top-level shortcut entry with a list of child shortcut objects, a
 * self-nesting shortcut object, a reference folder, and a referenced record whose fields are all
 * strings. ShortcutsResourceModel starts with an empty child list, but ShortcutsObjectModel has no
 * constructor, so its own shortcutsobject stays null until set and code walking the tree must
 * check each level below the top.
 */
using System;
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ShortcutsResourceModel
    {
        public ShortcutsResourceModel()
        {
            shortcutsobject = new List<ShortcutsObjectModel>();
        }
        public string record_guid { get; set; }
        public string display_name { get; set; }
        public Int64 object_id { get; set; }
        public Int64 checked_status { get; set; }
        public Int64 shortcut_id { get; set; }
        public Int64 parent_id { get; set; }
        public bool is_folder { get; set; }
        public List<ShortcutsObjectModel> shortcutsobject { get; set; }
    }

    public class ShortcutsObjectModel
    {
        public string record_guid { get; set; }
        public string display_name { get; set; }
        public Int64 object_id { get; set; }
        public Int64 checked_status { get; set; }
        public Int64 parent_id { get; set; }
        public Int64 shortcut_id { get; set; }

        /// <summary>
        /// Refers to its own type, so shortcuts can nest to any depth; this list starts null.
        /// </summary>
        public List<ShortcutsObjectModel> shortcutsobject { get; set; }

    }

    public class ReferenceFolderModel
    {
        public string folder_name { get; set; }

        public Int64 folder_id { get; set; }


    }

    public class ReferencedRecordModel
    {
        public string part_number { get; set; }

        public string description { get; set; }

        public string group_name { get; set; }
        public string revision { get; set; }
        public string created_by { get; set; }
        /// <summary>
        /// Dates here are strings rather than DateTime, so they are shown or parsed exactly as
        /// received.
        /// </summary>
        public string created_date { get; set; }
        public string modified_by { get; set; }
        public string date_modified { get; set; }
        public string sub_object { get; set; }
        public string status { get; set; }
        public string location { get; set; }
        public string file_name { get; set; }

    }

}
