/*
 * Sends an advanced object-records search built from the on-screen parameters and shows the reply
 * twice: as indented JSON in the JSON tab, and as a bound table in the objects grid. Clicking a
 * row in the objects grid fills the properties grid from a list stored in that row. Both grids
 * share one mouse-down handler, which keeps the clicked cell's text in m_strSelectedCell for the
 * context menu's copy item. The True/False combo boxes are filled and given default selections in
 * the Load handler.
 */
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Resources;
using System.Windows.Forms;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using static RenraRo.Web.Api.DemoDesktopCSharp.Models.AnonymousClassModels;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectRecordsAdvancedSearch : UserControl
    {
        public ctrObjectRecordsAdvancedSearch()
        {
            //This call is required by the  Windows Form Designer.
            InitializeComponent();
        }

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Both grids lose the previous result's columns before rebinding, so old columns are
            // not mixed with the new table and no stale properties stay on screen.
            grvObjects.Columns.Clear();
            grvProperties.Columns.Clear();

            grvObjects.SuspendLayout();
            grvProperties.SuspendLayout();
            Helpers.ShowLoading(true, this);
            btnExecute.Enabled = false;

            try
            {
                string token = Helpers.UToken;

                if (!string.IsNullOrEmpty(token))
                {
                    // Empty combo text counts as false. Any text other than "True" or "False"
                    // would make Convert.ToBoolean throw FormatException, which the catch below
                    // reports; Load only adds those two items and the DropDownList style blocks
                    // typing.
                    bool showAll = Convert.ToBoolean(cmbShowAll.Text == "" ? "false" : cmbShowAll.Text);
                    bool inscludeSub = Convert.ToBoolean(cmbIncludeSubfolders.Text == "" ? "false" : cmbIncludeSubfolders.Text);
                    bool includeCustomFields = Convert.ToBoolean(cmbIncludeCustomFields.Text == "" ? "false" : cmbIncludeCustomFields.Text);

                    var parameters = new AnonymousClassModels_ObjectRecordsAdvancedSearch(
                        numObjectId.Value, showAll, inscludeSub, numPageNumber.Value, numItemsPerPage.Value, txtSearchFor.Text, txtSearchIn.Text, includeCustomFields);

                    WebRequest.Response response = await Helpers.GetResponse<object>(parameters, "Objects/ObjectRecordsAdvancedSearch?", "", false);

                    // A null body is treated as a failed call, and its error text comes from
                    // Helpers.GetErrorMessage.
                    if (response.Body != null)
                    {
                        // JToken.Parse throws on a body that is not JSON; the catch then clears
                        // both grids and shows the message.
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                        ObjectModulesModel myResponseObject = JsonConvert.DeserializeObject<ObjectModulesModel>(response.Body);

                        if (myResponseObject != null)
                        {
                            if (myResponseObject.records != null)
                            {
                                // grvObjects_Click reads the fourth column (index 3) of this table
                                // as each record's List<ObjectRecordsResourceModel>, so it depends
                                // on this table's column layout.
                                grvObjects.DataSource = Helpers.ConvertToDataTable(myResponseObject.records, "ObjectRecordsAdvancedSearch");
                            }
                        }
                    }
                    else
                        MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                {
                    // The return still runs the finally block, so the button is re-enabled and the
                    // loading indicator is hidden.
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    return;
                }

                // With AllowUserToAddRows false, RowCount equals the number of bound records; for
                // example, 37 records give "Total items: 37".
                if (grvObjects != null) lblTotal.Text = "Total items: " + grvObjects.RowCount.ToString();
            }
            catch (Exception ex)
            {
                grvObjects.Columns.Clear();
                grvProperties.Columns.Clear();

                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                btnExecute.Enabled = true;
                Helpers.ShowLoading(false, this);

                grvObjects.ResumeLayout();
                grvProperties.ResumeLayout();
            }
        }

        private void grvObjects_Click(object sender, EventArgs e)
        {
            try
            {
                // MultiSelect is false and SelectionMode is FullRowSelect, so at most one row is
                // selected. A click that leaves no row selected ends the handler early, and the
                // properties grid keeps what it showed before.
                DataGridViewSelectedRowCollection rowCollection = grvObjects.SelectedRows;
                DataGridViewRow myActualRow = new DataGridViewRow();

                if (rowCollection.Count > 0) myActualRow = rowCollection[0];
                else return;

                grvProperties.Columns.Clear();
                grvProperties.SuspendLayout();

                if (grvObjects.RowCount > 0)
                {
                    if (myActualRow != null)
                    {
                        var records = myActualRow.DataBoundItem as DataRowView;

                        // If index 3 does not hold that list type, the cast throws
                        // InvalidCastException. The catch then clears the properties columns and
                        // shows the message.
                        List<ObjectRecordsResourceModel> re = (List<ObjectRecordsResourceModel>)records.Row.ItemArray[3];

                        grvProperties.Columns.Add(new DataGridViewTextBoxColumn() { HeaderText = "system_name", AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells });
                        grvProperties.Columns.Add(new DataGridViewTextBoxColumn() { HeaderText = "system_description", AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells });
                        // The value column uses the rich text cell below, so RTF values are
                        // painted as their plain text.
                        grvProperties.Columns.Add(new DataGridViewRichTextBoxColumn() { HeaderText = "value", AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells });

                        foreach (var r in re)
                        {
                            grvProperties.Rows.Add(r.system_name, r.system_description, r.value);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                grvProperties.Columns.Clear();

                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                grvProperties.ResumeLayout();
            }
        }

        private void ctrObjectRecords_Load(object sender, EventArgs e)
        {
            cmbShowAll.Items.Clear();
            cmbShowAll.Items.Add("True");
            cmbShowAll.Items.Add("False");

            cmbIncludeSubfolders.Items.Clear();
            cmbIncludeSubfolders.Items.Add("True");
            cmbIncludeSubfolders.Items.Add("False");

            cmbIncludeCustomFields.Items.Clear();
            cmbIncludeCustomFields.Items.Add("True");
            cmbIncludeCustomFields.Items.Add("False");

            cmbDisplayRichText.Items.Clear();
            cmbDisplayRichText.Items.Add("True");
            cmbDisplayRichText.Items.Add("False");

            // Defaults are Show All true, Include Subfolders true, Display Rich Text false and
            // Include Custom Fields true.
            cmbShowAll.SelectedIndex = 0;
            cmbIncludeSubfolders.SelectedIndex = 0;
            cmbDisplayRichText.SelectedIndex = 1;
            cmbIncludeCustomFields.SelectedIndex = 0;

            numItemsPerPage.Value = 100;

            // Removing before adding keeps exactly one subscription. The designer already attached
            // this handler to grvObjects, and a second Load does not add duplicates. grvProperties
            // gets the handler only here.
            this.grvObjects.CellMouseDown -= grvObjects_CellMouseDown;
            this.grvObjects.CellMouseDown += grvObjects_CellMouseDown;

            this.grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
            this.grvProperties.CellMouseDown += grvObjects_CellMouseDown;
        }

        private void grvObjects_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            // Called for mouse-downs on either grid. The returned text replaces the value the copy
            // menu item will use.
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // An empty value is skipped because Clipboard.SetText throws on null or empty text.
            if (!string.IsNullOrEmpty(m_strSelectedCell)) Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }

        public class DataGridViewRichTextBoxColumn : DataGridViewColumn
        {
            public DataGridViewRichTextBoxColumn()
                : base(new DataGridViewRichTextBoxCell())
            {
            }
        }

        public class DataGridViewRichTextBoxCell : DataGridViewTextBoxCell
        {
            /// <summary>
            /// The base paint gets a null value and formatted value, so it draws the background,
            /// borders and selection but no text. The text is then drawn separately below.
            /// </summary>
            protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex, DataGridViewElementStates cellState, object value, object formattedValue, string errorText, DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
            {
                // Let the DataGridViewTextBoxCell do the default painting. This includes
                // selection mode
                base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, null, null, errorText, cellStyle, advancedBorderStyle, paintParts);

                using (RichTextBox rtb = new RichTextBox())
                {
                    if (value != null)
                    {
                        // A value starting with {\rtf is loaded as RTF into a temporary
                        // RichTextBox, and its Text property strips the formatting codes. Other
                        // values are shown as they are.
                        if (value.ToString().StartsWith(@"{\rtf")) rtb.Rtf = value.ToString(); else rtb.Text = value.ToString();
                    }
                    // The text is drawn in black with the default font at the cell's top-left
                    // corner, whatever the cell style or selection colour.
                    if (rtb.Text != string.Empty) graphics.DrawString(rtb.Text, DefaultFont, Brushes.Black, cellBounds.Left, cellBounds.Top);
                }
            }
        }

        private void cmbDisplayRichText_SelectedValueChanged(object sender, EventArgs e)
        {
            // Changing this option only clears the columns; the grids show nothing until Execute
            // is clicked again.
            grvObjects.Columns.Clear();
            grvProperties.Columns.Clear();
        }
    }
}
