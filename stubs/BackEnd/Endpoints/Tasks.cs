// The stand-in for the Back end Web API: the Tasks area.
namespace BackEnd;

public partial class Store
{
    public List<TaskFilter> TaskFilters { get; set; } = new();
    public List<TaskItem> Tasks { get; set; } = new();
}

/// <summary>A task filter; parent_id 0 for a top filter.</summary>
public class TaskFilter
{
    public long FilterId { get; set; }
    public string FilterName { get; set; }
    public long ParentId { get; set; }
}

/// <summary>A task, filed under one filter.</summary>
public class TaskItem
{
    public long TaskId { get; set; }
    public long FilterId { get; set; }
    public string Subject { get; set; }
    public string PartNumber { get; set; }
    public int Allocated { get; set; }
    /// <summary>Percent done; 100 is completed.</summary>
    public int Complete { get; set; }
    public string Priority { get; set; }
    public bool Cancelled { get; set; }
    public bool FromSw { get; set; }
    public bool SwItem { get; set; }
}

public static class TasksEndpoints
{
    public static void MapTasks(this RouteGroupBuilder api)
    {
        // The top filters, each with its sub-filters.
        api.MapGet("Tasks/Tree", () =>
        {
            lock (Store.Lock)
                return Results.Json(Store.Data.TaskFilters.Where(f => f.ParentId == 0).Select(f => new
                {
                    filter_name = f.FilterName,
                    filter_id = f.FilterId,
                    parent_id = f.ParentId,
                    task = Store.Data.TaskFilters.Where(c => c.ParentId == f.FilterId)
                        .Select(c => new { filter_name = c.FilterName, filter_id = c.FilterId, parent_id = c.ParentId }).ToList()
                }).ToList());
        });

        // The tasks under the filter (and its sub-filters; every task for 0 or less), one page.
        api.MapGet("Tasks/TaskRecords", (HttpContext ctx) =>
        {
            long filterId = Input.QueryLong(ctx, "filter_id") ?? 0;
            string search = Input.Query(ctx, "simple_search_for") ?? "";
            int limit = (int)Math.Max(1, Input.QueryLong(ctx, "limit_records") ?? 100);
            int page = (int)Math.Max(1, Input.QueryLong(ctx, "ipage_displayed") ?? 1);
            lock (Store.Lock)
            {
                var filters = new HashSet<long> { filterId };
                while (Store.Data.TaskFilters.Where(f => filters.Contains(f.ParentId)).Select(f => f.FilterId).ToList() is var more && !more.All(filters.Contains))
                    filters.UnionWith(more);
                var tasks = Store.Data.Tasks.Where(t =>
                    (filterId <= 0 || filters.Contains(t.FilterId))
                    && (Input.QueryBool(ctx, "show_completed") || t.Complete < 100)
                    && (Input.QueryBool(ctx, "show_cancelled") || !t.Cancelled)
                    && (!Input.QueryBool(ctx, "from_sw") || t.FromSw)
                    && (!Input.QueryBool(ctx, "only_switems") || t.SwItem)
                    && (search == "" || $"{t.Subject} {t.PartNumber}".Contains(search, StringComparison.OrdinalIgnoreCase)));
                return Results.Json(tasks.Skip((page - 1) * limit).Take(limit).Select(t => new
                {
                    subject = t.Subject,
                    part_number = t.PartNumber,
                    allocated = t.Allocated,
                    complete = t.Complete,
                    priority = t.Priority
                }).ToList());
            }
        });
    }
}
