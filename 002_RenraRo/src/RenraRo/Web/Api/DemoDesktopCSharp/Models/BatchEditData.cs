/*
 * Pairs a name and value with a list of custom-property rows, each row holding an id, name, value,
 * type id and four flags.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class BatchEditData
    {
        public string Name { get; set; }
        public string Value { get; set; }
        public List<BatchEditObjectsData> CustomProperties { get; set; }
        /// <summary>
        /// CustomProperties starts as an empty list so callers can add rows without a null check,
        /// though the setter can still replace it with null.
        /// </summary>
        public BatchEditData() => CustomProperties = new List<BatchEditObjectsData>();
    }

    public class BatchEditObjectsData
    {
        public long Id { get; set; }
        public string Name { get; set; }
        public string Value { get; set; }
        public int TypeId { get; set; }
        public bool AllowMultipleItems { get; set; }
        public bool IsReference { get; set; }
        public bool IsMapped { get; set; }
        public bool Required { get; set; }
    }
}
