/*
 * Plain data holder pairing a tab id and display name with a 64-bit type id.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models
{
    public  class PropertyCardSectionModel
    {
        public int property_tab_id { get; set; }

        public string display_name { get; set; }

        public long type_id { get; set; }
    }
}
