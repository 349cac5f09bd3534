/*
 * Plain data holder for one entry: record guid, display name, 64-bit object id and a numeric
 * checked status.
 */
using System;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class RecentsAndShortcutsModel
    {
        public string record_guid { get; set; }
        public string display_name { get; set; }
        public Int64 object_id { get; set; }
        public Int64 checked_status { get; set; }
    }
}
