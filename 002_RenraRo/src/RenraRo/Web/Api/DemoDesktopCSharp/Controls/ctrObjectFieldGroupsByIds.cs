/*
 * Fetches one object field group from the web API for the object id and group object id typed into
 * the control, and shows the reply as indented JSON and as a one-row grid. An Execute click reads
 * the token from the Helpers instance, awaits the request, and then fills txtJSON and grdResult. A
 * mouse down on a grid cell stores a string in m_strSelectedCell, and the context menu click later
 * puts that string on the clipboard.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectFieldGroupsByIds
    {
        private Helpers Helpers = new Helpers();
        /// <summary>
        /// Starts empty so that a menu click before any cell press copies nothing.
        /// </summary>
        private string m_strSelectedCell = "";

        public ctrObjectFieldGroupsByIds()
        {
            InitializeComponent();
        }

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Old results are cleared first so that a failed or rejected request leaves no stale
            // rows or text behind.
            txtJSON.Clear();
            grdResult.Columns.Clear();
            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    // Both values are decimals, which the designer keeps between 1 and 1000000.
                    var parameters = new
                    {
                        objectId = numObjectId.Value,
                        groupObjectId = numGroupObjectId.Value
                    };

                    AsyncMethods.WebRequest.Response response = await Helpers.GetResponse<object>(parameters,
                                                                                                   "Objects/ObjectFieldGroupByIds?");
                    if (response.Body != null)
                    {
                        // JToken.Parse throws on a body that is not JSON, and the catch below
                        // turns that into a message box before any grid binding happens.
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                        
                        GroupObject objectGroup = JsonConvert.DeserializeObject<GroupObject>(response.Body);

                        if (objectGroup != null)
                        { 
                            // The single group is wrapped in a list so it binds as a one-row
                            // table; a body of JSON null deserializes to null and leaves the grid
                            // empty.
                            var myObjectExportList = new List<GroupObject>() { objectGroup };
                            grdResult.DataSource = Helpers.ConvertToDataTable(myObjectExportList,
                                                                              "ObjectFieldGroupByIds?");
                        }
                    }
                    else
                        MessageBox.Show(Helpers.GetErrorMessage(response),
                                        modGeneral.g_ApplicationTile,
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Asterisk);
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken,
                                    modGeneral.g_ApplicationTile,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        private void ctrObjectFieldGroupsByIds_Load(object sender, EventArgs e)
        {
            // InitializeComponent already subscribes this handler, so removing it before adding it
            // keeps a single subscription; without the removal, each mouse down would run it
            // twice.
            this.grdResult.CellMouseDown -= new DataGridViewCellMouseEventHandler(this.grdResult_CellMouseDown);

            this.grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(this.grdResult_CellMouseDown);
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on an empty string, hence the check.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
