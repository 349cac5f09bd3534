// The stand-in for the Back end Web API: the File area.
using System.IO.Compression;
using Microsoft.AspNetCore.Http.Features;

namespace BackEnd;

public partial class Store
{
    public List<ExportTemplate> ExportTemplates { get; set; } = new();
}

/// <summary>An export template of an object: it picks the files whose extension it lists.</summary>
public class ExportTemplate
{
    public long TemplateId { get; set; }
    public int ObjectId { get; set; }
    public string TemplateName { get; set; }
    /// <summary>Comma-separated extensions, e.g. ".txt,.md".</summary>
    public string Extensions { get; set; }

    public bool Takes(string fileName) =>
        Extensions.Split(',').Any(e => string.Equals(e.Trim(), Path.GetExtension(fileName), StringComparison.OrdinalIgnoreCase));
}

public static class FilesEndpoints
{
    public static void MapFiles(this RouteGroupBuilder api)
    {
        // The folder, under the chosen download location, that an object's files go to: named
        // from the object id, as the clients expect.
        api.MapGet("File/FilePath", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "ObjectId") ?? 0;
            lock (Store.Lock)
                return Store.Data.Objects.Any(o => o.Id == objectId)
                    ? Results.Json(objectId)
                    : Fail(ctx, 404, $"Object {objectId} not found");
        });

        // The versions of the record's primary file.
        api.MapGet("File/FileVersion", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.Files.Where(f => f.ObjectId == objectId && f.RecordId == recordId && f.IsPrimary)
                    .OrderBy(f => f.Version).Select(f => new { version = f.Version, revision = f.Revision }).ToList());
        });

        api.MapGet("File/ExportTemplates", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0;
            lock (Store.Lock)
                return Results.Json(Store.Data.ExportTemplates.Where(t => t.ObjectId == objectId)
                    .Select(t => new { t.TemplateId, t.TemplateName, t.Extensions }).ToList());
        });

        // The primary file of each given record: file_version above 0 picks that version, 0 or -1
        // the latest.
        api.MapGet("File/PrimaryFile", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, version = Input.QueryLong(ctx, "file_version") ?? 0;
            if (!Ids(Input.Query(ctx, "record_id"), out var recordIds))
                return Fail(ctx, 400, "Record ids must be numbers separated by commas");
            lock (Store.Lock)
            {
                var files = new List<StoredFile>();
                foreach (long recordId in recordIds)
                {
                    var primary = Store.Data.Files.Where(f => f.ObjectId == objectId && f.RecordId == recordId && f.IsPrimary
                        && (version <= 0 || f.Version == version)).OrderByDescending(f => f.Version).FirstOrDefault();
                    if (primary == null)
                        return Fail(ctx, 404, $"Record {recordId} has no primary file" + (version > 0 ? $" of version {version}" : ""));
                    files.Add(primary);
                }
                return Zip(ctx, "PrimaryFiles", files.Select(f => (f.FileName, f.Bytes)));
            }
        });

        // The latest version of the given records' files whose extension the template lists.
        api.MapGet("File/TemplateFiles", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, templateId = Input.QueryLong(ctx, "template_id") ?? 0;
            if (!Ids(Input.Query(ctx, "record_id"), out var recordIds))
                return Fail(ctx, 400, "Record ids must be numbers separated by commas");
            lock (Store.Lock)
            {
                var template = Store.Data.ExportTemplates.FirstOrDefault(t => t.TemplateId == templateId && t.ObjectId == objectId);
                if (template == null)
                    return Fail(ctx, 404, $"Template {templateId} not found for object {objectId}");
                var files = Latest(Store.Data.Files.Where(f => f.ObjectId == objectId && recordIds.Contains(f.RecordId) && template.Takes(f.FileName))).ToList();
                if (files.Count == 0)
                    return Fail(ctx, 404, $"No files of the records match template {template.TemplateName}");
                return Zip(ctx, template.TemplateName, files.Select(f => (f.FileName, f.Bytes)));
            }
        });

        // Every file of the record: the latest version, or with get_all_revisions the latest
        // version of each revision, named "<name>-<revision>.<ext>".
        api.MapGet("File/ExportRelatedFiles", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            bool all = Input.QueryBool(ctx, "get_all_revisions");
            lock (Store.Lock)
            {
                var ofRecord = Store.Data.Files.Where(f => f.ObjectId == objectId && f.RecordId == recordId).ToList();
                if (ofRecord.Count == 0)
                    return Fail(ctx, 404, $"Record {recordId} of object {objectId} has no files");
                var entries = all
                    ? ofRecord.GroupBy(f => (f.FileId, f.Revision)).Select(g => g.OrderByDescending(f => f.Version).First())
                        .Select(f => (Path.GetFileNameWithoutExtension(f.FileName) + "-" + f.Revision + Path.GetExtension(f.FileName), f.Bytes))
                    : Latest(ofRecord).Select(f => (f.FileName, f.Bytes));
                return Zip(ctx, $"RelatedFiles-{recordId}", entries.ToList());
            }
        });

        // The latest version of the given files of the record.
        api.MapGet("File/ExportRelatedFilesByIds", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            if (!Ids(Input.Query(ctx, "file_ids"), out var fileIds))
                return Fail(ctx, 400, "File ids must be numbers separated by commas");
            lock (Store.Lock)
            {
                var files = Latest(Store.Data.Files.Where(f => f.ObjectId == objectId && f.RecordId == recordId && fileIds.Contains(f.FileId))).ToList();
                var missing = fileIds.Where(id => !files.Any(f => f.FileId == id)).ToList();
                if (missing.Count > 0)
                    return Fail(ctx, 404, $"File {string.Join(",", missing)} not found on record {recordId}");
                return Zip(ctx, $"RelatedFiles-{recordId}", files.Select(f => (f.FileName, f.Bytes)));
            }
        });
    }

    /// <summary>Reads comma-separated ids; false when a part is not a number or none is given.</summary>
    static bool Ids(string text, out List<long> ids)
    {
        ids = new List<long>();
        foreach (string part in (text ?? "").Split(',', StringSplitOptions.TrimEntries | StringSplitOptions.RemoveEmptyEntries))
        {
            if (!long.TryParse(part, out long id))
                return false;
            ids.Add(id);
        }
        return ids.Count > 0;
    }

    static IEnumerable<StoredFile> Latest(IEnumerable<StoredFile> files) =>
        files.GroupBy(f => f.FileId).Select(g => g.OrderByDescending(f => f.Version).First()).OrderBy(f => f.FileId);

    /// <summary>A failed download: the status with the reason as its reason phrase, which the client shows.</summary>
    static IResult Fail(HttpContext ctx, int status, string reason)
    {
        ctx.Features.Get<IHttpResponseFeature>().ReasonPhrase = reason;
        return Results.Text(reason, statusCode: status);
    }

    /// <summary>A zip of the entries, flat, as an attachment named name.zip.</summary>
    static IResult Zip(HttpContext ctx, string name, IEnumerable<(string FileName, byte[] Content)> entries)
    {
        var buffer = new MemoryStream();
        using (var zip = new ZipArchive(buffer, ZipArchiveMode.Create, true))
            foreach (var (fileName, content) in entries)
                using (var stream = zip.CreateEntry(fileName).Open())
                    stream.Write(content);
        ctx.Response.Headers.ContentDisposition = $"attachment; filename=\"{name}.zip\"";
        return Results.Bytes(buffer.ToArray(), "application/zip");
    }
}
