/*
 * Sends the user ids typed into the text box, separated by commas, to the
 * UsersAndGroups/DeleteUsers endpoint and shows the result in a message box. The click handler
 * checks the token held by its Helpers instance, builds a list of longs, and passes it to bd. It
 * then awaits Helpers.GetResponse and shows the message from the ResponseMessageModel read out of
 * ResultInsert.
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
    public partial class ctrDeleteUsers : UserControl
    {
        Helpers Helpers = new Helpers();
        public ctrDeleteUsers()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Because the handler is async void, the surrounding try/catch is the only place its
        /// exceptions are handled; after each await it continues on the UI thread.
        /// </summary>
        private async void BtnDeleteUser_Click(object sender, EventArgs e)
        {
            try
            {
                var Token = Helpers.UToken;
                // Without a non-empty token the handler shows the token message and sends nothing.
                if (!string.IsNullOrEmpty(Token))
                {
                    List<long> lstUserIds = new List<long>();
                    // For example "12,40" gives 12 and 40, and " 5 " gives 5 since surrounding
                    // spaces are accepted. "5;6" or an empty piece such as "5,,6" throws
                    // FormatException, which the catch block reports. An empty box sends an empty
                    // list.
                    if (!string.IsNullOrEmpty(txtUserIds.Text))
                    {
                        if(txtUserIds.Text.Contains(","))
                        {
                            string[] urs=txtUserIds.Text.Split(',');
                            foreach(string ur in urs)
                            {
                                lstUserIds.Add(Convert.ToInt64(ur));
                            }
                        }
                        else
                        {
                            lstUserIds.Add(Convert.ToInt64(txtUserIds.Text));
                        }
                    }
                    // Only the id list is passed to bd; no other value is sent with it.
                    var parameters = new bd<List<long>>(lstUserIds);
                    var response = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/DeleteUsers", "", true);
                    // A missing ResultInsert or an empty body falls back to the generic error
                    // message with the Asterisk icon.
                    if (response.ResultInsert != null)
                    {
                        string responseString = await response.ResultInsert.Content.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // The icon follows Success: Information for true, Error for false;
                                // a null deserialized model shows no message.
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
                // Parse, request and JSON errors all end here and are shown with a Warning icon.
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

    }
}
