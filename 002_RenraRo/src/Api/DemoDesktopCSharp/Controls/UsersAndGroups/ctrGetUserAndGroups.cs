/*
 * Fetches all users and groups from the web API when Execute is clicked. The reply is shown twice:
 * as indented JSON in the JSON tab, and as a table in the grid after it is deserialized into
 * UsersAndGroupsResourceModel records. The shared Helpers instance supplies the token, the
 * request, the table conversion and the error text. Once ctrModules_Load attaches the handler, a
 * mouse press on a grid cell stores what Helpers.GetCopyCellGrid returns, and the context menu
 * click copies that text.
 */
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.ViewModel.UsersAndGroups;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using static RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;

namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrGetUserAndGroups
    {
        public ctrGetUserAndGroups()
        {
            InitializeComponent();
        }

        private Helpers Helpers = new Helpers();

        /// <summary>
        /// Starts empty, so the copy handlers do nothing until a cell press has stored text.
        /// </summary>
        private string m_strSelectedCell = "";

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Both views are cleared first, so a rejected or failed call leaves no results from an
            // earlier run.
            txtJSON.Clear();
            grdResult.Columns.Clear();

            try
            {
                string Token = Helpers.UToken;

                // A null or empty token skips the request entirely and shows the token message
                // instead.
                if (!string.IsNullOrEmpty(Token))
                {
                    // --> Call Web Request
                    var webResponse = await Helpers.GetResponse<object>(null, "UsersAndGroups/GetUsersAndGroups?", "", false);

                    // --> check response
                    if (webResponse.Body != null)
                    {
                        // Beautify JSON text
                        txtJSON.Text = JToken.Parse(webResponse.Body).ToString(Formatting.Indented);
                        // --> Deserialize your object
                        List<UsersAndGroupsResourceModel> myResponseObject = JsonConvert.DeserializeObject<List<UsersAndGroupsResourceModel>>(webResponse.Body);
                        // Only a non-null list with a positive Capacity is bound, so the grid
                        // otherwise keeps no columns after the earlier Clear.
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
                // This catches request, JToken.Parse and deserialization errors alike. If parsing
                // succeeds but deserialization throws, txtJSON keeps the formatted text while the
                // grid stays empty.
                MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void ctrModules_Load(object sender, EventArgs e)
        {
            // Removing the handler before adding it keeps a single subscription even if Load runs
            // more than once.
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }

        private void ContextMenuStrip1_Click_1(object sender, EventArgs e)
        {
            // The designer attaches this handler to ContextMenuStrip1.Click. When no cell text is
            // stored, the clipboard is left unchanged.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
