/*
 * Carries a login result as settable properties: two tokens and their type, an expiry DateTime, a
 * raw claim string, and a success flag with a message.
 */
using System;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class AuthenticateModel
    {
        public string access_token { get; set; }
        public string refresh_token { get; set; }
        public DateTime expires_in { get; set; }
        public string token_type { get; set; }
        public string raw_claim { get; set; }
        public bool success { get; set; }
        public string message { get; set; }
    }
}
