// The stand-in for the Back end Web API: its one in-memory store, filled from data.json. Each
// area adds its own lists to the partial Store class in its Endpoints file.
using System.Text;
using System.Text.Json;
using System.Text.Json.Serialization;
using System.Text.Json.Nodes;

namespace BackEnd;

public partial class Store
{
    public static Store Data { get; private set; }
    /// <summary>Issued token to the user name that signed in with it.</summary>
    public static readonly Dictionary<string, string> Tokens = new();
    public static readonly object Lock = new();
    static readonly JsonSerializerOptions Options = new() { PropertyNamingPolicy = JsonNamingPolicy.SnakeCaseLower };

    public static void Load(string path) => Data = JsonSerializer.Deserialize<Store>(File.ReadAllText(path), Options);

    public List<Licence> Licences { get; set; } = new();
    public List<User> Users { get; set; } = new();
    public List<Module> Modules { get; set; } = new();
    public List<ObjectDef> Objects { get; set; } = new();
    public List<Record> Records { get; set; } = new();
    public List<StoredFile> Files { get; set; } = new();
    public List<BomLine> BomLines { get; set; } = new();
    public string Address { get; set; }
}

public class Licence
{
    public int Id { get; set; }
    public string Name { get; set; }
}

public partial class User
{
    public long Id { get; set; }
    public string UserName { get; set; }
    public string Password { get; set; }
    public bool Enabled { get; set; } = true;
}

public class Module
{
    public int Id { get; set; }
    public string Key { get; set; }
    public string Name { get; set; }
    public string SystemName { get; set; }
    public string DisplayName { get; set; }
    public int ObjectType { get; set; }
}

public partial class ObjectDef
{
    public int Id { get; set; }
    public string SystemName { get; set; }
    public string DisplayName { get; set; }
    public int ObjectType { get; set; }
    public int ModuleId { get; set; }
    public List<FieldGroup> FieldGroups { get; set; } = new();

    public IEnumerable<FieldDef> AllFields => FieldGroups.SelectMany(g => g.Fields);
}

public partial class FieldGroup
{
    public long Id { get; set; }
    public string GroupName { get; set; }
    public int OrderIndex { get; set; }
    public bool IsDefault { get; set; }
    public List<FieldDef> Fields { get; set; } = new();
}

public partial class FieldDef
{
    public long Id { get; set; }
    public string SystemName { get; set; }
    public string DisplayName { get; set; }
    public long TypeId { get; set; }
    public bool Required { get; set; }
    public bool IsSystem { get; set; }
    public string DefaultValue { get; set; }
}

public partial class Record
{
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
    public string RecordGuid { get; set; }
    public List<FieldValue> Fields { get; set; } = new();
    /// <summary>The user who has the record checked out, or null.</summary>
    public string CheckedOutBy { get; set; }

    public string Value(string systemName) =>
        Fields.FirstOrDefault(f => string.Equals(f.SystemName, systemName, StringComparison.OrdinalIgnoreCase))?.Value;
}

public class FieldValue
{
    public string SystemName { get; set; }
    public string SystemDescription { get; set; }
    public string Value { get; set; }
}

/// <summary>A file kept with a record: one item per version.</summary>
public partial class StoredFile
{
    public long FileId { get; set; }
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
    public string FileName { get; set; }
    public int Version { get; set; } = 1;
    public string Revision { get; set; }
    public bool IsPrimary { get; set; }
    public string UserName { get; set; }
    public DateTime UploadedDate { get; set; }
    /// <summary>The text of a file of the data file.</summary>
    public string Content { get; set; }
    byte[] bytes;
    /// <summary>The file's bytes: an upload's as it was sent, a data file's text as UTF-8.</summary>
    [JsonIgnore]
    public byte[] Bytes { get => bytes ??= Encoding.UTF8.GetBytes(Content ?? ""); set => bytes = value; }
}

/// <summary>A BOM line: the child record under the parent record, in one BOM configuration.</summary>
public partial class BomLine
{
    public long ConfigInstanceId { get; set; }
    public long ConfigId { get; set; }
    public int ParentObjectId { get; set; }
    public int ParentRecordId { get; set; }
    public int ChildObjectId { get; set; }
    public int ChildRecordId { get; set; }
    public decimal Quantity { get; set; } = 1;
}

/// <summary>Reads what a call sends: the query, and the JSON body of a POST.</summary>
public static class Input
{
    public static string Query(HttpContext ctx, string name) => ctx.Request.Query[name].FirstOrDefault();

    public static long? QueryLong(HttpContext ctx, string name) =>
        long.TryParse(Query(ctx, name), out var v) ? v : null;

    public static bool QueryBool(HttpContext ctx, string name) =>
        bool.TryParse(Query(ctx, name), out var v) && v;

    public static async Task<JsonObject> Body(HttpContext ctx) =>
        await JsonNode.ParseAsync(ctx.Request.Body) as JsonObject ?? new JsonObject();

    public static string User(HttpContext ctx) => ctx.Items["user"] as string;
}

/// <summary>The reply of every JSON post.</summary>
public static class Reply
{
    public static IResult Done(string message) => Results.Json(new { Success = true, Message = message });
    public static IResult Refused(string message) => Results.Json(new { Success = false, Message = message });
}
