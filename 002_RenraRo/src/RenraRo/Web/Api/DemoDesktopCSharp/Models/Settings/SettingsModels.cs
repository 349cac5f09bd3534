/*
 * Plain data holder pairing a setting's description with its value, both as text.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Models.Settings
{
    public class SettingsModels
    {
        public string SettingDescription { get; set; }
        public string SettingValue { get; set; }

    }
}
