/*
 * One page of ObjectGroups with paging counters and previous and next flags; items starts null
 * until set.
 */
using System.Collections.Generic;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ObjectGroupsList
    {
        public List<ObjectGroups> items { get; set; }
        public int currentPage { get; set; }
        public int totalPages { get; set; }
        public int pageSize { get; set; }
        public int totalCount { get; set; }
        public bool hasPrevious { get; set; }
        public bool hasNext { get; set; }
    }
}
