/*
 * Sends a request to the Objects/Objects endpoint and shows the reply as indented JSON and as a
 * grid bound to a DataTable built from ItemsModelObject items. The Execute click handler runs the
 * whole request inside one try block, so any exception, including one raised after the await, ends
 * in a warning box. A grid mouse-down stores a value in m_strSelectedCell, and the context-menu
 * click copies it to the clipboard, so the two handlers must run in that order.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjects : UserControl
    {
        private readonly Helpers Helpers = new Helpers();
        /// <summary>
        /// Empty means no value has been picked yet. The menu click checks for this before copying.
        /// </summary>
        private string m_strSelectedCell = "";

        public ctrObjects()
        {
            InitializeComponent();
        }

        //Objects
        private async void btnExecute_Click(object sender, EventArgs e)
        {
            txtJSON.Clear();
            // Previous output is removed before the request starts.
            grdResult.Columns.Clear();

            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    var response = await Helpers.GetResponse<object>(null, "Objects/Objects?", "", false);
                    // A null body counts as failure. Helpers.GetErrorMessage builds the text shown
                    // in an information box.
                    if (response.Body != null)
                    {
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);

                        var myResponseObject = Newtonsoft.Json.JsonConvert
                            .DeserializeObject<List<ItemsModelObject>>(response.Body);
                        if (myResponseObject is object)
                        {
                            // The grid is bound only when deserialization gives a non-null list
                            // with capacity above zero. Otherwise the JSON view is the only
                            // output.
                            if (myResponseObject.Capacity > 0)
                            {
                                grdResult.DataSource = Helpers.ConvertToDataTable(myResponseObject, "Objects");
                            }
                        }
                    }
                    else
                    {
                        MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        // -------------------
        // User Controls
        // -------------------

        private void ctrObjects_Load(object sender, EventArgs e)
        {
            // Unsubscribing first prevents a second subscription next to the one the designer
            // already added.
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // An empty or null value would make Clipboard.SetText throw, so those values are
            // skipped.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
            {
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
            }
        }
    }
}
