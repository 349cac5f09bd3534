/*
 * Sends a list of user ids and a group id to the UsersAndGroups/AddUsersToGroup endpoint when Add
 * User is clicked, then reports the outcome in a message box. The click handler reads the token
 * from this control's Helpers instance and splits the comma-separated ids out of the text box. It
 * then awaits Helpers.GetResponse and reads the ResultInsert body as a ResponseMessageModel. Each
 * failure path, including bad input and exceptions from the request, ends in a message box rather
 * than leaving the handler.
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
    public partial class ctrAddUserToGroup : UserControl
    {
        /// <summary>
        /// Each control creates its own Helpers; both the token check and the request go through
        /// this instance.
        /// </summary>
        Helpers Helpers = new Helpers();
        public ctrAddUserToGroup()
        {
            InitializeComponent();
        }

        /// <summary>
        /// This is an async void click handler, so the try/catch is what keeps exceptions raised
        /// after an await from reaching the WinForms message loop; awaits resume on the UI thread,
        /// where the message boxes are shown.
        /// </summary>
        private async void BtnAddUser_Click(object sender, EventArgs e)
        {
            try
            {
                var Token = Helpers.UToken;
                // A null or empty token stops here with the token message, before any parsing or
                // request is done.
                if (!string.IsNullOrEmpty(Token))
                {
                    List<long> lstUserIds = new List<long>();
                    // An empty box leaves the list empty, and the empty list is still sent.
                    // Convert.ToInt64 allows surrounding spaces, so "3, 7" gives 3 and 7, but an
                    // empty piece as in "3,7," throws FormatException and a too-large number
                    // throws OverflowException; both reach the catch block.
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
                    // The ids and the group id go to bb's constructor in that order; the group id
                    // stays the decimal read from numGroupId, which the designer limits to 1
                    // through 1,000,000.
                    var parameters = new bb<List<long>, decimal>(lstUserIds, numGroupId.Value);
                    var response = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/AddUsersToGroup", "", true);
                    // A null ResultInsert and an empty body both lead to the generic error message
                    // with the Asterisk icon.
                    if (response.ResultInsert != null)
                    {
                        string responseString = await response.ResultInsert.Content.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // Success picks the icon, Information when true and Error when
                                // false; if deserialization yields null, no message appears.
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
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }

        }


    }
}
