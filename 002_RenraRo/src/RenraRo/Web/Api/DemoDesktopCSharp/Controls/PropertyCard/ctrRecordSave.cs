/*
 * Loads the field list of a property card for an object and record, lets the user fill in values
 * and pick a thumbnail file, then sends a create-record request. Get Fields runs LoadFields, which
 * calls the groups-and-fields endpoint, flattens every group's properties into a DataTable with an
 * added "Values" column and binds it to grdResult. Execute reads the grid rows back, keeps those
 * with a non-blank Values cell, and posts them with both ids and the thumbnail bytes. The grid is
 * the state shared by the two steps: before Get Fields it has no rows, so Execute sends an empty
 * field list.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Net.Http;
using System.Web.UI.HtmlControls;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;



namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
    public partial class ctrRecordSave : System.Windows.Forms.UserControl
    {
        /// <summary>
        /// One entry of the request's fields list: key takes a row's system_name cell and value
        /// takes its Values cell.
        /// </summary>
        public class PropertyCardFieldsParameters
        {
            public string key { get; set; }
            public string value { get; set; }

        }

    public ctrRecordSave()
        {
            InitializeComponent();
        }

        #region " OTHERS EVENTS "
        /// <summary>
        /// Shared helper instance that supplies the token, the HTTP calls, the DataTable conversion
        /// and the cell-copy logic for this control.
        /// </summary>
        Helpers Helpers = new Helpers();
        #endregion

        #region Default events
        /// <summary>
        /// The button stays disabled from here until the finally block, so it cannot be clicked
        /// again while the awaited request is pending.
        /// </summary>
        private async void btnExecute_Click(object sender, System.EventArgs e)
        {
            txtJSON.Text = "";

            try
            {
                btnExecute.Enabled = false;

                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    List<PropertyCardFieldsParameters> dic = new List<PropertyCardFieldsParameters>();
                    foreach (DataGridViewRow row in grdResult.Rows)
                    {
                        // Rows the user left empty hold DBNull in the added Values column, and its
                        // ToString gives "", so those rows are skipped and left out of the
                        // request.
                        if (!string.IsNullOrWhiteSpace(row.Cells["Values"].Value.ToString())) {
                            dic.Add(new PropertyCardFieldsParameters() {key = row.Cells["system_name"].Value.ToString() , value = row.Cells["Values"].Value.ToString() });
                        }
                        
                    }

                       // The ids are decimals taken from the NumericUpDown controls, which the
                       // designer limits to 1 through 1,000,000.
                       var parameters = new
                        {
                            object_id = numObjectId.Value,
                            record_id = numRecordId.Value,
                            thumbnail = FileExtensions.ToFileBytes(tblThumbnail.Text),
                            fields = dic 
                       }; 
                       
                    
                    // The result is read from ResultInsert here, while LoadFields passes false and
                    // reads Body instead.
                    var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/CreateRecord", "", true);

                    if (response.ResultInsert != null)
                    {
                        var responseContent = response.ResultInsert.Content;
                        string responseString = await responseContent.ReadAsStringAsync();

                        if (!string.IsNullOrEmpty(responseString))
                        {
                            // Pretty-prints the reply for the JSON tab; a reply that is not JSON
                            // makes Parse throw, and the catch shows that message.
                            txtJSON.Text = JToken.Parse(responseString).ToString(Newtonsoft.Json.Formatting.Indented);

                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // The Information icon is used only when Success equals true; any
                                // other value gets the Error icon.
                                MessageBox.Show(responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success == true ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        }
                    }
                    else
                    {
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    }
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                btnExecute.Enabled = true;
            }
        }

        /// <summary>
        /// Removing the handler before adding it keeps it attached once even if Load fires again,
        /// so a single mouse-down never runs the copy logic twice.
        /// </summary>
        private void ctrRecordInfo_Load(object sender, System.EventArgs e)
        {
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }
        #endregion

        // ------------------------------------------------------APIs CALLS AND OTHERS FUNCTIONS----------------------------------------------------------

        
        private async void LoadFields()
        {
            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    var parameters = new
                    {

                        object_id = numObjectId.Value,
                        group_id = -1,
                        record_id = numRecordId.Value

                    };
                    var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/GroupsAndFieldsSettings?", "", false);

                    if ((response.Body != null) && (response.Body != ""))
                    {
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                        List<GroupsAndFieldsResourceModel> myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);

                        // Merges the properties of all groups into one flat list, so the grid
                        // shows fields without their grouping.
                        var lst = myResponseObject.SelectMany(x => x.properties).ToList();

                        if (lst != null)
                        {
                            if (lst.Any())
                            {
                                // Rows whose system_name is exactly "" are dropped, because
                                // Execute uses system_name as the key of each field it sends.
                                DataTable dt =  Helpers.ConvertToDataTable<PropertyFieldResourcesModel>(lst.Where(x => x.system_name != "").ToList(), "");

                                // Add a new column with empty values
                                dt.Columns.Add("Values", typeof(string));
                              

                                // Rebinding replaces any earlier rows, so values typed before a
                                // second Get Fields are lost.
                                grdResult.DataSource = dt;
                                // This makes the grid editable as a whole; the loop below then
                                // locks every visible column except Values.
                                grdResult.ReadOnly = false;

                                foreach (DataGridViewColumn dc in grdResult.Columns)
                                {
                                    // Hides every column first, so that only the six columns named
                                    // below end up visible.
                                    dc.Visible = false;
                                }

                                // Set default values
                                foreach (DataGridViewRow row in grdResult.Rows)
                                {
                                    // Prefills Values from default_value; a DBNull default gives
                                    // "" and is not copied, so the cell stays empty and Execute
                                    // skips that row.
                                    if (!string.IsNullOrWhiteSpace(row.Cells["default_value"].Value.ToString()))
                                    {
                                        row.Cells["Values"].Value = row.Cells["default_value"].Value;
                                    }
                                }

                                // Set up the DataGridView
                                foreach (DataGridViewColumn dc in grdResult.Columns)
                                {
                                    // These settings do not depend on dc, so each pass of the loop
                                    // repeats the same work. If the data table lacks any of these
                                    // column names, the indexer throws and the catch below shows
                                    // the error.
                                    grdResult.Columns["Values"].ReadOnly = false;
                                    grdResult.Columns["Values"].Visible = true;

                                    grdResult.Columns["type_id"].ReadOnly = true;
                                    grdResult.Columns["type_id"].Visible = true;

                                    grdResult.Columns["display_name"].ReadOnly = true;
                                    grdResult.Columns["display_name"].Visible = true;

                                    grdResult.Columns["system_name"].ReadOnly = true;
                                    grdResult.Columns["system_name"].Visible = true;

                                    grdResult.Columns["is_system"].ReadOnly = true;
                                    grdResult.Columns["is_system"].Visible = true;

                                    grdResult.Columns["required"].ReadOnly = true;
                                    grdResult.Columns["required"].Visible = true;
                                }
                            }

                        }
                    }
                    else
                    {
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        return;
                    }
                }
                else
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
       
        /// <summary>
        /// Holds the text captured on the last mouse-down on a grid cell; an empty string means the
        /// context menu has nothing to copy.
        /// </summary>
        private string m_strSelectedCell = "";
        private void grdResult_CellMouseDown(object sender, System.Windows.Forms.DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }
        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
        private async void BtnGetFields_Click(object sender, EventArgs e)
        {
           // LoadFields is not awaited, so this handler returns at once; LoadFields shows its own
           // errors.
           LoadFields();
        }

        private void grdResult_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
           
        }

        private void btnBrowseThumbnail_Click(object sender, EventArgs e)
        {
            // CheckFileExists and CheckPathExists mean the dialog only returns paths that exist
            // when the user picks OK.
            OpenFileDialog f = new OpenFileDialog
            {
                InitialDirectory = @"C:\",
                Title = "Select an Image File",
                Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
                CheckFileExists = true,
                CheckPathExists = true,
                RestoreDirectory = true,
                ReadOnlyChecked = true,
                ShowReadOnly = true
            };

            if (f.ShowDialog() == DialogResult.OK)
            {
                // The path is stored only on OK, so cancelling keeps the earlier path; Execute
                // turns it into bytes when it sends the request.
                tblThumbnail.Text = f.FileName;
            }
        }


    }
}
