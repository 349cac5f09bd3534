/*
 * Requests the users of a single group, chosen by the numGroupId value, and shows the reply both
 * as indented JSON and as a grid of UsersAndGroupsResourceModel rows. Execute checks the token,
 * calls the UsersAndGroups/GetUserInGroup endpoint through Helpers, formats the body, deserializes
 * it and binds the result to the grid.
 */
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using RenraRo.Web.Api.ViewModel.UsersAndGroups;

namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrGetUsersInGroup
    {
        public ctrGetUsersInGroup()
        {
            InitializeComponent();
        }

        private Helpers Helpers = new Helpers();

        private string m_strSelectedCell = "";

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Clearing first ensures that results from a previous group never remain beside a new
            // error.
            txtJSON.Clear();
            grdResult.Columns.Clear();

            try
            {
                string Token = Helpers.UToken;

                // GroupId is sent as the decimal value of numGroupId, which the designer limits to
                // 1 through 1,000,000. For example, a value of 5 asks for the members of group 5.
                if (!string.IsNullOrEmpty(Token))
                {
                    // --> Build the parameter list
                    var parameters = new
                    {
                        GroupId = numGroupId.Value
                    };

                    // --> Call Web Request
                    var webResponse = await Helpers.GetResponse<object>(parameters, "UsersAndGroups/GetUserInGroup?", "", false);

                    // --> check response
                    if (webResponse.Body != null)
                    {
                        // Beautify JSON text
                        txtJSON.Text = JToken.Parse(webResponse.Body).ToString(Formatting.Indented);
                        // --> Deserialize your object
                        List<UsersAndGroupsResourceModel> myResponseObject = JsonConvert.DeserializeObject<List<UsersAndGroupsResourceModel>>(webResponse.Body);
                        // A null body triggers Helpers.GetErrorMessage instead of this branch.
                        if (!(myResponseObject == null))
                        {
                            if (myResponseObject.Capacity > 0)
                                grdResult.DataSource = Helpers.ConvertToDataTable(myResponseObject, "UsersAndGroups");
                        }
                    }
                    else
                        MessageBox.Show(Helpers.GetErrorMessage(webResponse), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
                else
                {
                    MessageBox.Show(g_strYouMustProvideAValidToken, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }
            }
            catch (Exception ex)
            {
                // Parse, deserialization and request failures all end here as a warning box.
                MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
