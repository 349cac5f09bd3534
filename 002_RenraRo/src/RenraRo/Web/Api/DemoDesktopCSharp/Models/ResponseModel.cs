/*
 * Error-reply shape with a type, a title, a text status and a trace id; its errors object has only
 * username and password message fields.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ResponseModel
    {
        public string type { get; set; }
        public string title { get; set; }
        public string status { get; set; }
        public string traceId { get; set; }
        public ErrorModel errors { get; set; }
    }

    public class ErrorModel
    {
        public string username { get; set; }
        public string password { get; set; }
    }
}
