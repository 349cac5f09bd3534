/*
 * A project template as a numeric id and a name.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ProjectTemplatesResourceModel
    {
        public long templateid { get; set; }
        public string templatename { get; set; }
    }
}
