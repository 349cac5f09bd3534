// The stand-in for the Back end Web API: the UsersAndGroups area. Its users are the store's users
// that Authenticate signs in; its groups hold user ids.
using System.Security.Cryptography;
using System.Text.Json.Nodes;

namespace BackEnd;

public partial class Store
{
    public List<Group> Groups { get; set; } = new();
}

public partial class User
{
    public string FirstName { get; set; } = "";
    public string LastName { get; set; } = "";
    public string Salutation { get; set; } = "";
    public string Telephone { get; set; } = "";
    public string TelephoneExt { get; set; } = "";
    public string Mobile { get; set; } = "";
    public string Email { get; set; } = "";
    public string Position { get; set; } = "";
    public string Department { get; set; } = "";
    public bool PasswordNeverExpires { get; set; }
    public bool CannotChangePassword { get; set; }
    public bool MustChangePassword { get; set; }
}

public class Group
{
    public long Id { get; set; }
    public string GroupName { get; set; }
    public bool Enabled { get; set; } = true;
    public List<long> Members { get; set; } = new();
}

public static class UsersAndGroupsEndpoints
{
    public static void MapUsersAndGroups(this RouteGroupBuilder api)
    {
        api.MapGet("UsersAndGroups/GetUsersAndGroups", () =>
        {
            lock (Store.Lock)
                return Results.Json(Store.Data.Users.Select(Model).Concat(Store.Data.Groups.Select(Model)).ToList());
        });

        api.MapGet("UsersAndGroups/GetUserInGroup", (HttpContext ctx) =>
        {
            long groupId = Input.QueryLong(ctx, "value") ?? 0;
            lock (Store.Lock)
            {
                var members = Store.Data.Groups.FirstOrDefault(g => g.Id == groupId)?.Members ?? new List<long>();
                return Results.Json(Store.Data.Users.Where(u => members.Contains(u.Id)).Select(Model).ToList());
            }
        });

        api.MapGet("UsersAndGroups/GetUserbyId", (HttpContext ctx) =>
        {
            long userId = Input.QueryLong(ctx, "UserId") ?? 0;
            lock (Store.Lock)
            {
                var user = Store.Data.Users.FirstOrDefault(u => u.Id == userId);
                return user == null ? Reply.Refused($"User {userId} does not exist.") : Results.Json(Model(user));
            }
        });

        api.MapPost("UsersAndGroups/AddUser", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            string name = Text(body, "user_name");
            lock (Store.Lock)
            {
                if (name == "") return Reply.Refused("The user name is required.");
                if (NameTaken(name, 0)) return Reply.Refused($"The user name {name} is already taken.");
                var user = new User { Id = Store.Data.Users.Select(u => u.Id).DefaultIfEmpty(0).Max() + 1, UserName = name, Password = NewPassword() };
                SetFields(user, body);
                Store.Data.Users.Add(user);
                return Reply.Done($"User {name} added with Id {user.Id}. Password: {user.Password}");
            }
        });

        api.MapPost("UsersAndGroups/UpdateUser", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            long id = Number(body, "user_id");
            string name = Text(body, "user_name");
            lock (Store.Lock)
            {
                var user = Store.Data.Users.FirstOrDefault(u => u.Id == id);
                if (user == null) return Reply.Refused($"User {id} does not exist.");
                if (name == "") return Reply.Refused("The user name is required.");
                if (NameTaken(name, id)) return Reply.Refused($"The user name {name} is already taken.");
                user.UserName = name;
                SetFields(user, body);
                return Reply.Done($"User {id} updated.");
            }
        });

        api.MapPost("UsersAndGroups/DeleteUsers", async (HttpContext ctx) =>
        {
            var ids = Ids(await Input.Body(ctx));
            lock (Store.Lock)
            {
                string refusal = CheckUsers(ids);
                if (refusal != null) return Reply.Refused(refusal);
                Store.Data.Users.RemoveAll(u => ids.Contains(u.Id));
                foreach (var g in Store.Data.Groups) g.Members.RemoveAll(ids.Contains);
                return Reply.Done($"Users deleted: {string.Join(", ", ids.Distinct())}.");
            }
        });

        api.MapPost("UsersAndGroups/ResetPassword", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            long id = Number(body, "user_id");
            lock (Store.Lock)
            {
                var user = Store.Data.Users.FirstOrDefault(u => u.Id == id);
                if (user == null) return Reply.Refused($"User {id} does not exist.");
                user.Password = NewPassword();
                user.MustChangePassword = Flag(body, "user_must_change_password_on_next_login");
                return Reply.Done($"The password of {user.UserName} was reset. New password: {user.Password}");
            }
        });

        api.MapPost("UsersAndGroups/EnableDisableUsers", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            var ids = Ids(body);
            bool enabled = Flag(body, "enabled");
            lock (Store.Lock)
            {
                string refusal = CheckUsers(ids);
                if (refusal != null) return Reply.Refused(refusal);
                foreach (var u in Store.Data.Users.Where(u => ids.Contains(u.Id))) u.Enabled = enabled;
                return Reply.Done($"Users {(enabled ? "enabled" : "disabled")}: {string.Join(", ", ids.Distinct())}.");
            }
        });

        api.MapPost("UsersAndGroups/AddGroup", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            string name = Text(body, "group_name");
            lock (Store.Lock)
            {
                if (name == "") return Reply.Refused("The group name is required.");
                if (Store.Data.Groups.Any(g => string.Equals(g.GroupName, name, StringComparison.OrdinalIgnoreCase)))
                    return Reply.Refused($"The group name {name} is already taken.");
                var group = new Group { Id = Store.Data.Groups.Select(g => g.Id).DefaultIfEmpty(100).Max() + 1, GroupName = name, Enabled = Flag(body, "enabled") };
                Store.Data.Groups.Add(group);
                return Reply.Done($"Group {name} added with Id {group.Id}.");
            }
        });

        api.MapPost("UsersAndGroups/DeleteGroup", async (HttpContext ctx) =>
        {
            long id = Number(await Input.Body(ctx), "group_id");
            lock (Store.Lock)
                return Store.Data.Groups.RemoveAll(g => g.Id == id) == 0
                    ? Reply.Refused($"Group {id} does not exist.")
                    : Reply.Done($"Group {id} deleted.");
        });

        api.MapPost("UsersAndGroups/AddUsersToGroup", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            var ids = Ids(body);
            long groupId = Number(body, "group_id");
            lock (Store.Lock)
            {
                var group = Store.Data.Groups.FirstOrDefault(g => g.Id == groupId);
                string refusal = group == null ? $"Group {groupId} does not exist." : CheckUsers(ids);
                if (refusal != null) return Reply.Refused(refusal);
                group.Members.AddRange(ids.Distinct().Where(id => !group.Members.Contains(id)));
                return Reply.Done($"Users added to group {group.GroupName}: {string.Join(", ", ids.Distinct())}.");
            }
        });

        api.MapPost("UsersAndGroups/RemoveUsersFromGroup", async (HttpContext ctx) =>
        {
            var body = await Input.Body(ctx);
            var ids = Ids(body);
            long groupId = Number(body, "group_id");
            lock (Store.Lock)
            {
                var group = Store.Data.Groups.FirstOrDefault(g => g.Id == groupId);
                if (group == null) return Reply.Refused($"Group {groupId} does not exist.");
                if (ids.Count == 0) return Reply.Refused("No user ids were given.");
                var outside = ids.Where(id => !group.Members.Contains(id)).Distinct().ToList();
                if (outside.Count > 0) return Reply.Refused($"Not in group {group.GroupName}: {string.Join(", ", outside)}.");
                group.Members.RemoveAll(ids.Contains);
                return Reply.Done($"Users removed from group {group.GroupName}: {string.Join(", ", ids.Distinct())}.");
            }
        });
    }

    /// <summary>A user in the shape of UsersAndGroupsResourceModel.</summary>
    static object Model(User u) => new
    {
        salutation = u.Salutation, first_name = u.FirstName, last_name = u.LastName, user_name = u.UserName,
        id = u.Id, is_group = false,
        telephone = u.Telephone, telephone_ext = u.TelephoneExt, mobile = u.Mobile, email = u.Email,
        position = u.Position, department = u.Department,
        password_never_expires = u.PasswordNeverExpires, cannot_change_password = u.CannotChangePassword,
        must_change_password = u.MustChangePassword
    };

    /// <summary>A group in the same shape: its name is the user_name, is_group is true.</summary>
    static object Model(Group g) => new
    {
        salutation = "", first_name = "", last_name = "", user_name = g.GroupName, id = g.Id, is_group = true,
        telephone = "", telephone_ext = "", mobile = "", email = "", position = "", department = "",
        password_never_expires = false, cannot_change_password = false, must_change_password = false
    };

    static void SetFields(User u, JsonObject body)
    {
        u.FirstName = Text(body, "first_name");
        u.LastName = Text(body, "last_name");
        u.Salutation = Text(body, "salutation");
        u.Telephone = Text(body, "telephone");
        u.TelephoneExt = Text(body, "telephone_ext");
        u.Mobile = Text(body, "mobile");
        u.Email = Text(body, "email");
        u.Position = Text(body, "position");
        u.Department = Text(body, "department");
        u.PasswordNeverExpires = Flag(body, "password_never_expires");
        u.CannotChangePassword = Flag(body, "cannot_change_password");
        u.MustChangePassword = Flag(body, "must_change_password");
    }

    static bool NameTaken(string name, long exceptId) =>
        Store.Data.Users.Any(u => u.Id != exceptId && string.Equals(u.UserName, name, StringComparison.OrdinalIgnoreCase));

    /// <summary>Null when every id is a user's, else the reason.</summary>
    static string CheckUsers(List<long> ids)
    {
        if (ids.Count == 0) return "No user ids were given.";
        var unknown = ids.Where(id => !Store.Data.Users.Any(u => u.Id == id)).Distinct().ToList();
        return unknown.Count > 0 ? $"Unknown user ids: {string.Join(", ", unknown)}." : null;
    }

    static string NewPassword() => Convert.ToHexString(RandomNumberGenerator.GetBytes(4)).ToLowerInvariant();

    static string Text(JsonObject body, string key) => (body[key]?.GetValue<string>() ?? "").Trim();

    static bool Flag(JsonObject body, string key) => body[key]?.GetValue<bool>() ?? false;

    static long Number(JsonObject body, string key) => (long)(body[key]?.GetValue<decimal>() ?? 0);

    static List<long> Ids(JsonObject body) =>
        (body["user_ids"] as JsonArray ?? new JsonArray()).Select(n => (long)n.GetValue<decimal>()).ToList();
}
