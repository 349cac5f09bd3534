/*
 * One custom property as a system name, description and text value, plus an id, a type id and the
 * same four flags BatchEditObjectsData carries.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class CustomFieldsModel
    {
        public string system_name { get; set; }
        public string system_description { get; set; }
        public string value { get; set; }
        public long Id { get; set; }
        public int TypeId { get; set; }
        public bool AllowMultipleItems { get; set; }
        public bool IsReference { get; set; }
        public bool IsMapped { get; set; }
        public bool Required { get; set; }
    }
}
