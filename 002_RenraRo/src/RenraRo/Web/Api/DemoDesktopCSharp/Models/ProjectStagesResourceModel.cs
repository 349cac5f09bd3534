/*
 * A project stage as a numeric id and a description.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ProjectStagesResourceModel
    {
        public long stageid { get; set; }
        public string description { get; set; }
    }
}
