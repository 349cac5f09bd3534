// The stand-in for the Back end Web API: the Processes area. Processes are records of the store
// with stages; each affected item (a record) is kept at the stage where it was added.
namespace BackEnd;

public partial class Store
{
    public List<Process> Processes { get; set; } = new();
}

public class Process
{
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
    /// <summary>The stage the process is at: without show_all only its items are listed.</summary>
    public long CurrentStageId { get; set; }
    public List<ProcessStage> Stages { get; set; } = new();
    public List<AffectedItem> AffectedItems { get; set; } = new();
}

public class ProcessStage
{
    public long StageId { get; set; }
    public string Description { get; set; }
}

public class AffectedItem
{
    public long StageId { get; set; }
    public int ObjectId { get; set; }
    public int RecordId { get; set; }
}

public static class ProcessesEndpoints
{
    public static void MapProcesses(this RouteGroupBuilder api)
    {
        api.MapGet("Processes/GetAffectedItemsInProcess", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            bool showAll = Input.QueryBool(ctx, "show_all");
            lock (Store.Lock)
            {
                var process = Find(objectId, recordId);
                if (process == null) return Reply.Refused($"Process {objectId}/{recordId} was not found.");
                var items = process.AffectedItems.Where(i => showAll || i.StageId == process.CurrentStageId)
                    .Select(i => Store.Data.Records.FirstOrDefault(r => r.ObjectId == i.ObjectId && r.RecordId == i.RecordId))
                    .Where(r => r != null);
                // One entry per affected item; the client reads the ids from affected_items[0].
                return Results.Json(items.Select(r => new
                {
                    object_id = r.ObjectId,
                    record_id = r.RecordId,
                    record_guid = r.RecordGuid,
                    affected_items = new[] { ObjectsEndpoints.RecordData(r) }
                }));
            }
        });

        api.MapPost("Processes/AddAffectedItemsInProcess", Task<IResult> (HttpContext ctx) => Items(ctx, true));
        api.MapPost("Processes/RemoveAffectedItemsInProcess", Task<IResult> (HttpContext ctx) => Items(ctx, false));
    }

    static Process Find(long objectId, long recordId) =>
        Store.Data.Processes.FirstOrDefault(p => p.ObjectId == objectId && p.RecordId == recordId);

    static async Task<IResult> Items(HttpContext ctx, bool add)
    {
        var body = await Input.Body(ctx);
        long objectId = BodyIds.Long(body, "process_object_id"), recordId = BodyIds.Long(body, "process_record_id");
        long stageId = BodyIds.Long(body, "process_stage_id"), childObjectId = BodyIds.Long(body, "child_object_id");
        var recordIds = BodyIds.List(body, "record_ids");
        lock (Store.Lock)
        {
            var process = Find(objectId, recordId);
            if (process == null) return Reply.Refused($"Process {objectId}/{recordId} was not found.");
            if (!process.Stages.Any(s => s.StageId == stageId)) return Reply.Refused($"Stage {stageId} was not found in process {objectId}/{recordId}.");
            if (recordIds.Count == 0) return Reply.Refused("No record ids were given.");
            if (BodyIds.UnknownRecord(childObjectId, recordIds) is long unknown) return Reply.Refused($"Record {childObjectId}/{unknown} was not found.");
            foreach (var id in recordIds)
            {
                bool there = process.AffectedItems.Any(i => i.StageId == stageId && i.ObjectId == childObjectId && i.RecordId == id);
                if (add && there) return Reply.Refused($"Record {childObjectId}/{id} is already an affected item at stage {stageId}.");
                if (!add && !there) return Reply.Refused($"Record {childObjectId}/{id} is not an affected item at stage {stageId}.");
            }
            foreach (var id in recordIds.Distinct())
                if (add) process.AffectedItems.Add(new AffectedItem { StageId = stageId, ObjectId = (int)childObjectId, RecordId = (int)id });
                else process.AffectedItems.RemoveAll(i => i.StageId == stageId && i.ObjectId == childObjectId && i.RecordId == id);
            return Reply.Done($"{recordIds.Distinct().Count()} affected item(s) {(add ? "added to" : "removed from")} process {objectId}/{recordId}.");
        }
    }
}
