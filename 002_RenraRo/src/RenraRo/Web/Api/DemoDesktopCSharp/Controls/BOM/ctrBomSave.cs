/*
 * Fetches bill-of-material records from the API, shows them as indented JSON and in two linked
 * grids, and sends edited properties back. btnExecute_Click sends the numeric and text inputs to
 * "BOM/Records?" and binds the returned list to grvObjects. Clicking a row in grvObjects loads
 * that row's nested property list into grvProperties. btnSave_Click reads every grvProperties row
 * and adds the selected grvObjects row's config_instance_id, then posts to "BOM/SaveBomChanges",
 * so Execute and a row selection must come first. Right-clicks in either grid store a cell's text
 * in m_strSelectedCell for the context menu to copy.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using static AsyncMethods.WebRequest;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrBomSave
    {
        public ctrBomSave()
        {
            // Creates the child controls and attaches the Load, click and mouse handlers, so it
            // must run before any handler can fire.
            InitializeComponent();
        }

        /// <summary>
        /// The field has the same name as its type, so inside this class "Helpers" refers to this
        /// instance.
        /// </summary>
        private readonly Helpers Helpers = new Helpers();

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Clearing both grids' columns first keeps columns from an earlier result out of the
            // new binding.
            txtJSON.Clear();
            grvObjects.Columns.Clear();
            grvProperties.Columns.Clear();
            btnExecute.Enabled = false;
            grvObjects.SuspendLayout();
            // Layout is suspended on both grids here and resumed in the finally block, so every
            // exit path resumes it.
            grvProperties.SuspendLayout();
            // Set default value
            if (string.IsNullOrEmpty(cmbGetLatest.Text))
                cmbGetLatest.Text = Boolean.FalseString;
            // Validating if the user has a Token
            try
            {
                string token = Helpers.UToken;
                // Check if the user has already a valid tken before sending the request
                if (!string.IsNullOrEmpty(token))
                {
                    // bool.Parse throws on anything but "True" or "False" (case-insensitive), so
                    // an empty combo text is replaced with False above. The other numbers go out
                    // as decimal values from the spinners.
                    var parameters = new
                    {
                        configInstanceId = numConfigId.Value,
                        objectTypeId = numObjectId.Value,
                        recordId = numRecordId.Value,
                        versionIndex = numVersionIndex.Value,
                        getLatest = bool.Parse(cmbGetLatest.Text),
                        level = numLevel.Value,
                        viewConfigId = numViewConfigId.Value,
                        viewName = txtViewName.Text
                    };
                    Response response = await Helpers.GetResponse<object>(parameters, "BOM/Records?", "Get", false);
                    // An empty or whitespace-only body is reported through GetErrorMessage instead
                    // of being parsed.
                    if (!string.IsNullOrEmpty(response.Body) && !string.IsNullOrWhiteSpace(response.Body))
                    {
                        try
                        {
                            // The JSON text is set before deserializing, so it stays visible even
                            // if the list conversion below throws; invalid JSON throws here and
                            // reaches the inner catch.
                            txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                            // Deserialization into a list expects a JSON array; a single object
                            // throws and is reported by the inner catch.
                            var billOfMaterials = JsonConvert.DeserializeObject<List<BillOfMaterialResourcesModel>>(response.Body);
                            // A body of literal null deserializes to null, which leaves grvObjects
                            // unbound.
                            if (billOfMaterials is object)
                                grvObjects.DataSource = Helpers.ConvertToDataTable(billOfMaterials, "");
                        }
                        catch (Exception)
                        {
                            MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                    }
                    else
                        MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            catch (Exception ex)
            {
                // Catches failures outside the parsing block, such as the token lookup or the
                // request itself.
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                // Runs on every path, including a failed request, so the button is never left
                // disabled.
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
                // With no selected row the method returns early; the finally block still resumes
                // layout.
                var cellr = grvObjects.SelectedRows;
                var selected = new DataGridViewRow();
                if (cellr.Count > 0)
                    selected = cellr[0];
                else
                    return;
                if (grvObjects.RowCount > 0)
                {
                    if (selected is object)
                    {
                        // Takes column index 12 of the bound DataRow and uses it directly as the
                        // properties grid's data source. If the bound item is not a DataRowView,
                        // or the row has fewer than 13 columns, the exception is caught below and
                        // the grid is cleared.
                        object listItem = (selected.DataBoundItem as DataRowView).Row.ItemArray[12];
                        grvProperties.DataSource = listItem;
                    }
                }
            }
            catch (Exception ex)
            {
                grvProperties.Columns.Clear();
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            finally
            {
                grvProperties.ResumeLayout();
            }
        }

        /// <summary>
        /// Fills the Get Latest combo with True and False and selects True, the first item.
        /// </summary>
        private void ctrRecords_Load(object sender, EventArgs e)
        {
            // Set the False and True for GetLatest option
            var combo = cmbGetLatest.Items;
            combo.Clear();
            combo.Add(bool.TrueString);
            combo.Add(bool.FalseString);
            cmbGetLatest.SelectedIndex = 0;
            // Add event for right click
            grvObjects.CellMouseDown -= grvObjects_CellMouseDown;
            grvObjects.CellMouseDown += grvObjects_CellMouseDown;
            grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
            grvProperties.CellMouseDown += grvObjects_CellMouseDown;
        }

        /// <summary>
        /// Text of the last cell right-clicked in either grid; empty means there is nothing to
        /// copy.
        /// </summary>
        private string m_strSelectedCell = "";

        private void grvObjects_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on an empty string, so the copy is skipped when nothing was
            // captured.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }

        private async void btnSave_Click(object sender, EventArgs e)
        {
            try
            {
                string token = Helpers.UToken;
                // Check if the user has already a valid tken before sending the request
                if (!string.IsNullOrEmpty(token))
                {
                    List<BatchEditData> lst = new List<BatchEditData>();
                    List<BatchEditObjectsData> lstCustomProp = new List<BatchEditObjectsData>();
                    // Each property row must have the columns value, Id, system_name, TypeId,
                    // AllowMultipleItems, IsReference, IsMapped and Required; a missing column
                    // throws and reaches the outer catch. A null value is sent as an empty string;
                    // null numbers and flags convert to 0 and false.
                    foreach (DataGridViewRow row in grvProperties.Rows)
                    {
                        string value = "";
                        if (row.Cells["value"].Value != null)
                            value = row.Cells["value"].Value.ToString();
                        lstCustomProp.Add(new BatchEditObjectsData
                        {
                            Id = Convert.ToInt64(row.Cells["Id"].Value),
                            Name = row.Cells["system_name"].Value.ToString(),
                            Value = value,
                            TypeId = Convert.ToInt32(row.Cells["TypeId"].Value),
                            AllowMultipleItems = Convert.ToBoolean(row.Cells["AllowMultipleItems"].Value),
                            IsReference = Convert.ToBoolean(row.Cells["IsReference"].Value),
                            IsMapped = Convert.ToBoolean(row.Cells["IsMapped"].Value),
                            Required = Convert.ToBoolean(row.Cells["Required"].Value)
                        });
                    }
                    // The property list is built before this check, so with no selected object row
                    // the method returns silently and nothing is sent.
                    var cellr = grvObjects.SelectedRows;
                    var selected = new DataGridViewRow();
                    if (cellr.Count > 0)
                        selected = cellr[0];
                    else
                        return;
                    object key_id = selected.Cells["config_instance_id"].Value;
                    // Exactly one batch entry is sent: the selected row's config_instance_id as
                    // text, carrying every property row collected above.
                    lst.Add(new BatchEditData { Name = "configInstanceId", Value =key_id.ToString(), CustomProperties  = lstCustomProp});
                    var parameters = new
                    {
                        configInstanceId = numConfigId.Value,
                        objectTypeId = numObjectId.Value,
                        recordId = numRecordId.Value,
                        versionIndex = numVersionIndex.Text,
                        batchEditData = lst,
                        viewName = txtViewName.Text
                    };
                    Response response = await Helpers.GetResponse<object>(parameters, "BOM/SaveBomChanges", "", true);
                    // The save result is read from ResultInsert; when it is null, a generic error
                    // message is shown.
                    if (response.ResultInsert is object)
                    {
                        System.Net.Http.HttpContent responseContent = response.ResultInsert.Content;
                        string responseString = await responseContent.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            txtJSON.Text = JToken.Parse(responseString).ToString(Formatting.Indented);
                            var responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData is object)
                            {
                                // The icon follows the server's Success flag: Information when
                                // true, Error when false.
                                MessageBox.Show(responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                    }
                    else
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
