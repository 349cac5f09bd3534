/*
 * Shared application values: the window title, the registry key path, the service address read
 * from the registry at startup, and the message texts the dialogs show.
 */
using Microsoft.Win32;
using System;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Shared
{
    public static class modGeneral
    {
        /// <summary>
        /// g_ApplicationTile and g_RegistryAddress are public static but not readonly, unlike the
        /// message strings below, so any code can reassign them.
        /// </summary>
        public static string g_ApplicationTile = "API Demo";

        /// <summary>
        /// The full key name starts with the root hive and is passed whole to Registry.GetValue and
        /// Registry.SetValue.
        /// </summary>
        public static string g_RegistryAddress = "HKEY_CURRENT_USER\\Software\\SWManageAPItest\\";

        /// <summary>
        /// Read once during type initialisation from the Address value under that key.
        /// Registry.GetValue returns null when the key is missing and the "" default when only the
        /// value is missing, so g_address can be null or empty. frmSettings writes the registry but
        /// not this field, so the settings form still shows the value read at startup until the
        /// program restarts.
        /// </summary>
        public static string g_address = (string)Registry.GetValue(g_RegistryAddress, "Address", "");

        public static readonly string g_strYouMustProvideAValidToken = "You must provide a valid Token!";

        public static readonly string g_strPasswordIsRequired = "Password is required.";

        public static readonly string g_strLicenceIsRequired = "Licence is required.";

        public static readonly string g_strUsernameIsRequired = "Username is required.";

        public static readonly string g_strApiKeyIsRequired = "Api Key is required.";

        public static readonly string g_strPleaseSelectADownloadLocation = "Please select a download location.";

        public static readonly string g_strFailedToSaveUsernameInTheRegistry = "Failed to save username in the registry.";

        public static readonly string g_strFailedToSaveAPIKeyInTheRegistry = "Failed to save API Key in the registry.";

        public static readonly string g_strAPIAddressIsMissingPleaseCheckYourSettingsAndTryAgain = "API address is missing. Please check your settings and try again.";

        /// <summary>
        /// Ends with a colon, so it reads as a lead-in to text placed after it.
        /// </summary>
        public static readonly string g_strAPIAddressIsMissingADefaultValueWillBeUsed = "API address is missing. A default value will be used:";

        public static readonly string g_strFailedToSaveTheAddressToRegistryTryRunningTheApplicationAsAdministrator = "Failed to save the address to registry. Try running the application 'As Administrator'.";

        public static readonly string g_strInternalServerError = "Internal server error!";

        public static readonly string g_strTokenValidationFailed = "Token Validation Has Failed";

        public static readonly string g_strLoading = "Loading...";

        public static readonly string g_strVersionChanged = "Version changed! Please reload data with the new Version!";

        public static readonly string g_strSavedSuccessfully = "Saved Successfully!";

        public static readonly string g_strUrlIsNotValid = "Url is not valid!";

        /// <summary>
        /// The settings form shows this after g_strUrlIsNotValid or g_strAddressNotSaved, separated
        /// by two line breaks.
        /// </summary>
        public static readonly string g_strExample = "Example: http://localhost:8888/api/";

        /// <summary>
        /// Shown by the settings form when saving throws, whether from the request or from the
        /// registry write.
        /// </summary>
        public static readonly string g_strAddressNotSaved = "The address was not saved in the registry. Check that the address is correct or try running the application 'As Administrator'.";

        public static readonly string g_strAnErrorOccurredPleaseTryAgain = "An error occurred. Please Try Again!";

        public static readonly string g_strNoRecordFoundPleaseTryAgain = "No record found. Please Try Again!";
    }
}
