// The stand-in for the Back end Web API: the Create and Update calls of the PropertyCard area.
// A create adds a record (a document also its file, a project its stages) to the store; an update changes the given
// fields of a record found by its guid.
using System.Text.Json.Nodes;

namespace BackEnd;

public static class CreateAndUpdateEndpoints
{
    /// <summary>What each pair of calls makes, and the object_type of the objects it takes (0: any).</summary>
    static readonly (string Name, int ObjectType)[] Kinds =
        { ("Record", 0), ("Document", 1), ("Project", 3), ("Process", 4), ("Case", 5), ("CRM", 6) };

    public static void MapCreateAndUpdate(this RouteGroupBuilder api)
    {
        foreach (var (name, objectType) in Kinds)
        {
            api.MapPost("PropertyCard/Create" + name, async (HttpContext ctx) =>
            {
                var body = await Input.Body(ctx);
                lock (Store.Lock)
                    return Create(body, name, objectType, Input.User(ctx));
            });
            api.MapPost("PropertyCard/Update" + name, async (HttpContext ctx) =>
            {
                var body = await Input.Body(ctx);
                lock (Store.Lock)
                    return Update(body, name, objectType);
            });
        }
    }

    static IResult Create(JsonObject body, string name, int objectType, string user)
    {
        var obj = FindObject(body, name, objectType, out string refusal);
        if (obj == null) return Reply.Refused(refusal);
        long groupId = Number(Get(body, "field_group_id")) ?? -1;
        if (groupId > 0 && !obj.FieldGroups.Any(g => g.Id == groupId))
            return Reply.Refused($"Field group {groupId} is not a field group of object {obj.Id} ({obj.DisplayName}).");
        var values = ReadFields(body, obj, out refusal);
        if (values == null) return Reply.Refused(refusal);

        // A project takes the stages of its template; a template id of 0 or less means none.
        long templateId = Number(Get(body, "template_id")) ?? -1;
        var template = Store.Data.ProjectTemplates.FirstOrDefault(t => t.ObjectId == obj.Id && t.TemplateId == templateId);
        if (name == "Project" && templateId > 0 && template == null)
            return Reply.Refused($"Template {templateId} was not found for object {obj.Id} ({obj.DisplayName}).");

        byte[] file = null;
        string fileName = Get(body, "file_name")?.ToString();
        if (name == "Document" && !string.IsNullOrEmpty(fileName))
        {
            try { file = Convert.FromBase64String(Get(body, "file")?.ToString() ?? ""); }
            catch (FormatException) { return Reply.Refused($"The content of {fileName} is not base64."); }
        }

        var records = Store.Data.Records;
        var record = new Record
        {
            ObjectId = obj.Id,
            RecordId = records.Count == 0 ? 1 : records.Max(r => r.RecordId) + 1,
            RecordGuid = Guid.NewGuid().ToString(),
            CreatedBy = user,
            CreatedDate = DateTime.Now
        };
        foreach (var (field, value) in values)
            record.Fields.Add(new FieldValue { SystemName = field.SystemName, SystemDescription = field.DisplayName, Value = value });
        records.Add(record);

        string withFile = "", withStages = "";
        if (name == "Project")
        {
            long stageId = Store.Data.Projects.SelectMany(p => p.Stages).Select(s => s.StageId).DefaultIfEmpty(0).Max();
            Store.Data.Projects.Add(new Project
            {
                ObjectId = obj.Id,
                RecordId = record.RecordId,
                Stages = (template?.Stages ?? new()).Select(s => new ProjectStage { StageId = ++stageId, Description = s }).ToList()
            });
            if (template != null) withStages = $" with the stages of {template.TemplateName}";
        }
        if (file != null)
        {
            var files = Store.Data.Files;
            files.Add(new StoredFile
            {
                FileId = files.Count == 0 ? 1 : files.Max(f => f.FileId) + 1,
                ObjectId = obj.Id,
                RecordId = record.RecordId,
                FileName = fileName,
                IsPrimary = true,
                UserName = user,
                UploadedDate = DateTime.Now,
                Bytes = file
            });
            withFile = $" with the file {fileName}";
        }
        return Reply.Done($"{name} {record.RecordId} ({record.RecordGuid}) was created in {obj.DisplayName}{withFile}{withStages}.");
    }

    static IResult Update(JsonObject body, string name, int objectType)
    {
        var obj = FindObject(body, name, objectType, out string refusal);
        if (obj == null) return Reply.Refused(refusal);
        string guid = Get(body, "record_guid")?.ToString();
        var record = Store.Data.Records.FirstOrDefault(r => r.ObjectId == obj.Id && string.Equals(r.RecordGuid, guid, StringComparison.OrdinalIgnoreCase));
        if (record == null) return Reply.Refused($"Object {obj.Id} ({obj.DisplayName}) has no record with the guid '{guid}'.");
        var values = ReadFields(body, obj, out refusal);
        if (values == null) return Reply.Refused(refusal);

        foreach (var (field, value) in values)
        {
            var kept = record.Fields.FirstOrDefault(f => string.Equals(f.SystemName, field.SystemName, StringComparison.OrdinalIgnoreCase));
            if (kept == null)
                record.Fields.Add(new FieldValue { SystemName = field.SystemName, SystemDescription = field.DisplayName, Value = value });
            else
                kept.Value = value;
        }
        return Reply.Done($"{name} {record.RecordId} of {obj.DisplayName} was updated ({values.Count} fields).");
    }

    /// <summary>The object that object_id names, if it is of the kind that the call takes.</summary>
    static ObjectDef FindObject(JsonObject body, string name, int objectType, out string refusal)
    {
        long id = Number(Get(body, "object_id")) ?? 0;
        var obj = Store.Data.Objects.FirstOrDefault(o => o.Id == id);
        refusal = obj == null ? $"Object {id} does not exist."
            : objectType != 0 && obj.ObjectType != objectType ? $"Object {id} ({obj.DisplayName}) does not hold {name} records."
            : null;
        return refusal == null ? obj : null;
    }

    /// <summary>The fields list [{key, value}] matched with the object's fields; null if a key is not one of them.</summary>
    static List<(FieldDef Field, string Value)> ReadFields(JsonObject body, ObjectDef obj, out string refusal)
    {
        refusal = null;
        var values = new List<(FieldDef, string)>();
        foreach (var item in (Get(body, "fields") as JsonArray ?? new JsonArray()).OfType<JsonObject>())
        {
            string key = Get(item, "key")?.ToString();
            var field = obj.AllFields.FirstOrDefault(f => string.Equals(f.SystemName, key, StringComparison.OrdinalIgnoreCase));
            if (field == null)
            {
                refusal = $"Object {obj.Id} ({obj.DisplayName}) has no field '{key}'.";
                return null;
            }
            values.Add((field, Get(item, "value")?.ToString()));
        }
        return values;
    }

    /// <summary>A body value by name, with case and underscores ignored (object_id = objectId).</summary>
    static JsonNode Get(JsonObject body, string name)
    {
        static string Plain(string s) => s.Replace("_", "").ToLowerInvariant();
        return body.FirstOrDefault(p => Plain(p.Key) == Plain(name)).Value;
    }

    static long? Number(JsonNode node) => long.TryParse(node?.ToString(), out long v) ? v : null;
}
