// The stand-in for the Back end Web API: the Objects area.
namespace BackEnd;

public static class ObjectsEndpoints
{
    public static void MapObjects(this RouteGroupBuilder api)
    {
        api.MapGet("Objects/Objects", () =>
            Results.Json(Store.Data.Objects.Select(o => new { id = o.Id, system_name = o.SystemName, display_name = o.DisplayName, object_type = o.ObjectType })));

        api.MapGet("Objects/ObjectRecords", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            string field = Input.Query(ctx, "fields_name"), text = Input.Query(ctx, "simple_text");
            lock (Store.Lock)
            {
                var found = Store.Data.Records.Where(r => r.ObjectId == objectId)
                    .Where(r => string.IsNullOrEmpty(text) || r.Fields.Any(f =>
                        (string.IsNullOrEmpty(field) || string.Equals(f.SystemName, field, StringComparison.OrdinalIgnoreCase))
                        && (f.Value ?? "").Contains(text, StringComparison.OrdinalIgnoreCase)))
                    .ToList();
                return Page(found, Input.QueryLong(ctx, "page_number") ?? 1, Input.QueryLong(ctx, "page_size") ?? 100);
            }
        });
    }

    /// <summary>One page of records in the shape of ObjectModulesModel.</summary>
    public static IResult Page(List<Record> found, long pageNumber, long pageSize)
    {
        pageNumber = Math.Max(1, pageNumber);
        pageSize = Math.Max(1, pageSize);
        int totalPages = (int)Math.Ceiling(found.Count / (double)pageSize);
        return Results.Json(new
        {
            records = found.Skip((int)((pageNumber - 1) * pageSize)).Take((int)pageSize).Select(RecordData),
            currentPage = pageNumber,
            totalPages,
            pageSize,
            totalCount = found.Count,
            hasPrevious = pageNumber > 1,
            hasNext = pageNumber < totalPages
        });
    }

    /// <summary>A record in the shape of RecordDataModel.</summary>
    public static object RecordData(Record r) => new
    {
        object_id = r.ObjectId,
        record_id = r.RecordId,
        record_guid = r.RecordGuid,
        record_fields = r.Fields.Select(f => new { system_name = f.SystemName, system_description = f.SystemDescription, value = f.Value })
    };
}
