// The stand-in for the Back end Web API: the Objects area.
using System.Text.Json;
using System.Text.Json.Nodes;
using System.Text.RegularExpressions;

namespace BackEnd;

public partial class Store
{
    public List<Section> Sections { get; set; } = new();
    public List<ReferenceFolder> ReferenceFolders { get; set; } = new();
    public List<Reference> References { get; set; } = new();
    public List<RecentItem> Recents { get; set; } = new();
    public List<Shortcut> Shortcuts { get; set; } = new();
}

/// <summary>A folder or a saved filter of an object; ParentId null puts it right under the object.</summary>
public class Section
{
    public long Id { get; set; }
    public int ObjectId { get; set; }
    public string Name { get; set; }
    public long? ParentId { get; set; }
    public bool IsFilter { get; set; }
}

public class ReferenceFolder
{
    public long FolderId { get; set; }
    public int ObjectId { get; set; }
    public string FolderName { get; set; }
}

/// <summary>The source record, kept in a reference folder of the record (ObjectId, RecordId).</summary>
public class Reference
{
    public long FolderId { get; set; }
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
    public int SourceObjectId { get; set; }
    public int SourceRecordId { get; set; }
    public string CreatedBy { get; set; }
    public DateTime CreatedDate { get; set; }
}

/// <summary>A record that the user opened lately.</summary>
public class RecentItem
{
    public string UserName { get; set; }
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
}

public class Shortcut
{
    public long ShortcutId { get; set; }
    public string UserName { get; set; }
    public string DisplayName { get; set; }
    public bool IsEmailFolder { get; set; }
    public List<ShortcutItem> Items { get; set; } = new();
}

public class ShortcutItem
{
    public long ShortcutId { get; set; }
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
}

public partial class Record
{
    /// <summary>The record this one was created linked to, if any.</summary>
    public int? LinkedRecordId { get; set; }
}

public partial class StoredFile
{
    /// <summary>The folder of the record's file structure that holds the file.</summary>
    public long FileStructureId { get; set; }
}

public static class ObjectsEndpoints
{
    /// <summary>Puts the record first in the user's recent records: opening, checking out or in.</summary>
    public static void Used(string user, Record r)
    {
        Store.Data.Recents.RemoveAll(i => i.UserName == user && i.ObjectId == r.ObjectId && i.RecordId == r.RecordId);
        Store.Data.Recents.Insert(0, new RecentItem { UserName = user, ObjectId = r.ObjectId, RecordId = r.RecordId });
    }

    public static void MapObjects(this RouteGroupBuilder api)
    {
        api.MapGet("Objects/Modules", () =>
        {
            lock (Store.Lock)
                return Results.Json(Store.Data.Modules.Select(m => new { id = m.Id, key = m.Key, name = m.Name, system_name = m.SystemName, display_name = m.DisplayName, object_type = m.ObjectType }).ToList());
        });

        api.MapGet("Objects/Objects", () =>
            Results.Json(Store.Data.Objects.Select(o => new { id = o.Id, system_name = o.SystemName, display_name = o.DisplayName, object_type = o.ObjectType })));

        api.MapGet("Objects/ObjectById", (HttpContext ctx) =>
        {
            long id = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return ObjectReply(Store.Data.Objects.FirstOrDefault(o => o.Id == id), $"Object {id} does not exist.");
        });

        api.MapGet("Objects/ObjectBySystemName", (HttpContext ctx) =>
        {
            string name = Input.Query(ctx, "system_name") ?? "";
            lock (Store.Lock)
                return ObjectReply(Store.Data.Objects.FirstOrDefault(o => string.Equals(o.SystemName, name, StringComparison.OrdinalIgnoreCase)),
                    $"No object has the system name '{name}'.");
        });

        api.MapGet("Objects/ObjectStructure", (HttpContext ctx) =>
        {
            long moduleId = Input.QueryLong(ctx, "module_id") ?? 0;
            string sectionId = Input.Query(ctx, "section_id") ?? "";
            long level = Input.QueryLong(ctx, "level") ?? 1;
            lock (Store.Lock)
            {
                var module = Store.Data.Modules.FirstOrDefault(m => m.Id == moduleId);
                var nodes = Store.Data.Objects.Where(o => o.ModuleId == moduleId).SelectMany(TreeOf).ToList();
                // A documents module loads on demand: the nodes under the section down to one level
                // below the asked level, so that the client can show which nodes expand.
                bool documents = module?.Key == "ModuleName-Documents";
                var under = Subtree(nodes, sectionId).Where(n => !documents || n.level <= level + 1);
                return Results.Json(under.ToList());
            }
        });

        api.MapGet("Objects/ObjectTree", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.Objects.Where(o => o.Id == objectId).SelectMany(TreeOf).ToList());
        });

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
                return Page(found, Input.QueryLong(ctx, "page_number") ?? 1, Input.QueryLong(ctx, "page_size") ?? 100, CustomFields(ctx));
            }
        });

        api.MapGet("Objects/ObjectRecordsAdvancedSearch", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            Func<Record, bool> matches;
            try
            {
                matches = AdvancedSearch.Parse(Input.Query(ctx, "fields"), Input.Query(ctx, "conditions"));
            }
            catch (FormatException ex)
            {
                return Results.Json(new { Success = false, Message = ex.Message }, statusCode: 400);
            }
            lock (Store.Lock)
            {
                var found = Store.Data.Records.Where(r => r.ObjectId == objectId).Where(matches).ToList();
                return Page(found, Input.QueryLong(ctx, "page_number") ?? 1, Input.QueryLong(ctx, "page_size") ?? 100, CustomFields(ctx));
            }
        });

        api.MapGet("Objects/ObjectRecordValues", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
            {
                var found = Store.Data.Records.Where(r => r.ObjectId == objectId && r.RecordId == recordId).ToList();
                if (found.Count > 0)
                    Used(Input.User(ctx), found[0]);
                return Page(found, 1, 100, true);
            }
        });

        api.MapGet("Objects/ObjectFieldGroups", () =>
        {
            lock (Store.Lock)
                return Results.Json(Store.Data.Objects.Select(o => new { object_id = o.Id, object_name = o.DisplayName, object_groups = o.FieldGroups.Select(Group) }).ToList());
        });

        api.MapGet("Objects/ObjectFieldGroupsByObjectId", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "ObjectId") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.Objects.Where(o => o.Id == objectId).SelectMany(o => o.FieldGroups).Select(Group).ToList());
        });

        api.MapGet("Objects/ObjectFieldGroupByIds", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, groupId = Input.QueryLong(ctx, "group_object_id") ?? 0;
            lock (Store.Lock)
            {
                var group = Store.Data.Objects.Where(o => o.Id == objectId).SelectMany(o => o.FieldGroups).FirstOrDefault(g => g.Id == groupId);
                return group == null
                    ? Results.Json(new { Success = false, Message = $"Object {objectId} has no field group {groupId}." }, statusCode: 404)
                    : Results.Json(Group(group));
            }
        });

        api.MapGet("Objects/SpecialObjects", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
            {
                var obj = Store.Data.Objects.FirstOrDefault(o => o.Id == objectId);
                if (obj == null) return Results.Json(new List<object>());
                var sections = Store.Data.Sections.Where(s => s.ObjectId == objectId).ToList();
                // Each folder that holds filters is a group of them; filters right under the object
                // form the object's own group.
                var groups = sections.Where(s => s.IsFilter).GroupBy(s => s.ParentId ?? 0).Select(g => new
                {
                    group_name = g.Key == 0 ? obj.DisplayName : sections.First(s => s.Id == g.Key).Name,
                    object_id = obj.Id,
                    filter_id = g.Key,
                    filters = g.Select(f => new { group_name = f.Name, object_id = obj.Id, filter_id = f.Id }).ToList()
                });
                return Results.Json(groups.ToList());
            }
        });

        api.MapGet("Objects/SimpleSearchFields", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.Objects.Where(o => o.Id == objectId).SelectMany(o => o.AllFields)
                    .Select(f => new { field_name = f.SystemName, display_name = f.DisplayName, type_id = f.TypeId }).ToList());
        });

        api.MapGet("Objects/Recent", (HttpContext ctx) =>
        {
            string user = Input.User(ctx);
            lock (Store.Lock)
                return Results.Json(Store.Data.Recents.Where(i => i.UserName == user)
                    .Select(i => FindRecord(i.ObjectId, i.RecordId)).Where(r => r != null)
                    .Select(r => new { record_guid = r.RecordGuid, display_name = DisplayName(r), object_id = (long)r.ObjectId, checked_status = CheckedStatus(r) }).ToList());
        });

        api.MapGet("Objects/Shortcuts", (HttpContext ctx) =>
        {
            string user = Input.User(ctx);
            bool emailFolders = Input.QueryBool(ctx, "value");
            lock (Store.Lock)
                return Results.Json(Store.Data.Shortcuts.Where(s => s.UserName == user && (emailFolders || !s.IsEmailFolder)).Select(s => new
                {
                    record_guid = "",
                    display_name = s.DisplayName,
                    object_id = 0L,
                    checked_status = 0L,
                    shortcut_id = s.ShortcutId,
                    parent_id = 0L,
                    is_folder = true,
                    shortcutsobject = s.Items.Select(i => (item: i, record: FindRecord(i.ObjectId, i.RecordId))).Where(x => x.record != null).Select(x => new
                    {
                        record_guid = x.record.RecordGuid,
                        display_name = DisplayName(x.record),
                        object_id = (long)x.record.ObjectId,
                        checked_status = CheckedStatus(x.record),
                        shortcut_id = x.item.ShortcutId,
                        shortcutsobject = new List<object>()
                    }).ToList()
                }).ToList());
        });

        api.MapGet("Objects/ReferenceFolder", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.ReferenceFolders.Where(f => f.ObjectId == objectId)
                    .Select(f => new { folder_name = f.FolderName, folder_id = f.FolderId }).ToList());
        });

        api.MapGet("Objects/ReferenceRecords", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0, folderId = Input.QueryLong(ctx, "folder_id") ?? 0;
            lock (Store.Lock)
            {
                var rows = Store.Data.References.Where(x => x.ObjectId == objectId && x.RecordId == recordId && x.FolderId == folderId)
                    .Select(x => (x, source: FindRecord(x.SourceObjectId, x.SourceRecordId))).Where(p => p.source != null)
                    .Select(p => new
                    {
                        part_number = p.source.Value("part_number") ?? "",
                        description = p.source.Value("description") ?? "",
                        group_name = Store.Data.ReferenceFolders.FirstOrDefault(f => f.FolderId == folderId)?.FolderName ?? "",
                        revision = p.source.Value("revision") ?? "",
                        created_by = p.x.CreatedBy ?? "",
                        created_date = p.x.CreatedDate.ToString("s"),
                        modified_by = p.x.CreatedBy ?? "",
                        date_modified = p.x.CreatedDate.ToString("s"),
                        sub_object = Store.Data.Objects.FirstOrDefault(o => o.Id == p.source.ObjectId)?.DisplayName ?? "",
                        status = p.source.Value("status") ?? "",
                        location = "",
                        file_name = Store.Data.Files.FirstOrDefault(f => f.ObjectId == p.source.ObjectId && f.RecordId == p.source.RecordId && f.IsPrimary)?.FileName ?? ""
                    });
                return Results.Json(rows.ToList());
            }
        });

        api.MapGet("Objects/RelatedFiles", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            bool allRevisions = Input.QueryBool(ctx, "show_all_revisions");
            lock (Store.Lock)
            {
                // One node per file at its latest version; its earlier versions hang under it when
                // all revisions are asked for.
                var files = Store.Data.Files.Where(f => f.ObjectId == objectId && f.RecordId == recordId).GroupBy(f => f.FileId).OrderBy(g => g.Key).Select(g =>
                {
                    var versions = g.OrderByDescending(f => f.Version).ToList();
                    var latest = versions[0];
                    return new
                    {
                        file_name = latest.FileName,
                        file_size = latest.Bytes.Length.ToString(),
                        uploaded_date = versions[^1].UploadedDate,
                        modified_date = latest.UploadedDate,
                        revision = latest.Revision ?? "",
                        user_name = latest.UserName ?? "",
                        access = true,
                        file_id = latest.FileId,
                        is_folder = false,
                        file_guid = new Guid((int)latest.FileId, (short)objectId, (short)recordId, new byte[8]).ToString(),
                        parent_id = latest.FileStructureId,
                        related = (allRevisions ? versions.Skip(1) : Enumerable.Empty<StoredFile>())
                            .Select(v => new { file_name = $"{v.FileName} (version {v.Version})", file_id = v.FileId, parent_id = v.FileStructureId }).ToList()
                    };
                });
                return Results.Json(files.ToList());
            }
        });

        api.MapPost("File/AddRelatedFileToFolder", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            int objectId = Int(body, "object_id"), recordId = Int(body, "record_id");
            string name = body["file_name"]?.GetValue<string>();
            byte[] bytes;
            try { bytes = Convert.FromBase64String(body["file"]?.GetValue<string>() ?? ""); }
            catch (FormatException) { return Reply.Refused("The file is not valid base64."); }
            lock (Store.Lock)
            {
                if (FindRecord(objectId, recordId) == null) return Reply.Refused($"Record {recordId} of object {objectId} does not exist.");
                if (string.IsNullOrWhiteSpace(name)) return Reply.Refused("The file name is missing.");
                var files = Store.Data.Files;
                // A file of the same name on the record gets a new version under its file id.
                var same = files.Where(f => f.ObjectId == objectId && f.RecordId == recordId && string.Equals(f.FileName, name, StringComparison.OrdinalIgnoreCase)).ToList();
                files.Add(new StoredFile
                {
                    FileId = same.Count > 0 ? same[0].FileId : files.Count == 0 ? 1 : files.Max(f => f.FileId) + 1,
                    ObjectId = objectId,
                    RecordId = recordId,
                    FileName = name,
                    Version = same.Count > 0 ? same.Max(f => f.Version) + 1 : 1,
                    UserName = Input.User(ctx),
                    UploadedDate = DateTime.Now,
                    Bytes = bytes,
                    FileStructureId = (long?)body["file_structure_id"] ?? 0
                });
                return Reply.Done($"{name} was added to record {recordId}.");
            }
        });

        api.MapPost("Objects/AddReferencesToFolder", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            int objectId = Int(body, "object_id"), recordId = Int(body, "record_id");
            int sourceObjectId = Int(body, "source_object_id"), sourceRecordId = Int(body, "source_record_id");
            long folderId = Int(body, "folder_id");
            lock (Store.Lock)
            {
                if (FindRecord(objectId, recordId) == null) return Reply.Refused($"Record {recordId} of object {objectId} does not exist.");
                if (FindRecord(sourceObjectId, sourceRecordId) == null) return Reply.Refused($"Source record {sourceRecordId} of object {sourceObjectId} does not exist.");
                if (!Store.Data.ReferenceFolders.Any(f => f.FolderId == folderId && f.ObjectId == objectId))
                    return Reply.Refused($"Object {objectId} has no reference folder {folderId}.");
                if (Store.Data.References.Any(x => x.ObjectId == objectId && x.RecordId == recordId && x.FolderId == folderId && x.SourceObjectId == sourceObjectId && x.SourceRecordId == sourceRecordId))
                    return Reply.Refused($"Record {sourceRecordId} is already in that folder.");
                Store.Data.References.Add(new Reference
                {
                    FolderId = folderId, ObjectId = objectId, RecordId = recordId,
                    SourceObjectId = sourceObjectId, SourceRecordId = sourceRecordId,
                    CreatedBy = Input.User(ctx), CreatedDate = DateTime.Now
                });
                return Reply.Done($"Record {sourceRecordId} was added to folder {folderId} of record {recordId}.");
            }
        });

        api.MapPost("Objects/CreateLinkedRecords", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            int objectId = Int(body, "object_id");
            var ids = (body["list_record_ids"] as JsonArray ?? new JsonArray()).Select(n => (int)n.GetValue<long>()).ToList();
            lock (Store.Lock)
            {
                if (!Store.Data.Objects.Any(o => o.Id == objectId)) return Reply.Refused($"Object {objectId} does not exist.");
                if (ids.Count == 0) return Reply.Refused("No record ids were given.");
                var sources = ids.Select(id => Store.Data.Records.FirstOrDefault(r => r.RecordId == id)).ToList();
                int missing = ids.Where((id, i) => sources[i] == null).FirstOrDefault();
                if (sources.Contains(null)) return Reply.Refused($"Record {missing} does not exist.");
                // Each new record of the object carries the values of the record that it is linked to.
                var created = new List<int>();
                foreach (var source in sources)
                {
                    var record = new Record
                    {
                        ObjectId = objectId,
                        RecordId = Store.Data.Records.Max(r => r.RecordId) + 1,
                        RecordGuid = Guid.NewGuid().ToString(),
                        LinkedRecordId = source.RecordId,
                        Fields = source.Fields.Select(f => new FieldValue { SystemName = f.SystemName, SystemDescription = f.SystemDescription, Value = f.Value }).ToList()
                    };
                    Store.Data.Records.Add(record);
                    created.Add(record.RecordId);
                }
                return Reply.Done($"Created linked records {string.Join(", ", created)} in object {objectId}.");
            }
        });
    }

    static IResult ObjectReply(ObjectDef o, string missing) => o == null
        ? Results.Json(new { Success = false, Message = missing }, statusCode: 404)
        : Results.Json(new { id = (long)o.Id, system_name = o.SystemName, display_name = o.DisplayName, object_type = o.ObjectType });

    static object Group(FieldGroup g) => new { id = g.Id, group_name = g.GroupName, order_index = g.OrderIndex, is_default = g.IsDefault ? 1 : 0 };

    static int Int(JsonObject body, string name) => (int?)body[name]?.GetValue<decimal>() ?? 0;

    static bool CustomFields(HttpContext ctx) => Input.Query(ctx, "include_custom_fields") == null || Input.QueryBool(ctx, "include_custom_fields");

    static Record FindRecord(int objectId, int recordId) =>
        Store.Data.Records.FirstOrDefault(r => r.ObjectId == objectId && r.RecordId == recordId);

    static string DisplayName(Record r) => r.Value("part_number") ?? r.RecordGuid;

    static long CheckedStatus(Record r) => string.IsNullOrEmpty(r.CheckedOutBy) ? 0 : 1;

    /// <summary>The object and its folders and filters, in the shape of ObjectTreeModelList.</summary>
    public record TreeNode(int object_id, string description, bool is_filter, int object_type, string section_id,
        string section_name, string parent_id, int level, bool has_children, string sub_object_guid);

    static IEnumerable<TreeNode> TreeOf(ObjectDef o)
    {
        var sections = Store.Data.Sections.Where(s => s.ObjectId == o.Id).ToList();
        string root = $"o{o.Id}";
        int Depth(Section s) => s.ParentId == null ? 1 : 1 + Depth(sections.First(p => p.Id == s.ParentId));
        yield return new TreeNode(o.Id, o.DisplayName, false, o.ObjectType, root, o.SystemName, "0", 0, sections.Count > 0, "");
        foreach (var s in sections)
            yield return new TreeNode(o.Id, s.Name, s.IsFilter, o.ObjectType, s.Id.ToString(), s.Name,
                s.ParentId?.ToString() ?? root, Depth(s), sections.Any(c => c.ParentId == s.Id), $"section-{s.Id}");
    }

    /// <summary>The nodes under the section (all of them for an empty section).</summary>
    static IEnumerable<TreeNode> Subtree(List<TreeNode> nodes, string sectionId)
    {
        if (string.IsNullOrEmpty(sectionId)) return nodes;
        var children = nodes.Where(n => n.parent_id == sectionId).ToList();
        return children.Concat(children.SelectMany(c => Subtree(nodes, c.section_id)));
    }

    /// <summary>One page of records in the shape of ObjectModulesModel.</summary>
    public static IResult Page(List<Record> found, long pageNumber, long pageSize) => Page(found, pageNumber, pageSize, true);

    public static IResult Page(List<Record> found, long pageNumber, long pageSize, bool customFields)
    {
        pageNumber = Math.Max(1, pageNumber);
        pageSize = Math.Max(1, pageSize);
        int totalPages = (int)Math.Ceiling(found.Count / (double)pageSize);
        return Results.Json(new
        {
            records = found.Skip((int)((pageNumber - 1) * pageSize)).Take((int)pageSize).Select(r => RecordData(r, customFields)),
            currentPage = pageNumber,
            totalPages,
            pageSize,
            totalCount = found.Count,
            hasPrevious = pageNumber > 1,
            hasNext = pageNumber < totalPages
        });
    }

    /// <summary>A record in the shape of RecordDataModel; without custom fields it keeps only the object's system fields.</summary>
    public static object RecordData(Record r) => RecordData(r, true);

    public static object RecordData(Record r, bool customFields)
    {
        var system = Store.Data.Objects.FirstOrDefault(o => o.Id == r.ObjectId)?.AllFields.Where(f => f.IsSystem).Select(f => f.SystemName).ToList() ?? new List<string>();
        return new
        {
            object_id = r.ObjectId,
            record_id = r.RecordId,
            record_guid = r.RecordGuid,
            record_fields = r.Fields.Where(f => customFields || system.Contains(f.SystemName, StringComparer.OrdinalIgnoreCase))
                .Select(f => new { system_name = f.SystemName, system_description = f.SystemDescription, value = f.Value })
        };
    }
}

/// <summary>
/// Advanced search: fields is a JSON array of one-key objects (field system name: text it contains),
/// conditions joins those names with and/or/not and brackets; no conditions means all of them.
/// </summary>
public static class AdvancedSearch
{
    public static Func<Record, bool> Parse(string fields, string conditions)
    {
        var values = new Dictionary<string, List<string>>(StringComparer.OrdinalIgnoreCase);
        if (!string.IsNullOrWhiteSpace(fields))
        {
            JsonNode parsed;
            try { parsed = JsonNode.Parse(fields); }
            catch (JsonException) { throw new FormatException("fields is not valid JSON; write it like [{\"part_number\":\"DOC\"}]."); }
            if (parsed is not JsonArray array) throw new FormatException("fields must be a JSON array such as [{\"part_number\":\"DOC\"}].");
            foreach (var item in array)
            {
                if (item is not JsonObject obj) throw new FormatException("Each item of fields must be an object such as {\"part_number\":\"DOC\"}.");
                foreach (var pair in obj)
                {
                    if (!values.TryGetValue(pair.Key, out var list)) values[pair.Key] = list = new List<string>();
                    list.Add(pair.Value?.ToString() ?? "");
                }
            }
        }
        Func<Record, bool> Atom(string name)
        {
            if (!values.TryGetValue(name, out var texts)) throw new FormatException($"The condition names '{name}', which is not in fields.");
            return r => texts.Any(t => (r.Value(name) ?? "").Contains(t, StringComparison.OrdinalIgnoreCase) && r.Value(name) != null);
        }
        if (string.IsNullOrWhiteSpace(conditions))
        {
            var all = values.Keys.Select(Atom).ToList();
            return r => all.All(a => a(r));
        }
        var tokens = Regex.Matches(conditions, @"\(|\)|[^\s()]+").Select(m => m.Value).ToList();
        int at = 0;
        string Peek() => at < tokens.Count ? tokens[at] : null;
        bool Take(string word)
        {
            if (!string.Equals(Peek(), word, StringComparison.OrdinalIgnoreCase)) return false;
            at++;
            return true;
        }
        Func<Record, bool> Or()
        {
            var left = And();
            while (Take("or")) { var l = left; var right = And(); left = r => l(r) || right(r); }
            return left;
        }
        Func<Record, bool> And()
        {
            var left = Not();
            while (Take("and")) { var l = left; var right = Not(); left = r => l(r) && right(r); }
            return left;
        }
        Func<Record, bool> Not()
        {
            if (Take("not")) { var inner = Not(); return r => !inner(r); }
            if (Take("("))
            {
                var inner = Or();
                if (!Take(")")) throw new FormatException("A bracket in conditions is not closed.");
                return inner;
            }
            string name = Peek();
            if (name == null || name == ")" || name.Equals("and", StringComparison.OrdinalIgnoreCase) || name.Equals("or", StringComparison.OrdinalIgnoreCase))
                throw new FormatException("conditions ends or breaks where a field name should be.");
            at++;
            return Atom(name);
        }
        var result = Or();
        if (at < tokens.Count) throw new FormatException($"conditions has '{tokens[at]}' where it should end.");
        return result;
    }
}
