/*
 * A user control that looks up file details for the chosen object and record ids through the
 * PropertyCard/FileInfo endpoint. Helpers.GetResponse does the call. The raw body is shown as
 * indented JSON, and it also becomes a one-row grid when it carries a file name. A mouse-down on a
 * grid cell stores that cell's value through Helpers.GetCopyCellGrid, and clicking the context
 * menu later copies the stored value to the clipboard. The request is sent only when
 * Helpers.UToken is non-empty.
 */
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
    public partial class ctrFileInfo : System.Windows.Forms.UserControl
    {
        public ctrFileInfo()
        {
            InitializeComponent();
        }

        private Helpers Helpers = new Helpers();
        private string m_strSelectedCell = "";

        private async void btnExecute_Click(System.Object sender, System.EventArgs e)
        {

            // Output from the previous run is cleared before the request, so a rejected or failed
            // call does not leave old JSON or grid columns on screen.
            txtJSON.Text = "";
            grdResult.Columns.Clear();
            try
            {

                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {

                    // Both values are decimals that the designer limits to the range 1 to
                    // 1,000,000.
                    var parameters = new
                    {
                        objectid = numObjectId.Value,
                        recordid = numRecordId.Value
                    };

                    var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/FileInfo?", "");

                    if (response.Body != null)
                    {

                        // JToken.Parse throws on a body that is not JSON, and the catch below
                        // shows that as a warning.
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);

                        var fileInfo = Newtonsoft.Json.JsonConvert.DeserializeObject<FileInfoModel>(response.Body);

                        // The grid is filled only when the file name is non-blank; otherwise just
                        // the JSON tab shows the response.
                        if (!string.IsNullOrWhiteSpace(fileInfo.file_name))
                        {
                            // The single object is wrapped in a list so ConvertToDataTable yields
                            // exactly one row.
                            List<FileInfoModel> files = new List<FileInfoModel> { fileInfo };
                            grdResult.DataSource = Helpers.ConvertToDataTable<FileInfoModel>(files, "RecordInfo");
                        }

                    }
                    else
                    {
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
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

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            // Stores the value for ContextMenuStrip1_Click, so the copy uses the cell last
            // pressed.
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ctrFileInfo_Load(object sender, EventArgs e)
        {
            // Removing the handler before adding it keeps exactly one subscription if Load runs
            // more than once.
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;

        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on an empty string, so nothing is copied until a cell value
            // has been captured.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                System.Windows.Forms.Clipboard.SetText(m_strSelectedCell, System.Windows.Forms.TextDataFormat.Text);
        }

    }
}
