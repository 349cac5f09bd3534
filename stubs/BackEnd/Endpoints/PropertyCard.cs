// The stand-in for the Back end Web API: the PropertyCard area.
using System.Text.Json.Nodes;

namespace BackEnd;

public partial class Store
{
    /// <summary>The tabs of the objects' cards.</summary>
    public List<CardTab> CardTabs { get; set; } = new();
}

/// <summary>A tab of an object's card, holding some of its field groups.</summary>
public class CardTab
{
    public int Id { get; set; }
    public int ObjectId { get; set; }
    public string DisplayName { get; set; }
    public long TypeId { get; set; }
    public List<long> GroupIds { get; set; } = new();
}

public partial class Record
{
    public string CreatedBy { get; set; }
    public DateTime CreatedDate { get; set; }
    /// <summary>Who checked in the latest version, and when; null until the first check-in.</summary>
    public string VersionCreatedBy { get; set; }
    public DateTime? VersionCreatedDate { get; set; }
}

public static class PropertyCardEndpoints
{
    public static void MapPropertyCard(this RouteGroupBuilder api)
    {
        // The card of an object: its field groups with their fields. The clients send several
        // name sets; -1 or a missing value means "not given". A record, by guid or id, fills
        // saved_value.
        api.MapGet("PropertyCard/GroupsAndFieldsSettings", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? Input.QueryLong(ctx, "objectId") ?? 0;
            long groupId = Input.QueryLong(ctx, "field_group_id") ?? Input.QueryLong(ctx, "fieldGroupId") ?? -1;
            string guid = Input.Query(ctx, "record_guid") ?? Input.Query(ctx, "recordGuid");
            lock (Store.Lock)
                return Card(objectId, groupId, Store.Data.Records.FirstOrDefault(r => r.ObjectId == objectId && string.Equals(r.RecordGuid, guid, StringComparison.OrdinalIgnoreCase)));
        });

        api.MapGet("PropertyCard/GroupsAndFieldsById", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
                return Card(objectId, Input.QueryLong(ctx, "field_group_id") ?? -1,
                    Store.Data.Records.FirstOrDefault(r => r.ObjectId == objectId && r.RecordId == recordId),
                    Input.QueryLong(ctx, "tab_id") ?? -1);
        });

        // The tabs of an object's card.
        api.MapGet("PropertyCard/Sections", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.CardTabs.Where(s => s.ObjectId == objectId)
                    .Select(s => new { property_tab_id = s.Id, display_name = s.DisplayName, type_id = s.TypeId }).ToList());
        });

        // Who made the record and its last version, and whether it is checked out.
        api.MapGet("PropertyCard/RecordInfo", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
            {
                var r = Store.Data.Records.FirstOrDefault(x => x.ObjectId == objectId && x.RecordId == recordId);
                if (r == null) return Reply.Refused($"No record {recordId} in object {objectId}.");
                return Results.Json(new
                {
                    record_created_date = r.CreatedDate,
                    created_by = r.CreatedBy,
                    version_created_date = r.VersionCreatedDate ?? r.CreatedDate,
                    version_created_by = r.VersionCreatedBy ?? r.CreatedBy,
                    last_modified = r.VersionCreatedDate ?? r.CreatedDate,
                    last_modified_by = r.VersionCreatedBy ?? r.CreatedBy,
                    status = r.CheckedOutBy == null ? 0 : 1,
                    status_description = State(r),
                    part_number = r.Value("part_number")
                });
            }
        });

        // The record's primary file (else its first file): first upload and latest version.
        api.MapGet("PropertyCard/FileInfo", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
            {
                var r = Store.Data.Records.FirstOrDefault(x => x.ObjectId == objectId && x.RecordId == recordId);
                if (r == null) return Reply.Refused($"No record {recordId} in object {objectId}.");
                var files = Store.Data.Files.Where(f => f.ObjectId == objectId && f.RecordId == recordId).ToList();
                if (files.Count == 0) return Reply.Refused($"Record {recordId} of object {objectId} has no files.");
                long fileId = (files.FirstOrDefault(f => f.IsPrimary) ?? files[0]).FileId;
                var versions = files.Where(f => f.FileId == fileId).OrderBy(f => f.Version).ToList();
                var last = versions[^1];
                return Results.Json(new
                {
                    file_name = last.FileName,
                    file_size = $"{last.Bytes.Length} bytes",
                    uploaded_date = versions[0].UploadedDate,
                    uploaded_by = versions[0].UserName,
                    last_modified = last.UploadedDate,
                    file_status = State(r)
                });
            }
        });

        // One field of an object's card.
        api.MapGet("PropertyCard/GetFieldsSettings", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, fieldId = Input.QueryLong(ctx, "field_id") ?? 0;
            lock (Store.Lock)
            {
                var obj = Store.Data.Objects.FirstOrDefault(o => o.Id == objectId);
                var group = obj?.FieldGroups.FirstOrDefault(g => g.Fields.Any(f => f.Id == fieldId));
                if (group == null) return Reply.Refused($"No field {fieldId} in object {objectId}.");
                return Results.Json(Field(obj, group, group.Fields.First(f => f.Id == fieldId), null));
            }
        });

        api.MapPost("PropertyCard/CheckOut", Task<IResult> (HttpContext ctx) => Single(ctx, true));
        api.MapPost("PropertyCard/CheckIn", Task<IResult> (HttpContext ctx) => Single(ctx, false));
        api.MapPost("PropertyCard/CheckOutBatch", Task<IResult> (HttpContext ctx) => Batch(ctx, true));
        api.MapPost("PropertyCard/CheckInBatch", Task<IResult> (HttpContext ctx) => Batch(ctx, false));
    }

    static string State(Record r) => r.CheckedOutBy == null ? "Checked in" : "Checked out by " + r.CheckedOutBy;

    static long Number(JsonNode n) => n is JsonValue v && v.TryGetValue<long>(out var x) ? x : 0;

    static async Task<IResult> Single(HttpContext ctx, bool checkOut)
    {
        var body = await Input.Body(ctx);
        var items = new List<(long, string)> { (Number(body["object_id"]), (string)body["record_guid"]) };
        lock (Store.Lock)
            return Check(items, Number(body["bom_level"]), checkOut, Input.User(ctx));
    }

    /// <summary>jsonData is the "Records Data" text: a JSON list of {"object_id":n,"record_guid":"..."}.</summary>
    static async Task<IResult> Batch(HttpContext ctx, bool checkOut)
    {
        var body = await Input.Body(ctx);
        List<(long, string)> items;
        try
        {
            items = JsonNode.Parse((string)body["jsonData"] ?? "")!.AsArray()
                .Select(i => (Number(i["object_id"]), (string)i["record_guid"])).ToList();
        }
        catch (Exception ex)
        {
            return Reply.Refused("Records Data must be a JSON list of {\"object_id\":n,\"record_guid\":\"...\"}: " + ex.Message);
        }
        if (items.Count == 0) return Reply.Refused("Records Data lists no records.");
        lock (Store.Lock)
            return Check(items, Number(body["bom_level"]), checkOut, Input.User(ctx));
    }

    /// <summary>
    /// Checks the records out to the user (or in), each with its BOM children down to the level
    /// (1 = the record alone). Refused, changing nothing, if any listed record is unknown or
    /// already in the asked state; children already in it are left as they are.
    /// </summary>
    static IResult Check(List<(long ObjectId, string Guid)> items, long bomLevel, bool checkOut, string user)
    {
        var tops = new List<Record>();
        foreach (var (objectId, guid) in items)
        {
            var r = Store.Data.Records.FirstOrDefault(x => x.ObjectId == objectId && string.Equals(x.RecordGuid, guid, StringComparison.OrdinalIgnoreCase));
            if (r == null) return Reply.Refused($"No record with guid {guid} in object {objectId}.");
            if (checkOut && r.CheckedOutBy != null) return Reply.Refused($"{Name(r)} is already checked out by {r.CheckedOutBy}.");
            if (!checkOut && r.CheckedOutBy == null) return Reply.Refused($"{Name(r)} is not checked out.");
            tops.Add(r);
        }
        var changed = new List<Record>();
        foreach (var r in tops.SelectMany(t => WithChildren(t, bomLevel)))
        {
            if ((r.CheckedOutBy == null) != checkOut) continue;
            r.CheckedOutBy = checkOut ? user : null;
            if (!checkOut) (r.VersionCreatedBy, r.VersionCreatedDate) = (user, DateTime.Now);
            changed.Add(r);
        }
        foreach (var r in Enumerable.Reverse(changed))
            ObjectsEndpoints.Used(user, r);
        return Reply.Done((checkOut ? "Checked out " : "Checked in ") + string.Join(", ", changed.Select(Name)) + ".");
    }

    static string Name(Record r) => r.Value("part_number") ?? $"Record {r.RecordId} of object {r.ObjectId}";

    /// <summary>The record and the records under it in the BOM lines, down to the level.</summary>
    static List<Record> WithChildren(Record top, long bomLevel)
    {
        var all = new List<Record> { top };
        var level = new List<Record> { top };
        for (long depth = 2; depth <= bomLevel && level.Count > 0; depth++)
        {
            level = level.SelectMany(p => Store.Data.BomLines.Where(l => l.ParentObjectId == p.ObjectId && l.ParentRecordId == p.RecordId))
                .Select(l => Store.Data.Records.FirstOrDefault(x => x.ObjectId == l.ChildObjectId && x.RecordId == l.ChildRecordId))
                .Where(x => x != null && !all.Contains(x)).Distinct().ToList();
            all.AddRange(level);
        }
        return all;
    }

    /// <summary>The groups of the object (one group if groupId is given, those of the tab if tabId is), in the shape of GroupsAndFieldsResourceModel.</summary>
    static IResult Card(long objectId, long groupId, Record record, long tabId = -1)
    {
        var obj = Store.Data.Objects.FirstOrDefault(o => o.Id == objectId);
        var tab = Store.Data.CardTabs.FirstOrDefault(s => s.ObjectId == objectId && s.Id == tabId);
        var groups = obj == null ? new List<FieldGroup>() : obj.FieldGroups.Where(g => (groupId <= 0 || g.Id == groupId) && (tabId <= 0 || tab != null && tab.GroupIds.Contains(g.Id))).ToList();
        return Results.Json(groups.Select(g => new
        {
            id = g.Id,
            group_name = g.GroupName,
            order_index = g.OrderIndex,
            is_default = g.IsDefault,
            properties = g.Fields.Select(f => Field(obj, g, f, record))
        }));
    }

    /// <summary>A field in the shape of PropertyFieldResourcesModel.</summary>
    public static object Field(ObjectDef obj, FieldGroup g, FieldDef f, Record record) => new
    {
        id = f.Id,
        display_name = f.DisplayName,
        system_name = f.SystemName,
        type_id = f.TypeId,
        type = (int)f.TypeId,
        required = f.Required,
        is_system = f.IsSystem,
        default_value = f.DefaultValue,
        saved_value = record?.Value(f.SystemName),
        group_id = g.Id,
        object_id = obj.Id,
        order_index = g.Fields.IndexOf(f)
    };
}
