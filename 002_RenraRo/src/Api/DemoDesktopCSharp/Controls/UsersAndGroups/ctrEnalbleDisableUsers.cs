/*
 * Sets the enabled flag for a comma-separated list of users through the
 * UsersAndGroups/EnableDisableUsers endpoint and reports the reply in a message box. On Save the
 * handler checks the token from its Helpers instance, parses the ids, and passes them to be
 * together with the state of the Enable check box. It then awaits Helpers.GetResponse and shows
 * the message from the ResponseMessageModel in the ResultInsert body.
 */
using Api.DemoDesktopCSharp;
using Newtonsoft.Json;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using System;
using System.Collections.Generic;

using System.Windows.Forms;


namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrEnalbleDisableUsers : UserControl
    {
        Helpers Helpers = new Helpers();
        public ctrEnalbleDisableUsers()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The try/catch wraps the whole async void handler, so failures after any await still end
        /// in a message box instead of escaping to the message loop.
        /// </summary>
        private async void BtnEnableDisableUser_Click(object sender, EventArgs e)
        {
            try
            {
                var Token = Helpers.UToken;
                // An empty token shows the token message before anything is parsed or sent.
                if (!string.IsNullOrEmpty(Token))
                {
                    List<long> lstUserIds = new List<long>();
                    // With "8, 9" the list becomes 8 and 9, because Convert.ToInt64 ignores
                    // surrounding spaces. Text such as "8,a" or "8," throws FormatException, and a
                    // value beyond the long range throws OverflowException. An empty box leaves
                    // the list empty, and it is still sent.
                    if (!string.IsNullOrEmpty(txtUserIds.Text))
                    {
                        if (txtUserIds.Text.Contains(","))
                        {
                            string[] urs = txtUserIds.Text.Split(',');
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
                    // One flag goes with the whole list, so every listed user receives the same
                    // value. The check box is not set in the designer and starts unchecked, so
                    // false is sent unless the user ticks it.
                    var parameters = new be<List<long>, bool>(lstUserIds, chEnable.Checked);
                    var response = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/EnableDisableUsers", "", true);
                    // A null ResultInsert or an empty body shows the generic error with the
                    // Asterisk icon.
                    if (response.ResultInsert != null)
                    {
                        string responseString = await response.ResultInsert.Content.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // Success chooses between the Information and Error icons; a null
                                // model from deserialization shows nothing.
                                MessageBox.Show(responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        }
                    }
                    else
                    {
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    }
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }

            }
            catch (Exception ex)
            {
                // Exceptions from parsing, the request or deserialization are shown by their
                // message with a Warning icon.
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

    }
}
