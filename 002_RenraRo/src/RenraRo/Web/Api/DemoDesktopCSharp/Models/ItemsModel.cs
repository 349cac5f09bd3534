/*
 * Two small item shapes, each with an id, system and display names and an object type; ItemsModel
 * adds the key and name fields that ItemsModelObject lacks.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public class ItemsModel
    {
        public int id { get; set; }
        public string key { get; set; }
        public string name { get; set; }
        public string system_name { get; set; }
        public string display_name { get; set; }
        public int object_type { get; set; }
    }

    public class ItemsModelObject
    {
        public int id { get; set; }
        public string system_name { get; set; }
        public string display_name { get; set; }
        public int object_type { get; set; }
    }
}
