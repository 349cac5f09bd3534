/*
 * Fetches all object field groups for the object id typed into the control, and shows the reply as
 * indented JSON and as a grid with one row per group. An Execute click reads the token from the
 * Helpers instance, awaits the request, and fills txtJSON and grdResult. Presses on grid cells
 * store a string in m_strSelectedCell, which the context menu click then copies.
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
    public partial class ctrObjectFieldGroupsByObjectId
    {
        private Helpers Helpers = new Helpers();
        private string m_strSelectedCell = "";

        public ctrObjectFieldGroupsByObjectId()
        {
            InitializeComponent();
        }

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            txtJSON.Clear();
            // Cleared up front so that an error or a missing token shows no leftover results from
            // the previous run.
            grdResult.Columns.Clear();
            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    var parameters = new
                    {
                        objectId = numObjectId.Value
                    };

                    // The await resumes on the UI thread, so the controls can be set directly
                    // afterwards, and exceptions thrown after it still land in the catch below.
                    AsyncMethods.WebRequest.Response response = await Helpers.GetResponse<object>(parameters,
                                                                                         "Objects/ObjectFieldGroupsByObjectId?");
                    if (response.Body != null)
                    {
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                        // The body must be a JSON array; an object body makes this throw, and a
                        // JSON null gives null, which skips the binding.
                        var myResponseObject = JsonConvert.DeserializeObject<List<GroupObject>>(response.Body);
                        if (myResponseObject != null)
                            grdResult.DataSource = Helpers.ConvertToDataTable(myResponseObject);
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

        private void ctrObjectFieldGroupsByObjectId_Load(object sender, EventArgs e)
        {
            // The designer code already adds this handler, so it is removed first to keep a single
            // subscription.
            this.grdResult.CellMouseDown -= new DataGridViewCellMouseEventHandler(this.grdResult_CellMouseDown);

            this.grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(this.grdResult_CellMouseDown);
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on an empty string, so nothing is copied until a cell press
            // has stored a value.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
