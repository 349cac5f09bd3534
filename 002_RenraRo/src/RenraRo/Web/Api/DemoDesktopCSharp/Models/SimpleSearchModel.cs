/*
 * A searchable field's internal name, display name and numeric type id.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class SimpleSearchModel
    {
        public string field_name { get; set; }
        public string display_name { get; set; }
        public int type_id { get; set; }
    }
}
