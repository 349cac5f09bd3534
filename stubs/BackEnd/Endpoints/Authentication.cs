// The stand-in for the Back end Web API: licences, sign-in and the settings call.
using System.Security.Cryptography;

namespace BackEnd;

public static class AuthenticationEndpoints
{
    public static void MapAuthentication(this RouteGroupBuilder api)
    {
        api.MapGet("Authentication/License", () =>
            Results.Json(Store.Data.Licences.Select(l => new { id = l.Id, name = l.Name })));

        api.MapPost("Authentication/Authenticate", (HttpContext ctx) =>
        {
            string name = Input.Query(ctx, "username"), password = Input.Query(ctx, "password");
            long? licenceId = Input.QueryLong(ctx, "licenseId");
            lock (Store.Lock)
            {
                var user = Store.Data.Users.FirstOrDefault(u => string.Equals(u.UserName, name, StringComparison.OrdinalIgnoreCase));
                string refusal = user == null || user.Password != password ? "Invalid username or password."
                    : !user.Enabled ? "The user is disabled."
                    : !Store.Data.Licences.Any(l => l.Id == licenceId) ? "The licence is not valid."
                    : null;
                if (refusal != null)
                    return Results.Json(new { success = false, message = refusal });

                string token = Convert.ToHexString(RandomNumberGenerator.GetBytes(24)).ToLowerInvariant();
                Store.Tokens[token] = user.UserName;
                return Results.Json(new
                {
                    access_token = token,
                    refresh_token = "",
                    expires_in = DateTime.UtcNow.AddHours(8),
                    token_type = "Bearer",
                    raw_claim = "",
                    success = true,
                    message = "Authenticated"
                });
            }
        });

        api.MapPost("Settings/Settings", (HttpContext ctx) =>
        {
            lock (Store.Lock)
                Store.Data.Address = Input.Query(ctx, "value");
            return Reply.Done("Saved");
        });
    }
}
