' Holds application-wide settings and message text in a single module: the window title, the
' registry key path, the API address read from that key, and constant strings for errors,
' validation and status. Every member is Public, so any form can read it without qualification.
Imports Microsoft.Win32
Module modGeneral
    Public g_ApplicationTile As String = "API Demo"
    ''' <summary>
    ''' Registry.GetValue needs the full key name, starting with a valid root such as
    ''' HKEY_CURRENT_USER.
    ''' </summary>
    Public g_RegistryAddress As String = "HKEY_CURRENT_USER\Software\VelvoRixAPItest\"
    ''' <summary>
    ''' Declared without a type, so it is Object. It is read once, when the module is first touched,
    ''' and later registry edits do not update it. It is Nothing if the key or the "Address" value
    ''' is absent. It must stay below g_RegistryAddress, because module fields initialize in
    ''' declaration order.
    ''' </summary>
    Public g_address = My.Computer.Registry.GetValue(g_RegistryAddress, "Address", Nothing)


    Public Const g_strYouMustProvideAValidToken As String = "You must provide a valid Token!"
    Public Const g_strAnErrorOccurredPleaseTryAgain As String = "An error occurred. Please Try Again!"
    Public Const g_strPasswordIsRequired As String = "Password is required."
    Public Const g_strLicenceIsRequired As String = "Licence is required."
    Public Const g_strUsernameIsRequired As String = "Username is required."
    Public Const g_strApiKeyIsRequired As String = "Api Key is required."
    Public Const g_strPleaseSelectADownloadLocation As String = "Please select a download location."
    Public Const g_strFailedToSaveUsernameInTheRegistry As String = "Failed to save username in the registry."
    Public Const g_strFailedToSaveAPIKeyInTheRegistry As String = "Failed to save API Key in the registry."
    Public Const g_strAPIAddressIsMissingPleaseCheckYourSettingsAndTryAgain As String = "API address is missing. Please check your settings and try again."
    ''' <summary>
    ''' The text ends with a colon, so it is meant to be followed by the address actually used.
    ''' </summary>
    Public Const g_strAPIAddressIsMissingADefaultValueWillBeUsed As String = "API address is missing. A default value will be used:"
    Public Const g_strFailedToSaveTheAddressToRegistryTryRunningTheApplicationAsAdministrator As String = "Failed to save the address to registry. Try running the application 'As Administrator'."

    Public Const g_strInternalServerError As String = "Internal server error!"

    Public Const g_strTokenValidationFailed As String = "Token Validation Has Failed"

    Public Const g_strLoading As String = "Loading..."
    Public Const g_strVersionChanged As String = "Version changed! Please reload data with the new Version!"
    Public Const g_strSavedSuccessfully As String = "Saved Successfully!"

    Public Const g_strUrlIsNotValid As String = "Url is not valid!"
    Public Const g_strExample As String = "Example: http://localhost:8888/api/"
    Public Const g_strAddressNotSaved As String = "The address was not saved in the registry. Check that the address is correct or try running the application 'As Administrator'."

End Module
