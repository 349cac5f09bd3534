/*
 * Handles the Execute button and the two result grids. Execute checks for a token and a record
 * guid, then sends the object id, record guid and field group id to
 * "PropertyCard/GroupsAndFieldsSettings?". It shows the reply as indented JSON and binds the
 * deserialized list to grvObjects. Clicking an object row shows that row's column 18 in
 * grvProperties. A mouse-down on a cell of either grid stores text in m_strSelectedCell, which the
 * context menu copies to the clipboard.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using System.Data;
using System.Windows.Forms;
using AsyncMethods;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{

    public partial class ctrPropertyCardStructureSettings : System.Windows.Forms.UserControl
    {
        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Results are cleared first, so a rejected or failed run leaves no stale JSON or grid
            // columns.
            txtJSON.Text = "";
            grvObjects.Columns.Clear();
            grvProperties.Columns.Clear();
            try
            {
                string accessToken = Helpers.UToken;
                if (!string.IsNullOrEmpty(accessToken))
                {
                    if (!ReferenceEquals(txtRecordGuid.Text, null) && txtRecordGuid.Text != "")
                    {

                        // Type arguments follow the value order of object id, record guid and
                        // field group id. Both numbers come from NumericUpDown controls limited to
                        // 1 through 1000000.
                        var parameters = new WebRequestParams<decimal, string, decimal>(numObjectId.Value, txtRecordGuid.Text, numFieldGroupId.Value);

                        var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/GroupsAndFieldsSettings?", "");
                        if (!ReferenceEquals(response.Body, null) && response.Body != "")
                        {
                            // A malformed body throws here and lands in the catch block, so the
                            // grid is not touched.
                            txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);

                            var myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);
                            if (myResponseObject != null)
                            {
                                // An empty list leaves grvObjects unbound, showing an empty grid.
                                if (myResponseObject.Any())
                                    grvObjects.DataSource = Helpers.ConvertToDataTable(myResponseObject);
                            }
                        }
                        else
                        {
                            MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                            return;
                        }
                    }
                    else
                    {
                        MessageBox.Show("RecordGuid is required", modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        return;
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


        private void grvObjects_Click(object sender, EventArgs e)
        {
            grvProperties.Columns.Clear();

            if (grvObjects.SelectedRows.Count > 0)
            {
                var r = grvObjects.SelectedRows[0];

                if (r != null)
                {
                    // Index 18 is the nineteenth column of the DataTable built from the model
                    // list, so it depends on that table's column order.
                    object propertyObject = (r.DataBoundItem as DataRowView).Row.ItemArray[18];

                    // An empty table is bound first, which drops the previous row's binding before
                    // the new value is assigned.
                    grvProperties.DataSource = new DataTable();
                    grvProperties.DataSource = propertyObject;
                }
            }
        }
        private void ctrGroupsAndFieldsSettings_Load(object sender, EventArgs e)
        {
            // Removing before adding keeps one subscription even if Load runs again, because the
            // designer already attached this handler to grvObjects.
            grvObjects.CellMouseDown -= grvObjects_CellMouseDown;
            grvObjects.CellMouseDown += grvObjects_CellMouseDown;

            grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
            grvProperties.CellMouseDown += grvObjects_CellMouseDown;
        }

        private void grvObjects_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // An empty stored value leaves the clipboard unchanged.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
