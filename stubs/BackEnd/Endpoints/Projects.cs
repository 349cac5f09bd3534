// The stand-in for the Back end Web API: the Projects area. Projects are records of the store with
// stages; each stage holds its resources (users) and its deliverables (records). Project
// templates are kept per object.
using System.Text.Json.Nodes;

namespace BackEnd;

public partial class Store
{
    public List<Project> Projects { get; set; } = new();
    public List<ProjectTemplate> ProjectTemplates { get; set; } = new();
}

public class Project
{
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
    public List<ProjectStage> Stages { get; set; } = new();
}

public class ProjectStage
{
    public long StageId { get; set; }
    public string Description { get; set; }
    public List<long> UserIds { get; set; } = new();
    public List<RecordRef> Deliverables { get; set; } = new();
}

/// <summary>Points at a record of the store.</summary>
public class RecordRef
{
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
}

public class ProjectTemplate
{
    public int ObjectId { get; set; }
    public long TemplateId { get; set; }
    public string TemplateName { get; set; }
    /// <summary>The descriptions of the stages that a project made from the template gets.</summary>
    public List<string> Stages { get; set; } = new();
}

/// <summary>Reads the numbers of a JSON body (the client writes whole numbers as integers).</summary>
public static class BodyIds
{
    public static long Long(JsonObject body, string key) =>
        body[key] is JsonValue v && v.TryGetValue<decimal>(out var d) ? (long)d : 0;

    public static List<long> List(JsonObject body, string key) =>
        (body[key] as JsonArray ?? new JsonArray()).Select(n => n is JsonValue v && v.TryGetValue<decimal>(out var d) ? (long)d : 0).ToList();

    /// <summary>The first id that names no record of the object, or null when all exist.</summary>
    public static long? UnknownRecord(long objectId, List<long> recordIds) =>
        recordIds.Cast<long?>().FirstOrDefault(id => !Store.Data.Records.Any(r => r.ObjectId == objectId && r.RecordId == id));
}

public static class ProjectsEndpoints
{
    public static void MapProjects(this RouteGroupBuilder api)
    {
        api.MapGet("Projects/GetProjectStages", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "project_object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
            {
                var project = Find(objectId, recordId);
                if (project == null) return Reply.Refused($"Project {objectId}/{recordId} was not found.");
                return Results.Json(project.Stages.Select(s => new { stageid = s.StageId, description = s.Description }));
            }
        });

        api.MapGet("Projects/GetProjectTemplates", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "value") ?? 0;
            lock (Store.Lock)
            {
                if (!Store.Data.Objects.Any(o => o.Id == objectId)) return Reply.Refused($"Object {objectId} was not found.");
                return Results.Json(Store.Data.ProjectTemplates.Where(t => t.ObjectId == objectId)
                    .Select(t => new { templateid = t.TemplateId, templatename = t.TemplateName }));
            }
        });

        api.MapPost("Projects/AddResourcesInProjectStage", Task<IResult> (HttpContext ctx) => Resources(ctx, true));
        api.MapPost("Projects/RemoveResourcesInProjectStage", Task<IResult> (HttpContext ctx) => Resources(ctx, false));
        api.MapPost("Projects/AddDeliverablesToProjectStage", Task<IResult> (HttpContext ctx) => Deliverables(ctx, true));
        api.MapPost("Projects/RemoveDeliverablesToProjectStage", Task<IResult> (HttpContext ctx) => Deliverables(ctx, false));
    }

    static Project Find(long objectId, long recordId) =>
        Store.Data.Projects.FirstOrDefault(p => p.ObjectId == objectId && p.RecordId == recordId);

    /// <summary>The stage of the project, or the reason why there is none.</summary>
    static (ProjectStage, string) Stage(long objectId, long recordId, long stageId)
    {
        var project = Find(objectId, recordId);
        if (project == null) return (null, $"Project {objectId}/{recordId} was not found.");
        var stage = project.Stages.FirstOrDefault(s => s.StageId == stageId);
        return stage == null ? (null, $"Stage {stageId} was not found in project {objectId}/{recordId}.") : (stage, null);
    }

    static async Task<IResult> Resources(HttpContext ctx, bool add)
    {
        var body = await Input.Body(ctx);
        var userIds = BodyIds.List(body, "user_ids");
        lock (Store.Lock)
        {
            var (stage, why) = Stage(BodyIds.Long(body, "project_object_id"), BodyIds.Long(body, "record_id"), BodyIds.Long(body, "project_stage_id"));
            if (stage == null) return Reply.Refused(why);
            if (userIds.Count == 0) return Reply.Refused("No user ids were given.");
            foreach (var id in userIds)
            {
                if (!Store.Data.Users.Any(u => u.Id == id)) return Reply.Refused($"User {id} was not found.");
                if (add && stage.UserIds.Contains(id)) return Reply.Refused($"User {id} is already a resource of stage {stage.StageId}.");
                if (!add && !stage.UserIds.Contains(id)) return Reply.Refused($"User {id} is not a resource of stage {stage.StageId}.");
            }
            foreach (var id in userIds.Distinct())
                if (add) stage.UserIds.Add(id); else stage.UserIds.Remove(id);
            return Reply.Done($"{userIds.Distinct().Count()} resource(s) {(add ? "added to" : "removed from")} stage {stage.StageId}.");
        }
    }

    static async Task<IResult> Deliverables(HttpContext ctx, bool add)
    {
        var body = await Input.Body(ctx);
        var recordIds = BodyIds.List(body, "record_ids");
        long childObjectId = BodyIds.Long(body, "object_id");
        lock (Store.Lock)
        {
            var (stage, why) = Stage(BodyIds.Long(body, "project_object_id"), BodyIds.Long(body, "project_record_id"), BodyIds.Long(body, "project_stage_id"));
            if (stage == null) return Reply.Refused(why);
            if (recordIds.Count == 0) return Reply.Refused("No record ids were given.");
            if (BodyIds.UnknownRecord(childObjectId, recordIds) is long unknown) return Reply.Refused($"Record {childObjectId}/{unknown} was not found.");
            foreach (var id in recordIds)
            {
                bool there = stage.Deliverables.Any(d => d.ObjectId == childObjectId && d.RecordId == id);
                if (add && there) return Reply.Refused($"Record {childObjectId}/{id} is already a deliverable of stage {stage.StageId}.");
                if (!add && !there) return Reply.Refused($"Record {childObjectId}/{id} is not a deliverable of stage {stage.StageId}.");
            }
            foreach (var id in recordIds.Distinct())
                if (add) stage.Deliverables.Add(new RecordRef { ObjectId = (int)childObjectId, RecordId = (int)id });
                else stage.Deliverables.RemoveAll(d => d.ObjectId == childObjectId && d.RecordId == id);
            return Reply.Done($"{recordIds.Distinct().Count()} deliverable(s) {(add ? "added to" : "removed from")} stage {stage.StageId}.");
        }
    }
}
