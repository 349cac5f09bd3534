// The stand-in for the Back end Web API: the PropertyCard area.
namespace BackEnd;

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
                return Card(objectId, groupId, Store.Data.Records.FirstOrDefault(r => r.ObjectId == objectId && r.RecordGuid == guid));
        });

        api.MapGet("PropertyCard/GroupsAndFieldsById", (HttpContext ctx) =>
        {
            long objectId = Input.QueryLong(ctx, "object_id") ?? 0, recordId = Input.QueryLong(ctx, "record_id") ?? 0;
            lock (Store.Lock)
                return Card(objectId, Input.QueryLong(ctx, "field_group_id") ?? -1,
                    Store.Data.Records.FirstOrDefault(r => r.ObjectId == objectId && r.RecordId == recordId));
        });
    }

    /// <summary>The groups of the object (one group if groupId is given), in the shape of GroupsAndFieldsResourceModel.</summary>
    static IResult Card(long objectId, long groupId, Record record)
    {
        var obj = Store.Data.Objects.FirstOrDefault(o => o.Id == objectId);
        var groups = obj == null ? new List<FieldGroup>() : obj.FieldGroups.Where(g => groupId <= 0 || g.Id == groupId).ToList();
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
