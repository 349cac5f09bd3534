/*
 * A user control that loads the field definitions for a property card and submits filled-in values
 * to create a project. Get Fields calls LoadFields, which fetches group and field settings, merges
 * the properties of every group into one grid, adds an editable Values column seeded from
 * default_value, and shows the raw JSON. Execute turns every grid row with a non-blank value into
 * a key/value pair, adds the ids and the thumbnail bytes, posts them to
 * PropertyCard/CreateProject, and shows the reply as JSON and in a message box. Before Get Fields
 * fills the grid, it has no rows, so Execute sends an empty Fields list. Right-clicking a cell
 * stores its text, and the context menu copies that text to the clipboard.
 */
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Net.Http;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
    public partial class ctrProjectSave : UserControl
    {
        #region Private Fields

        private Helpers Helpers = new Helpers();
        /// <summary>
        /// Text of the cell last captured on mouse-down; it stays empty until a cell is captured,
        /// and the copy menu does nothing while it is empty.
        /// </summary>
        private string m_strSelectedCell = "";

        #endregion Private Fields

        #region Public Methods

        public ctrProjectSave()
        {
            InitializeComponent();
        }

        #endregion Public Methods

        #region Private Methods

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Cleared first so a previous reply is not left on screen if this call fails or
            // returns nothing.
            txtJSON.Text = "";
            try
            {
                var strToken = Helpers.UToken;
                if (!String.IsNullOrEmpty(strToken))
                {
                    List<PropertyCardFieldsParameters> dic = new List<PropertyCardFieldsParameters>();
                    // A cell the user never filled holds DBNull from the DataTable, whose ToString
                    // is empty, so that row is skipped rather than sent as an empty value.
                    foreach (DataGridViewRow row in grdResult.Rows)
                    {
                        if (!String.IsNullOrWhiteSpace(row.Cells["Values"].Value.ToString()))
                        {
                            dic.Add(new PropertyCardFieldsParameters { key = row.Cells["system_name"].Value.ToString(), value = row.Cells["Values"].Value.ToString() });
                        }
                    }
                    // Object and record ids range from 1 to 1000000, while the template box allows
                    // -1, which is also its default; all three are sent as decimals.
                    var parameters = new { ObjectId = numObjectId.Value, DataId = numRecordId.Value, Thumbnail = FileExtensions.ToFileBytes(tblThumbnail.Text), Fields = dic, m_TemplateId = numTemplateId.Value };

                    // Success is judged only by ResultInsert; a null there is reported as a
                    // generic error.
                    var response = await Helpers.GetResponse<object>(parameters, $"PropertyCard/CreateProject", "", true);
                    if (response.ResultInsert != null)
                    {
                        HttpContent responseContent = response.ResultInsert.Content;
                        string responseString = await responseContent.ReadAsStringAsync();
                        if (!String.IsNullOrEmpty(responseString))
                        {
                            // JToken.Parse throws on a reply that is not JSON, which lands in the
                            // catch below.
                            txtJSON.Text = JToken.Parse(responseString).ToString(Formatting.Indented);
                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // The Success flag picks the icon: Information on success, Stop
                                // otherwise.
                                MessageBox.Show(responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Stop);
                            }
                        }
                        else
                            MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    }
                    else
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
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
        }

        /// <summary>
        /// Detaching before attaching keeps the handler attached exactly once, even if Load runs
        /// more than once.
        /// </summary>
        private void ctrRecordInfo_Load(object sender, EventArgs e)
        {
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }

        /// <summary>
        /// Fetches the group and field settings for the object and rebuilds the grid with an
        /// editable Values column. Any exception is shown in a message box, and a failure leaves the
        /// grid unchanged.
        /// </summary>
        private async void LoadFields()
        {
            try
            {
                var strToken = Helpers.UToken;
                if (!String.IsNullOrEmpty(strToken))
                {
                    // The record box is sent here as GroupFieldId but as DataId in Execute, so
                    // both calls use the same number under different names.
                    var parameters = new { ObjectId = numObjectId.Value, GroupId = -1, GroupFieldId = numRecordId.Value };
                    var response = await Helpers.GetResponse<object>(parameters, $"PropertyCard/GroupsAndFieldsSettings?", "", false);
                    // An empty body is reported, and the method returns with the grid left as it
                    // was.
                    if (response.Body != null && response.Body != "")
                    {
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                        var myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);
                        // Properties from all groups are merged into one flat list, so a field
                        // appears once for each group that lists it.
                        var lst = myResponseObject.SelectMany(x => x.properties).ToList();
                        if (lst != null)
                        {
                            if (lst.Any())
                            {
                                // Rows with an empty system_name are dropped because that name
                                // becomes the key sent by Execute.
                                var dt = Helpers.ConvertToDataTable(lst.Where(x => x.system_name != "").ToList());
                                dt.Columns.Add("Values", typeof(string));
                                grdResult.DataSource = dt;
                                // The grid starts read-only from the designer; it is opened here,
                                // and the column settings below lock every shown column except
                                // Values.
                                grdResult.ReadOnly = false;
                                foreach (DataGridViewColumn dc in grdResult.Columns)
                                {
                                    // Every column is hidden first, so only the columns named in
                                    // the loop below end up visible.
                                    dc.Visible = false;
                                }
                                foreach (DataGridViewRow row in grdResult.Rows)
                                {
                                    if (!String.IsNullOrWhiteSpace(row.Cells["default_value"].Value.ToString()))
                                    {
                                        // Seeding from the defaults means a default such as "0" is
                                        // sent by Execute unless the user clears it.
                                        row.Cells["Values"].Value = row.Cells["default_value"].Value;
                                    }
                                }
                                // These column names must match the properties that
                                // ConvertToDataTable produces, or the indexer throws and the catch
                                // shows it.
                                foreach (DataGridViewColumn dc in grdResult.Columns)
                                {
                                    // Values is the only editable column; the other five are shown
                                    // as read-only reference data.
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

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            // The menu is handed to the helper along with the click, and its result is kept until
            // the next mouse-down.
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on an empty string, hence the check.
            if (!String.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }

        private async void BtnGetFields_Click(object sender, EventArgs e)
        {
            // LoadFields is not awaited, so this handler returns at its first await; errors are
            // handled inside LoadFields.
            LoadFields();
        }

        /// <summary>
        /// Left empty; whether a cell can be edited is governed by the ReadOnly settings applied in
        /// LoadFields.
        /// </summary>
        private void grdResult_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
        }

        private void btnBrowseThumbnail_Click(object sender, EventArgs e)
        {
            OpenFileDialog f = new OpenFileDialog();
            f.InitialDirectory = "C:\\";
            f.Title = "Select an Image File";
            f.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*";
            f.CheckFileExists = true;
            f.CheckPathExists = true;
            f.RestoreDirectory = true;
            f.ReadOnlyChecked = true;
            f.ShowReadOnly = true;

            // Cancelling the dialog keeps the previous path.
            if (f.ShowDialog() == DialogResult.OK)
            {
                // Only the path is stored; the file is read when Execute calls ToFileBytes.
                tblThumbnail.Text = f.FileName;
            }
        }

        #endregion Private Methods

        /// <summary>
        /// One submitted field: key is the field's system_name and value is the text from the
        /// Values column.
        /// </summary>
        public class PropertyCardFieldsParameters
        {
            #region Public Properties

            public string key { get; set; }

            public string value { get; set; }

            #endregion Public Properties
        }
    }
}
