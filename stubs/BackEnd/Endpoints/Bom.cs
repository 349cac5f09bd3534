// The stand-in for the Back end Web API: the BOM area.
using System.Text.Json.Nodes;

namespace BackEnd;

public partial class Store
{
    public List<BomConfiguration> BomConfigurations { get; set; } = new();
    public List<BomVersion> BomVersions { get; set; } = new();
    public List<BomView> BomViews { get; set; } = new();
    public List<BomVariant> BomVariants { get; set; } = new();
    public List<BomFormatView> BomFormatViews { get; set; } = new();
    public List<BomField> BomFields { get; set; } = new();
}

/// <summary>A BOM configuration of an object (config_id).</summary>
public class BomConfiguration
{
    public long Id { get; set; }
    public int ObjectId { get; set; }
    public string Name { get; set; }
}

/// <summary>A version of a record's BOM.</summary>
public class BomVersion
{
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
    public int Version { get; set; }
    public string Revision { get; set; }
}

public class BomView
{
    public long Id { get; set; }
    public long ConfigId { get; set; }
    public string ViewName { get; set; }
}

/// <summary>A variant (source configuration) of an object's items.</summary>
public class BomVariant
{
    public long Id { get; set; }
    public int ObjectId { get; set; }
    public string Name { get; set; }
}

public class BomFormatView
{
    public long Id { get; set; }
    public int ObjectId { get; set; }
    public string Name { get; set; }
}

/// <summary>A column of a BOM view; FormatViewId 0 shows it in every format view.</summary>
public class BomField
{
    public long Id { get; set; }
    public long ConfigId { get; set; }
    public string ViewName { get; set; }
    public long FormatViewId { get; set; }
    public string SystemName { get; set; }
    public string DisplayName { get; set; }
    public int TypeId { get; set; }
    public bool Required { get; set; }
}

public partial class BomLine
{
    /// <summary>The version of the parent's BOM that holds the line.</summary>
    public int Version { get; set; } = 1;
    /// <summary>The item number (marker); empty until Change Markers numbers it.</summary>
    public string Marker { get; set; } = "";
    public bool IsTextLine { get; set; }
    public string SourceConfiguration { get; set; } = "";
    public Dictionary<string, string> CustomProperties { get; set; } = new();
}

public static class BomEndpoints
{
    static Store S => Store.Data;

    public static void MapBom(this RouteGroupBuilder api)
    {
        api.MapGet("BOM/Configurations", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            string guid = Input.Query(ctx, "record_guid");
            lock (Store.Lock)
            {
                var record = S.Records.FirstOrDefault(r => r.ObjectId == objectId && string.Equals(r.RecordGuid, guid, StringComparison.OrdinalIgnoreCase));
                if (!string.IsNullOrEmpty(guid) && record == null) return Results.Json(Array.Empty<object>());
                return Results.Json(S.BomConfigurations.Where(c => c.ObjectId == objectId).Select(c => new
                {
                    config_id = c.Id,
                    config_name = c.Name,
                    object_id = c.ObjectId,
                    line_count = record == null ? 0 : S.BomLines.Count(l => l.ConfigId == c.Id && IsUnder(l, record.ObjectId, record.RecordId))
                }).ToList());
            }
        });

        api.MapGet("BOM/Versions", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(S.BomVersions.Where(v => v.ObjectId == objectId && v.RecordId == recordId)
                    .OrderBy(v => v.Version).Select(v => new { version = v.Version, revision = v.Revision }).ToList());
        });

        api.MapGet("BOM/Views", (HttpContext ctx) =>
        {
            long configId = Input.QueryLong(ctx, "config_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(S.BomViews.Where(v => v.ConfigId == configId).Select(v => new { id = v.Id, config_id = v.ConfigId, view_name = v.ViewName }).ToList());
        });

        api.MapGet("BOM/Variants", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(S.BomVariants.Where(v => v.ObjectId == objectId).Select(v => new { id = v.Id, object_id = v.ObjectId, name = v.Name }).ToList());
        });

        api.MapGet("BOM/FormatView", () =>
        {
            lock (Store.Lock)
                return Results.Json(S.BomFormatViews.Select(f => new { id = f.Id, object_id = f.ObjectId, name = f.Name }).ToList());
        });

        api.MapGet("BOM/Fields", (HttpContext ctx) =>
        {
            lock (Store.Lock)
                return Results.Json(ViewFields(Input.QueryLong(ctx, "config_id") ?? 0, Input.Query(ctx, "view_name"), Input.QueryLong(ctx, "format_view_id") ?? 0)
                    .Select(f => new { id = f.Id, system_name = f.SystemName, display_name = f.DisplayName, type_id = f.TypeId, required = f.Required, view_name = f.ViewName, format_view_id = f.FormatViewId }).ToList());
        });

        // The BOM tree of a record (by guid when one is given), down to the given level. The
        // top level shows the asked version (or the latest); lower levels show each child's latest.
        api.MapGet("BOM/Records", (HttpContext ctx) =>
        {
            long configId = Input.QueryLong(ctx, "config_id") ?? 0, objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            long recordId = Input.QueryLong(ctx, "record_id") ?? 0, level = Input.QueryLong(ctx, "level") ?? 1;
            string guid = Input.Query(ctx, "record_guid");
            lock (Store.Lock)
            {
                var root = S.Records.FirstOrDefault(r => r.ObjectId == objectId && (string.IsNullOrEmpty(guid) ? r.RecordId == recordId : string.Equals(r.RecordGuid, guid, StringComparison.OrdinalIgnoreCase)));
                var rows = new List<object>();
                if (root == null) return Results.Json(rows);
                int version = Input.QueryBool(ctx, "get_latest") ? Latest(root.ObjectId, root.RecordId) : (int)(Input.QueryLong(ctx, "version_index") ?? 0);
                var fields = ViewFields(configId, Input.Query(ctx, "view_name"), Input.QueryLong(ctx, "format_view_id") ?? 0);
                AddRows(rows, configId, root, version, null, 1, level, fields);
                return Results.Json(rows);
            }
        });

        api.MapPost("BOM/SaveBomChanges", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            long configId = Long(body, "config_id");
            lock (Store.Lock)
            {
                var items = body["list_items"] as JsonArray ?? new JsonArray();
                if (items.Count == 0) return Reply.Refused("No BOM item to save.");
                var changes = new List<Action>();
                foreach (var item in items)
                {
                    long id = long.TryParse((string)item?["Value"], out var v) ? v : 0;
                    var line = S.BomLines.FirstOrDefault(l => l.ConfigInstanceId == id && l.ConfigId == configId);
                    if (line == null) return Reply.Refused($"Config instance id {id} is not a line of BOM configuration {configId}.");
                    var known = S.BomFields.Where(f => f.ConfigId == configId).Select(f => f.SystemName).ToHashSet(StringComparer.OrdinalIgnoreCase);
                    foreach (var p in item["CustomProperties"] as JsonArray ?? new JsonArray())
                    {
                        string name = (string)p?["Name"], value = p?["Value"]?.ToString() ?? "";
                        if (!known.Contains(name ?? "")) return Reply.Refused($"{name} is not a field of BOM configuration {configId}.");
                        if (value == Value(line, name)) continue;
                        string error = Check(line, name, value);
                        if (error != null) return Reply.Refused(error);
                        changes.Add(() => Set(line, name, value));
                    }
                }
                changes.ForEach(c => c());
                return Reply.Done($"Saved {items.Count} BOM item(s), {changes.Count} value(s) changed.");
            }
        });

        // Three levels of the record's parents: one more than the panel shows as its last level.
        api.MapGet("BOM/WhereUsed", (HttpContext ctx) =>
        {
            int objectId = (int)(Input.QueryLong(ctx, "object_id") ?? 0), recordId = (int)(Input.QueryLong(ctx, "record_id") ?? 0);
            int version = (int)(Input.QueryLong(ctx, "version") ?? -100);
            lock (Store.Lock)
                return Results.Json(WhereUsedRows(objectId, recordId, version, "", 1, 3));
        });

        // Two levels of parents above the row that the key names (a path of config instance ids
        // that starts at the given record): one more than the panels show, so that their rows
        // have children to expand.
        api.MapGet("BOM/WhereUsedFromParentKey", (HttpContext ctx) =>
        {
            int objectId = (int)(Input.QueryLong(ctx, "object_id") ?? 0), recordId = (int)(Input.QueryLong(ctx, "record_id") ?? 0);
            int version = (int)(Input.QueryLong(ctx, "version") ?? -100);
            string key = Input.Query(ctx, "key") ?? "";
            lock (Store.Lock)
            {
                var path = key.Split('.').Select(p => long.TryParse(p, out var id) ? S.BomLines.FirstOrDefault(l => l.ConfigInstanceId == id) : null).ToList();
                bool chained = path.All(l => l != null) && path[0].ChildObjectId == objectId && path[0].ChildRecordId == recordId
                    && path.Zip(path.Skip(1)).All(p => p.Second.ChildObjectId == p.First.ParentObjectId && p.Second.ChildRecordId == p.First.ParentRecordId);
                if (!chained) return Results.Json(Array.Empty<object>());
                var last = path[^1];
                return Results.Json(WhereUsedRows(last.ParentObjectId, last.ParentRecordId, version, key, path.Count + 1, 2));
            }
        });

        api.MapPost("BOM/ChangeMarkers", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            long configId = Long(body, "config_id"), option = Long(body, "marker_update_option");
            int objectId = (int)Long(body, "object_id"), recordId = (int)Long(body, "record_id");
            lock (Store.Lock)
            {
                if (option != 1 && option != 3) return Reply.Refused($"Marker update option {option} is unknown (1 - Top Level, 3 - All Levels).");
                var record = S.Records.FirstOrDefault(r => r.ObjectId == objectId && r.RecordId == recordId);
                if (record == null) return Reply.Refused($"Record {recordId} of object {objectId} does not exist.");
                int count = Number(configId, objectId, recordId, Latest(objectId, recordId), "", option == 3, new HashSet<long>());
                if (count == 0) return Reply.Refused($"The BOM of record {recordId} has no lines in configuration {configId}.");
                return Reply.Done($"Markers updated on {count} BOM line(s).");
            }
        });

        api.MapPost("BOM/AddTextLineBom", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            long configId = Long(body, "config_id");
            int objectId = (int)Long(body, "object_id"), recordId = (int)Long(body, "record_id");
            lock (Store.Lock)
            {
                string error = CheckParent(configId, objectId, recordId, (string)body["view_name"]);
                if (error != null) return Reply.Refused(error);
                var line = NewLine(configId, objectId, recordId);
                line.IsTextLine = true;
                line.ChildObjectId = 0;
                line.ChildRecordId = 0;
                return Reply.Done($"Text line added to the BOM of record {recordId} (config instance id {line.ConfigInstanceId}).");
            }
        });

        api.MapPost("BOM/AddItemsInBom", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            long configId = Long(body, "config_id");
            int objectId = (int)Long(body, "parent_object_id"), recordId = (int)Long(body, "parent_record_id");
            int childObjectId = (int)Long(body, "child_object_id"), childRecordId = (int)Long(body, "child_record_id");
            decimal quantity = body["quantity"] is JsonValue q && q.TryGetValue<decimal>(out var d) ? d : 0;
            lock (Store.Lock)
            {
                string error = CheckParent(configId, objectId, recordId, (string)body["view_name"]);
                if (error != null) return Reply.Refused(error);
                if (!S.Records.Any(r => r.ObjectId == childObjectId && r.RecordId == childRecordId))
                    return Reply.Refused($"Record {childRecordId} of object {childObjectId} does not exist.");
                if (quantity <= 0) return Reply.Refused("The quantity must be greater than zero.");
                if ((childObjectId == objectId && childRecordId == recordId) || Ancestors(objectId, recordId).Contains((childObjectId, childRecordId)))
                    return Reply.Refused($"Record {childRecordId} already uses record {recordId}; adding it would make a loop.");
                var line = NewLine(configId, objectId, recordId);
                line.ChildObjectId = childObjectId;
                line.ChildRecordId = childRecordId;
                line.Quantity = quantity;
                line.SourceConfiguration = S.BomVariants.FirstOrDefault(v => v.ObjectId == childObjectId)?.Name ?? "";
                return Reply.Done($"Item {childRecordId} added to the BOM of record {recordId} (config instance id {line.ConfigInstanceId}).");
            }
        });

        api.MapPost("BOM/RemoveItemsBom", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            int objectId = (int)Long(body, "object_id"), recordId = (int)Long(body, "record_id");
            var ids = (body["list_of_config_ids"] as JsonArray ?? new JsonArray()).Select(n => n is JsonValue v && v.TryGetValue<long>(out var id) ? id : 0).ToList();
            lock (Store.Lock)
            {
                if (ids.Count == 0) return Reply.Refused("No config instance id was given.");
                var lines = ids.Select(id => S.BomLines.FirstOrDefault(l => l.ConfigInstanceId == id && IsUnder(l, objectId, recordId))).ToList();
                int missing = lines.IndexOf(null);
                if (missing >= 0) return Reply.Refused($"Config instance id {ids[missing]} is not a line of the BOM of record {recordId}.");
                S.BomLines.RemoveAll(lines.Contains);
                return Reply.Done($"{lines.Distinct().Count()} BOM line(s) removed.");
            }
        });

        api.MapPost("BOM/ChangeQuantity", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            lock (Store.Lock)
            {
                var (line, error) = FindLine(body);
                string value = body["quantity"]?.ToString() ?? "";
                error ??= Check(line, "quantity", value);
                if (error != null) return Reply.Refused(error);
                Set(line, "quantity", value);
                return Reply.Done($"Quantity of config instance id {line.ConfigInstanceId} changed to {line.Quantity}.");
            }
        });

        api.MapPost("BOM/UpdateBomVariant", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            lock (Store.Lock)
            {
                var (line, error) = FindLine(body);
                string value = (string)body["source_configuration"] ?? "";
                error ??= Check(line, "configuration", value);
                if (error != null) return Reply.Refused(error);
                Set(line, "configuration", value);
                return Reply.Done($"Source configuration of config instance id {line.ConfigInstanceId} changed to {value}.");
            }
        });
    }

    static long Long(JsonObject body, string name) => body[name] is JsonValue v
        ? (v.TryGetValue<long>(out var l) ? l : v.TryGetValue<decimal>(out var d) ? (long)d : long.TryParse(v.ToString(), out l) ? l : 0) : 0;

    static bool IsUnder(BomLine l, int objectId, int recordId) => l.ParentObjectId == objectId && l.ParentRecordId == recordId;

    /// <summary>The newest BOM version of a record (1 when it has none).</summary>
    static int Latest(int objectId, int recordId) =>
        S.BomVersions.Where(v => v.ObjectId == objectId && v.RecordId == recordId).Select(v => v.Version)
            .Concat(S.BomLines.Where(l => IsUnder(l, objectId, recordId)).Select(l => l.Version)).DefaultIfEmpty(1).Max();

    static List<BomLine> Lines(long configId, int objectId, int recordId, int version) =>
        S.BomLines.Where(l => l.ConfigId == configId && IsUnder(l, objectId, recordId) && l.Version == version).ToList();

    /// <summary>The fields of a configuration's view (its first view when no name is given), in one format view or all.</summary>
    static List<BomField> ViewFields(long configId, string viewName, long formatViewId)
    {
        if (string.IsNullOrEmpty(viewName)) viewName = S.BomViews.FirstOrDefault(v => v.ConfigId == configId)?.ViewName;
        return S.BomFields.Where(f => f.ConfigId == configId && string.Equals(f.ViewName, viewName, StringComparison.OrdinalIgnoreCase)
            && (formatViewId <= 0 || f.FormatViewId == 0 || f.FormatViewId == formatViewId)).ToList();
    }

    static void AddRows(List<object> rows, long configId, Record parent, int version, BomLine parentLine, int depth, long level, List<BomField> fields)
    {
        int index = 0;
        foreach (var line in Lines(configId, parent.ObjectId, parent.RecordId, version))
        {
            var child = S.Records.FirstOrDefault(r => r.ObjectId == line.ChildObjectId && r.RecordId == line.ChildRecordId);
            rows.Add(new
            {
                item_number = line.Marker ?? "",
                order_index = ++index,
                config_id = line.ConfigId,
                key_id = line.ConfigInstanceId,
                parent_key_id = parentLine?.ConfigInstanceId ?? 0,
                id = child?.RecordGuid ?? "",
                parent_id = parent.RecordGuid,
                parent_object_id = parent.ObjectId,
                record_id = line.ChildRecordId,
                config_instance_id = line.ConfigInstanceId,
                parent_config_instance_id = parentLine?.ConfigInstanceId ?? 0,
                child_obj_id = line.ChildObjectId,
                custom_properties = fields.Select(f => new
                {
                    system_name = f.SystemName,
                    system_description = f.DisplayName,
                    value = Value(line, f.SystemName),
                    f.Id,
                    f.TypeId,
                    AllowMultipleItems = false,
                    IsReference = false,
                    IsMapped = !line.CustomProperties.ContainsKey(f.SystemName) && f.SystemName is not ("quantity" or "configuration") && child?.Value(f.SystemName) != null,
                    f.Required
                }).ToList()
            });
            if (child != null && depth < level)
                AddRows(rows, configId, child, Latest(child.ObjectId, child.RecordId), line, depth + 1, level, fields);
        }
    }

    /// <summary>A line's value of a BOM field: its own, else its quantity or source configuration, else the child record's.</summary>
    static string Value(BomLine line, string name)
    {
        if (line.CustomProperties.TryGetValue(name, out var own)) return own;
        if (string.Equals(name, "quantity", StringComparison.OrdinalIgnoreCase)) return line.Quantity.ToString(System.Globalization.CultureInfo.InvariantCulture);
        if (string.Equals(name, "configuration", StringComparison.OrdinalIgnoreCase)) return line.SourceConfiguration ?? "";
        return S.Records.FirstOrDefault(r => r.ObjectId == line.ChildObjectId && r.RecordId == line.ChildRecordId)?.Value(name) ?? "";
    }

    /// <summary>Why the value cannot be set on the line, or null.</summary>
    static string Check(BomLine line, string name, string value)
    {
        if (string.Equals(name, "quantity", StringComparison.OrdinalIgnoreCase)
            && !(decimal.TryParse(value, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, out var q) && q > 0))
            return $"Quantity '{value}' is not a number greater than zero.";
        if (string.Equals(name, "configuration", StringComparison.OrdinalIgnoreCase))
        {
            if (line.IsTextLine) return $"Config instance id {line.ConfigInstanceId} is a text line and has no source configuration.";
            var variants = S.BomVariants.Where(v => v.ObjectId == line.ChildObjectId).Select(v => v.Name).ToList();
            if (!variants.Contains(value, StringComparer.OrdinalIgnoreCase))
                return $"'{value}' is not a variant of object {line.ChildObjectId} ({string.Join(", ", variants)}).";
        }
        return null;
    }

    static void Set(BomLine line, string name, string value)
    {
        if (string.Equals(name, "quantity", StringComparison.OrdinalIgnoreCase))
            line.Quantity = decimal.Parse(value, System.Globalization.CultureInfo.InvariantCulture);
        else if (string.Equals(name, "configuration", StringComparison.OrdinalIgnoreCase))
            line.SourceConfiguration = S.BomVariants.First(v => v.ObjectId == line.ChildObjectId && string.Equals(v.Name, value, StringComparison.OrdinalIgnoreCase)).Name;
        else
            line.CustomProperties[name] = value;
    }

    /// <summary>The line that config_instance_id names in the BOM of object_id/record_id under config_id.</summary>
    static (BomLine, string) FindLine(JsonObject body)
    {
        long configId = Long(body, "config_id"), id = Long(body, "config_instance_id");
        int objectId = (int)Long(body, "object_id"), recordId = (int)Long(body, "record_id");
        var line = S.BomLines.FirstOrDefault(l => l.ConfigInstanceId == id && l.ConfigId == configId && IsUnder(l, objectId, recordId));
        return (line, line == null ? $"Config instance id {id} is not a line of the BOM of record {recordId} in configuration {configId}." : null);
    }

    static string CheckParent(long configId, int objectId, int recordId, string viewName)
    {
        if (!S.Records.Any(r => r.ObjectId == objectId && r.RecordId == recordId)) return $"Record {recordId} of object {objectId} does not exist.";
        if (!S.BomConfigurations.Any(c => c.Id == configId && c.ObjectId == objectId)) return $"Object {objectId} has no BOM configuration {configId}.";
        if (!string.IsNullOrEmpty(viewName) && !S.BomViews.Any(v => v.ConfigId == configId && string.Equals(v.ViewName, viewName, StringComparison.OrdinalIgnoreCase)))
            return $"BOM configuration {configId} has no view '{viewName}'.";
        return null;
    }

    /// <summary>A new line at the end of the latest version of the parent's BOM.</summary>
    static BomLine NewLine(long configId, int objectId, int recordId)
    {
        var line = new BomLine
        {
            ConfigInstanceId = S.BomLines.Select(l => l.ConfigInstanceId).DefaultIfEmpty(0).Max() + 1,
            ConfigId = configId,
            ParentObjectId = objectId,
            ParentRecordId = recordId,
            Version = Latest(objectId, recordId)
        };
        S.BomLines.Add(line);
        return line;
    }

    /// <summary>Numbers the lines 1, 2, ... (1.1, 1.2 ... below when all levels); returns how many.</summary>
    static int Number(long configId, int objectId, int recordId, int version, string prefix, bool allLevels, HashSet<long> seen)
    {
        int count = 0, index = 0;
        foreach (var line in Lines(configId, objectId, recordId, version))
        {
            if (!seen.Add(line.ConfigInstanceId)) continue;
            line.Marker = prefix + (++index);
            count++;
            if (allLevels && !line.IsTextLine)
                count += Number(configId, line.ChildObjectId, line.ChildRecordId, Latest(line.ChildObjectId, line.ChildRecordId), line.Marker + ".", true, seen);
        }
        return count;
    }

    /// <summary>Every record that uses the record, at any level.</summary>
    static HashSet<(int, int)> Ancestors(int objectId, int recordId)
    {
        var found = new HashSet<(int, int)>();
        var todo = new Stack<(int, int)>(new[] { (objectId, recordId) });
        while (todo.Count > 0)
        {
            var (o, r) = todo.Pop();
            foreach (var l in S.BomLines.Where(l => !l.IsTextLine && l.ChildObjectId == o && l.ChildRecordId == r))
                if (found.Add((l.ParentObjectId, l.ParentRecordId))) todo.Push((l.ParentObjectId, l.ParentRecordId));
        }
        return found;
    }

    /// <summary>
    /// The lines that use the record: in each parent's latest BOM version when version is
    /// negative, else in that version. Keys extend the path of config instance ids.
    /// </summary>
    static IEnumerable<(BomLine line, string key)> Parents(int objectId, int recordId, int version, string key) =>
        S.BomLines.Where(l => !l.IsTextLine && l.ChildObjectId == objectId && l.ChildRecordId == recordId
                && l.Version == (version < 0 ? Latest(l.ParentObjectId, l.ParentRecordId) : version))
            .Select(l => (l, key == "" ? l.ConfigInstanceId.ToString() : key + "." + l.ConfigInstanceId)).ToList();

    /// <summary>The where-used rows of the record, from the level given, levels deep: each parent before its own parents.</summary>
    static List<object> WhereUsedRows(int objectId, int recordId, int version, string pKey, long level, int levels)
    {
        var rows = new List<object>();
        if (levels > 0)
            foreach (var (line, key) in Parents(objectId, recordId, version, pKey))
            {
                rows.Add(WhereUsedRow(line, key, pKey, level));
                rows.AddRange(WhereUsedRows(line.ParentObjectId, line.ParentRecordId, version, key, level + 1, levels - 1));
            }
        return rows;
    }

    /// <summary>The parent of a where-used line, in the shape of BomGridViewModel.</summary>
    static object WhereUsedRow(BomLine line, string key, string pKey, long level)
    {
        var parent = S.Records.FirstOrDefault(r => r.ObjectId == line.ParentObjectId && r.RecordId == line.ParentRecordId);
        var child = S.Records.FirstOrDefault(r => r.ObjectId == line.ChildObjectId && r.RecordId == line.ChildRecordId);
        int latest = Latest(line.ParentObjectId, line.ParentRecordId);
        return new
        {
            revision = S.BomVersions.FirstOrDefault(v => v.ObjectId == line.ParentObjectId && v.RecordId == line.ParentRecordId && v.Version == line.Version)?.Revision ?? "",
            system_obj_nbs = parent?.Value("part_number") ?? "",
            system_obj_description = parent?.Value("description") ?? "",
            folder = "",
            version_index = line.Version,
            checked_status = parent?.CheckedOutBy == null ? 0 : 1,
            sub_object_guid = "",
            is_visibility_normal = true,
            max_version = latest,
            file_name = "",
            configuration = line.SourceConfiguration ?? "",
            bom_source = S.BomConfigurations.FirstOrDefault(c => c.Id == line.ConfigId)?.Name ?? "",
            record_id = line.ParentRecordId,
            object_id = line.ParentObjectId,
            record_guid = parent?.RecordGuid ?? "",
            parent_object_id = line.ChildObjectId,
            parent_guid = child?.RecordGuid ?? "",
            object_type = S.Objects.FirstOrDefault(o => o.Id == line.ParentObjectId)?.ObjectType ?? 0,
            is_latest = line.Version == latest ? 1 : 0,
            parent_record_id = line.ChildRecordId,
            parent_record_guid = child?.RecordGuid ?? "",
            level,
            key_id = key,
            parent_key_id = line.ConfigInstanceId,
            p_key_id = pKey,
            key_order_id = line.ConfigInstanceId,
            parent_version = line.Version,
            date_modified = "",
            is_visible = true,
            has_children = S.BomLines.Any(l => !l.IsTextLine && l.ChildObjectId == line.ParentObjectId && l.ChildRecordId == line.ParentRecordId),
            grid_record_guid = parent?.RecordGuid ?? ""
        };
    }
}
