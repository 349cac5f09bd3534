/*
 * Asks the UsersAndGroups/DeleteGroup endpoint to delete the group whose id is in the numeric box,
 * then shows the server's reply in a message box. On click the handler checks the token from its
 * own Helpers instance and passes numGroupId.Value to bc. It then awaits Helpers.GetResponse and
 * deserializes the ResultInsert body into a ResponseMessageModel for display.
 */
using Api.DemoDesktopCSharp;
using Newtonsoft.Json;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using System;


using System.Windows.Forms;


namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrDeleteGroup : UserControl
    {
        Helpers Helpers = new Helpers();
        public ctrDeleteGroup()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Apart from the token, the only input is the up-down value, which the designer limits to
        /// 1 through 1,000,000 and starts at 1, so no text parsing can fail here.
        /// </summary>
        private async void BtnDelete_Click(object sender, EventArgs e)
        {
            try
            {
                var Token = Helpers.UToken;
                if (!string.IsNullOrEmpty(Token))
                {
                    var parameters = new bc<decimal>(numGroupId.Value);
                    var response = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/DeleteGroup", "", true);
                    // A null ResultInsert or an empty body gives the generic error with the
                    // Asterisk icon; a null deserialized model shows nothing.
                    if (response.ResultInsert != null)
                    {
                        string responseString = await response.ResultInsert.Content.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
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
                // Exceptions from the request or from JSON parsing are shown by their own message
                // with a Warning icon, so none escape this async void handler.
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
