/*
 * Sends the task filter entered in this control to the Tasks/TaskRecords endpoint through Helpers,
 * then shows the reply as indented JSON and as a grid. Any exception is caught and shown in a
 * message box, so none escapes the async void click handler. A mouse-down on a cell stores that
 * cell's text in m_strSelectedCell, and a later context-menu click copies it to the clipboard.
 */
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;



namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.Tasks
{
    public partial class ctrTaskRecords : UserControl
    {
        readonly Helpers Helpers = new Helpers();
        /// <summary>
        /// Shared by the two grid handlers: written on cell mouse-down and read on context-menu
        /// click, so it holds the last cell pressed.
        /// </summary>
        string m_strSelectedCell = "";

        public ctrTaskRecords()
        {
            InitializeComponent();
        }

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Clearing both views first means a failed or empty call leaves nothing from the
            // previous run on screen.
            txtJSON.Text = "";
            grdResult.Columns.Clear();

            try
            {
                // Empty text counts as "false". Other text goes to Convert.ToBoolean, so "True"
                // gives true, but typed text like "yes" throws a FormatException that the catch
                // below reports.
                bool showcompleted = Convert.ToBoolean(cmbShowCompleted.Text == "" ? "false" : cmbShowCompleted.Text);
                bool fromsw = Convert.ToBoolean(cmbFromSw.Text == "" ? "false" : cmbFromSw.Text);
                bool onlysw = Convert.ToBoolean(cmbOnlySwItems.Text == "" ? "false" : cmbOnlySwItems.Text);
                bool showcancel = Convert.ToBoolean(cmbShowCanceled.Text == "" ? "false" : cmbShowCanceled.Text);

                string token = Helpers.UToken;

                if (!string.IsNullOrEmpty(token))
                {
                    var parameters = new
                    {
                        FilterId = numFilterId.Value,
                        ShowCompleted = showcompleted,
                        SimpleSearchFor = txtSimpleSearchFor.Text,
                        LimitRecords = numLimitRecords.Value,
                        FromSw = fromsw,
                        OnlySwItems = onlysw,
                        PageDisplayed = numPageDisplayed.Value,
                        ShowCancelled = showcancel
                    };


                    var response = await Helpers.GetResponse<object>(parameters, "Tasks/TaskRecords?", "", false);

                    if (response.Body != null)
                    {
                        // The raw body is reformatted for display; a body that isn't valid JSON
                        // throws here and is reported as a warning.
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);

                        var myResponseObject = JsonConvert.DeserializeObject<List<RecordTaskModel>>(response.Body);

                        // The grid is bound only when deserialization yields a list whose capacity
                        // is above zero; otherwise it stays empty.
                        if (myResponseObject != null)
                            if (myResponseObject.Capacity > 0)
                                grdResult.DataSource = Helpers.ConvertToDataTable(myResponseObject, "TaskRecords");
                    }
                    else
                        _ = MessageBox.Show(Helpers.GetErrorMessage(response), RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile,
                            MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                {
                    _ = MessageBox.Show(RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_strYouMustProvideAValidToken, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile,
                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception ex)
            {
                _ = MessageBox.Show(ex.Message, RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral.g_ApplicationTile,
                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void ctrTaskRecords_Load(object sender, EventArgs e)
        {
            // InitializeComponent already attached this handler, so removing before adding keeps
            // exactly one subscription even if Load runs again.
            grdResult.CellMouseDown -= new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
            grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // With no cell pressed yet, the field is still empty and the clipboard is left
            // unchanged.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
