/*
 * Sends a request to the Objects/Modules endpoint and shows the reply two ways: as indented JSON
 * text, and as a DataTable bound to the grid after the body is deserialized into ItemsModel items.
 * The Execute click handler makes the request and fills both views. Two handlers share
 * m_strSelectedCell: a mouse-down on a grid cell stores a value, and a later context-menu click
 * copies it to the clipboard. The Load handler keeps the grid's mouse-down handler attached once.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrModules : UserControl
    {
        private readonly Helpers Helpers = new Helpers();
        /// <summary>
        /// Holds the value picked by the last CellMouseDown. It stays empty until a mouse-down sets
        /// it, and while it is empty the menu click copies nothing.
        /// </summary>
        private string m_strSelectedCell = "";

        public ctrModules()
        {
            InitializeComponent();
        }

        //Modules
        private async void btnExecute_Click_1(object sender, EventArgs e)
        {
            // The old JSON text and grid columns are cleared before the request, so a failed call
            // does not leave earlier text in the JSON view.
            txtJSON.Clear();
            grdResult.Columns.Clear();

            try
            {
                string token = Helpers.UToken;
                // A null or empty token shows a message box and sends no request.
                if (!string.IsNullOrEmpty(token))
                {
                    var response = await Helpers.GetResponse<object>(null, "Objects/Modules?", "", false);
                    if (response.Body != null)
                    {
                        // JToken.Parse throws on a body that is not valid JSON. The catch below
                        // shows that as a warning before the grid is touched.
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);

                        var myResponseObject = Newtonsoft.Json.JsonConvert
                            .DeserializeObject<List<ItemsModel>>(response.Body);
                        if (myResponseObject is object)
                        {
                            if (myResponseObject.Capacity > 0)
                            {
                                grdResult.DataSource = Helpers.ConvertToDataTable(myResponseObject, "Modules");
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

        private void ctrModules_Load(object sender, EventArgs e)
        {
            // The designer already subscribes this handler. Removing it before adding keeps the
            // count at one rather than two.
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        /// <summary>
        /// Kopiert via ContextMenu die gewählte Zelle in die Zwischenablage
        /// </summary>
        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(m_strSelectedCell))
            {
                // Clipboard.SetText throws on an empty string, so the check above is required.
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
            }
        }
    }
}
