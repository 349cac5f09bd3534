/*
 * Reads a list of user ids and a group id from the form, sends them as one request to the
 * UsersAndGroups/RemoveUsersFromGroup route when the button is clicked, and shows the reply in a
 * message box. The designer part builds the controls and the Helpers instance, which supplies the
 * token and sends the request.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using RenraRo.Web.Api.DemoDesktopCSharp.Models;

using Newtonsoft.Json;

using Shared = RenraRo.Web.Api.DemoDesktopCSharp.Shared;


namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrRemoveUsersFromGroup
    {
        public ctrRemoveUsersFromGroup()
        {
            // Also subscribes BtnRemoveUser_Click to the button, so clicks reach the handler only
            // after this runs.
            InitializeComponent();
        }

        #region ' Control Events '

        private async void BtnRemoveUser_Click(object sender, EventArgs e) 
        {
            // The try wraps every await, so a bad id, a failed request or unreadable JSON ends in
            // the warning box instead of escaping this async void handler.
            try
            {
                var token = Helpers.UToken;

                // A missing or empty token stops here with the token message, and no request is
                // made.
                if (!string.IsNullOrEmpty(token))
                {
                    List<long> lstUserIds = new List<long>();

                    // An empty box leaves the list empty, and the request is still sent with no
                    // user ids.
                    if(!string.IsNullOrEmpty(txtUserIds.Text))
                    {
                        if (txtUserIds.Text.Contains(","))
                        {
                            // Each piece goes through Convert.ToInt64, which accepts surrounding
                            // spaces, so "4, 7,9" gives [4, 7, 9]. An empty piece, as in "4,,9",
                            // throws and lands in the catch.
                            var urs = txtUserIds.Text.Split(',');

                            foreach (string ur in urs)
                            {
                                lstUserIds.Add(Convert.ToInt64(ur));
                            }
                        }
                        else
                        {
                            lstUserIds.Add(Convert.ToInt64(txtUserIds.Text));
                        }
                    }

                    // The group id is sent as the NumericUpDown's decimal, which the designer
                    // limits to the range 1 through 1000000.
                    var parameters = new
                    {
                        lstUserIds = lstUserIds,
                        iGroupId = numGroupId.Value
                    };

                    var response = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/RemoveUsersFromGroup", "", true);

                    if (response.ResultInsert != null)
                    {
                        var responseContent = response.ResultInsert.Content;

                        var responseString = await responseContent.ReadAsStringAsync();

                        if (!string.IsNullOrEmpty(responseString))
                        {
                            var responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);

                            if (responseData != null)
                            {
                                // The icon follows the Success flag. If the body deserializes to
                                // null, no message is shown.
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
                MessageBox.Show(ex.Message, Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        #endregion

    }
}
