/*
 * Plain data holders for task filters, record tasks, a general response envelope, document
 * templates and version entries. FilterTasksModel starts with an empty task list, and TaskModel
 * repeats the filter fields without a list of its own, so filters nest only one level.
 */
using System;
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class FilterTasksModel
    {
        public FilterTasksModel()
        {
            task = new List<TaskModel>();
        }
        public string filter_name { get; set; }

        public Int64 filter_id { get; set; }

        public Int64 parent_id { get; set; }

        public List<TaskModel> task { get; set; }
    }

    public class TaskModel
    {
        public string filter_name { get; set; }

        public Int64 filter_id { get; set; }

        public Int64 parent_id { get; set; }
    }

    public class RecordTaskModel
    {
        public string subject { get; set; }

        public string part_number { get; set; }

        public int allocated { get; set; }

        public int complete { get; set; }

        public string priority { get; set; }
    }

    public class ResponseMessageModel
    {
        public bool Success { get; set; }
        public string Message { get; set; }

        /// <summary>
        /// Data is typed as object, so the caller must cast or re-read the payload according to the
        /// request it made.
        /// </summary>
        public object Data { get; set; }

        /// <summary>
        /// Keys and values are typed as object, so a lookup succeeds only when the key matches the
        /// type and value used to fill the dictionary.
        /// </summary>
        public Dictionary<object, object> CustomAction { get; set; }
        public Dictionary<object, object> CustomAttributes { get; set; }
    }

    public class TemplateData
    {
        public Int64 TemplateId { get; set; }

        public string TemplateName { get; set; }

        public string Extensions { get; set; }
    }

    public class VersionsData
    {
        public int version { get; set; }

        public string revision { get; set; }
    }
}
