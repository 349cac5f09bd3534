/*
 * Sends the parameter inputs to the BOM records endpoint with the stored token and shows the reply
 * two ways: as indented JSON in the text box, and as a list of BillOfMaterialResourcesModel turned
 * into a table in the objects grid. Clicking a row of the objects grid loads that row's thirteenth
 * column into the properties grid. A mouse-down on a cell of either grid stores a value through
 * Helpers.GetCopyCellGrid, and the context menu copies that stored value to the clipboard.
 */
using AsyncMethods;
using Newtonsoft.Json;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrRecords
    {
        private readonly Helpers Helpers = new Helpers();
        /// <summary>
        /// Holds the value captured by the last cell mouse-down. While it is empty, the menu click
        /// copies nothing.
        /// </summary>
        private string m_strSelectedCell = "";
        public ctrRecords()
        {
            InitializeComponent();
        }

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Old results are cleared first, so a failed call leaves the panels empty rather than
            // showing stale data.
            txtJSON.Clear();
            grvObjects.Columns.Clear();
            grvProperties.Columns.Clear();

            // Disabled while the request is awaited so a second click cannot start an overlapping
            // call; the finally block turns it back on.
            btnExecute.Enabled = false;
            grvObjects.SuspendLayout();
            grvProperties.SuspendLayout();

            // bool.Parse below throws on empty text, so an empty selection falls back to "False".
            if (string.IsNullOrEmpty(cmbGetLatest.Text)) cmbGetLatest.Text = "False";

            try
            {
                string token = Helpers.UToken;

                if (!string.IsNullOrEmpty(token))
                {
                    // With the default inputs this sends bomid 1, objectid 1, recordid 1,
                    // versionindex 0, getlatest True (selected in Load), level 2 and
                    // alternateviewconfigid 0.
                    var parameters = new
                    {
                        bomid = numConfigId.Value,
                        objectid = numObjectId.Value,
                        recordid = numRecordId.Value,
                        versionindex = numVersionIndex.Value,
                        getlatest = bool.Parse(cmbGetLatest.Text),
                        level = numLevel.Value,
                        alternateviewconfigid = numViewConfigId.Value,
                        alternateviewconfigname = txtViewName.Text
                    };

                    WebRequest.Response response = await Helpers.GetResponse<object>(parameters, $"BOM/Records?", "Get");

                    // An empty or blank body counts as a failure, and the helper's error text for
                    // the response is shown.
                    if (!string.IsNullOrEmpty(response.Body) && !string.IsNullOrWhiteSpace(response.Body))
                    {
                        try
                        {
                            // If the body is not valid JSON or not a list of models, the inner
                            // catch shows the response's error text rather than the exception
                            // message.
                            txtJSON.Text = (Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented));
                            var billOfMaterials = JsonConvert.DeserializeObject<System.Collections.Generic.List<BillOfMaterialResourcesModel>>(response.Body);
                            if (billOfMaterials != null)
                            {
                                grvObjects.DataSource = Helpers.ConvertToDataTable(billOfMaterials, "");
                            }
                        }
                        catch (Exception )
                        {
                            MessageBox.Show(Helpers.GetErrorMessage(response), RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        }
                    }
                    else MessageBox.Show(Helpers.GetErrorMessage(response), RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
                else
                {
                    MessageBox.Show(RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_strYouMustProvideAValidToken, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            finally
            {
                btnExecute.Enabled = true;
                grvObjects.ResumeLayout();
                grvProperties.ResumeLayout();
            }
        }

        private void grvObjects_Click(object sender, EventArgs e)
        {
            try
            {
                grvProperties.Columns.Clear();
                grvProperties.SuspendLayout();

                System.Windows.Forms.DataGridViewSelectedRowCollection dgvR = grvObjects.SelectedRows;
                DataGridViewRow dr = new DataGridViewRow();

                // With no selected row the method returns early; the finally block still resumes
                // layout.
                if (dgvR.Count > 0) dr = dgvR[0]; else return;

                if (grvObjects.RowCount > 0)
                {
                    if (dr != null)
                    {
                        // Column index 12 of the bound row becomes the properties grid's source. A
                        // row not bound to a DataRowView fails here, and the catch clears the grid
                        // and shows the message.
                        var returnedData = (dr.DataBoundItem as System.Data.DataRowView).Row.ItemArray[12];
                        grvProperties.DataSource = returnedData;
                    }
                }
            }
            catch (Exception ex)
            {
                grvProperties.Columns.Clear();
                MessageBox.Show(ex.Message, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            finally
            {
                grvProperties.ResumeLayout();
            }
        }

        private void ctrRecords_Load(object sender, EventArgs e)
        {
            var cmbItem = cmbGetLatest.Items;
            cmbItem.Clear();
            cmbItem.Add("True");
            cmbItem.Add("False");
            // Index 0 is "True", so getlatest starts as true.
            cmbGetLatest.SelectedIndex = 0; // TRUE

            //MENU COPY
            grvObjects.CellMouseDown -= grvObjects_CellMouseDown;
            // Removing before adding leaves the handler attached exactly once, including the copy
            // the designer already attached.
            grvObjects.CellMouseDown += grvObjects_CellMouseDown;

            grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
            // The properties grid uses the same handler, so cells in both grids can be copied.
            grvProperties.CellMouseDown += grvObjects_CellMouseDown;
        }

        private void grvObjects_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            // The sender tells the helper which grid was clicked.
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(m_strSelectedCell)) Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
