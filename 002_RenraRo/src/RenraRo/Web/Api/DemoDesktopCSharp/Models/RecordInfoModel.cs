/*
 * Two plain data holders, one for record metadata (creation, version and modification stamps with
 * their users, a numeric status with its text, part number, stage and checkout ids) and one for
 * file metadata. Every date field is a non-nullable DateTime, so a value never set stays
 * DateTime.MinValue.
 */
using System;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class RecordInfoModel
    {
        public DateTime record_created_date { get; set; }

        public string created_by { get; set; }

        public DateTime version_created_date { get; set; }

        public string version_created_by { get; set; }

        public DateTime last_modified { get; set; }
        public string last_modified_by { get; set; }

        public int status { get; set; }

        public string status_description { get; set; }

        public string part_number { get; set; }

        public long stage_id { get; set; }

        public long check_out_by_id { get; set; }
    }

    public class FileInfoModel
    {
        public string file_name { get; set; }
        /// <summary>
        /// The size is text, not a number, so any unit or formatting in it is kept exactly as
        /// received.
        /// </summary>
        public string file_size { get; set; }
        public DateTime uploaded_date { get; set; }
        public string uploaded_by { get; set; }
        public DateTime last_modified { get; set; }
        public string file_status { get; set; }
    }
}
