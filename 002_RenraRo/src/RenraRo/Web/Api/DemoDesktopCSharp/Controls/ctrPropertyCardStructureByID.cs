/*
 * Sends four numeric IDs to a property-card web API route and shows the response two ways: as
 * indented JSON text and as a grid built from the deserialized list. Execute clears both views,
 * checks for a token, calls the instance Helpers.GetResponse with a tuple of the inputs, and fills
 * the views from the response body. Clicking a row in the objects grid rebinds the properties grid
 * to one column of that row. A mouse-down on either grid stores a cell string, which a click on
 * the context menu then copies to the clipboard.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

// Web API Data
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using System.Net.Http.Headers;
using System.Net.Http;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static AsyncMethods.WebRequest;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrPropertyCardStructureByID : UserControl
    {
        public ctrPropertyCardStructureByID()
        {
            InitializeComponent();
        }
        Helpers Helpers = new Helpers();

        #region Web API Methods

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Clear previous results
            this.txtJSON.Text = "";
            // Columns are cleared so a failed or empty call never leaves the previous result on
            // screen.
            this.grvObjects.Columns.Clear();
            this.grvProperties.Columns.Clear();

            try
            {
                // The token comes from the static global Helpers type, not from the instance field
                // of the same name declared above.
                string strToken = global::Helpers.UToken;
                if (!string.IsNullOrEmpty(strToken))
                {

                    // Call the method to get resources
                    Tuple<decimal, decimal, decimal, decimal> parameters = new Tuple<decimal, decimal, decimal, decimal>(this.numObjectId.Value, numRecordId.Value, this.numFieldGroupId.Value, this.numTabId.Value);
                    // The tuple order is object, record, field group, then tab ID; each spinner
                    // has a minimum of 1, so no value sent is zero.
                    var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/GroupsAndFieldsById?", "", false);
                    if (response.Body != null && response.Body != "")
                    {
                        // Pretify the Json String
                        this.txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                        // Convert Json Object to model
                        var myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);
                        // An empty list still fills the JSON tab, but Any() keeps the objects grid
                        // unbound.
                        if (myResponseObject != null)
                        {
                            // Add results to the data grid
                            if (myResponseObject.Any()) this.grvObjects.DataSource = global::Helpers.ConvertToDataTable(myResponseObject, "");
                        }
                            
                        
                    }
                    else
                    {
                        // Reached when the body is null or empty.
                        MessageBox.Show(RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_strAnErrorOccurredPleaseTryAgain, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        return;
                    }
                }
                else
                {
                    MessageBox.Show(RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_strYouMustProvideAValidToken, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch(Exception ex)
            {
                // Any failure, including invalid JSON in the body, ends here as a message and
                // leaves the views cleared or partly filled.
                MessageBox.Show(ex.Message, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        #endregion

        private void grvObjects_Click(object sender, EventArgs e)
        {
            grvProperties.Columns.Clear();
            if (grvObjects.SelectedRows.Count > 0)
            {
                 
                // The grid has FullRowSelect and MultiSelect off, so at most one row is selected;
                // a click with no selected row leaves SelectedRows empty and is skipped above.
                DataGridViewRow selectedRow = grvObjects.SelectedRows[0];
                if (selectedRow != null)
                {
                    
                    // The row's position-18 value is read straight from the bound DataRowView, so
                    // it depends on the column order produced by ConvertToDataTable.
                    var drvSelected = (selectedRow.DataBoundItem as DataRowView).Row.ItemArray[18];

                    // The grid is bound to an empty table first and then to the selected value.
                    this.grvProperties.DataSource = new DataTable();
                    this.grvProperties.DataSource = drvSelected;
                }
            }
        }
        private void ctrGroupsAndFieldsById_Load(object sender, EventArgs e)
        {
            // The designer already attaches grvObjects_CellMouseDown to grvObjects, so removing it
            // before adding it keeps exactly one subscription there. The properties grid gets the
            // same handler, so either grid can feed the copy menu.
            grvObjects.CellMouseDown -= grvObjects_CellMouseDown;
            grvObjects.CellMouseDown += grvObjects_CellMouseDown;
            grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
            grvProperties.CellMouseDown += grvObjects_CellMouseDown;
        }

        /// <summary>
        /// This holds the last value from GetCopyCellGrid and is shared by the mouse-down handler
        /// and the menu click.
        /// </summary>
        string m_strSelectedCell = "";
        private void grvObjects_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }
        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // The click is handled on the whole strip, not on its single item, and an empty stored
            // value copies nothing.
            if (!string.IsNullOrEmpty(m_strSelectedCell)) Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }


    }
}
