/*
 * Sends a user id and a must-change-password flag to the UsersAndGroups/ResetPassword route when
 * the button is clicked, then reports the reply in a message box. The request goes through the
 * Helpers instance that the designer part creates.
 */
using System;
using System.Windows.Forms;

using RenraRo.Web.Api.DemoDesktopCSharp.Models;

using Newtonsoft.Json;

using Shared = RenraRo.Web.Api.DemoDesktopCSharp.Shared;


namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrResetUserPassword
    {
        public ctrResetUserPassword()
        {
            // Also subscribes BtnAddUser_ClickAsync to the button labelled "Add User", which is
            // the only trigger for the request.
            InitializeComponent();
        }

        #region ' Control Events '

        private async void BtnAddUser_ClickAsync(object sender, EventArgs e) 
        {
            try
            {
                var token = Helpers.UToken;

                // An empty or missing token ends with the token message, and no request is made.
                if (!string.IsNullOrEmpty(token))
                {
                    // lUserId carries the NumericUpDown's decimal, bounded 1 to 1000000 by the
                    // designer. The checkbox state is sent as a bool.
                    var parameters = new
                    {
                        lUserId = numUserId.Value,
                        bUserMustChangePasswordOnNextLogin = cheUserMustChangePasswordOnNextLogin.Checked,
                    };

                    var response = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/ResetPassword", "", true);

                    if (response.ResultInsert != null)
                    {
                        var responseContent = response.ResultInsert.Content;

                        var responseString = await responseContent.ReadAsStringAsync();

                        // An empty body and a null ResultInsert both show the generic error text,
                        // with the Information icon rather than Error.
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            var responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);

                            if (responseData != null)
                            {
                                MessageBox.Show(responseData.Message, Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            MessageBox.Show(Shared.modGeneral.g_strAnErrorOccurredPleaseTryAgain, Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                    }
                    else
                    {
                        MessageBox.Show(Shared.modGeneral.g_strAnErrorOccurredPleaseTryAgain, Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                {
                    MessageBox.Show(Shared.modGeneral.g_strYouMustProvideAValidToken, Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception ex)
            {
                // Exceptions from the awaited request, the body read or deserialization arrive
                // here, because the try wraps each await.
                MessageBox.Show(ex.Message, Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        #endregion

    }
}
