// The stand-in for the Back end Web API: serves under /api/ what the clients call, from the
// in-memory store that data.json fills at start. It listens on http://localhost:8888 unless
// --urls says otherwise.
using BackEnd;

var builder = WebApplication.CreateBuilder(args);
if (string.IsNullOrEmpty(builder.Configuration["urls"]))
    builder.WebHost.UseUrls("http://localhost:8888");
// The clients read the property names exactly as the models declare them.
builder.Services.ConfigureHttpJsonOptions(o => o.SerializerOptions.PropertyNamingPolicy = null);

var app = builder.Build();
Store.Load(Path.Combine(AppContext.BaseDirectory, "data.json"));

// Every call but these three needs a token that Authenticate issued.
string[] open = { "/api/Authentication/License", "/api/Authentication/Authenticate", "/api/Settings/Settings" };
app.Use(async (ctx, next) =>
{
    if (!open.Any(p => ctx.Request.Path.Equals(p, StringComparison.OrdinalIgnoreCase)))
    {
        string token = ctx.Request.Headers.Authorization.ToString();
        if (token.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase))
            token = token.Substring(7);
        if (!Store.Tokens.TryGetValue(token.Trim(), out var user))
        {
            ctx.Response.StatusCode = 401;
            await ctx.Response.WriteAsJsonAsync(new { Success = false, Message = "Token Validation Has Failed" });
            return;
        }
        ctx.Items["user"] = user;
    }
    await next();
});

var api = app.MapGroup("/api");
api.MapAuthentication();
api.MapObjects();
api.MapPropertyCard();
api.MapCreateAndUpdate();
api.MapBom();
api.MapFiles();
api.MapTasks();
api.MapProjects();
api.MapProcesses();
api.MapUsersAndGroups();

app.Run();
