/*
 * Loads field definitions for the chosen object and record from the PropertyCard API into an
 * editable grid, then posts the filled-in values to "PropertyCard/CreateProcess". "Get Fields"
 * runs LoadFields, which flattens every group's properties into a table, adds a "Values" column
 * prefilled from default_value, and shows a fixed set of columns. "Execute" reads that grid back,
 * keeps only rows whose Values are not blank, and sends them as key/value pairs with both numeric
 * ids and the bytes from the thumbnail path. Responses are shown as indented JSON on the JSON tab
 * and summarised in message boxes.
 */
namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
    using Models;
    using Newtonsoft.Json;
    using Newtonsoft.Json.Linq;
    using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Linq;
    using System.Net.Http;
    using System.Windows.Forms;
    public class ctrProcessSave : UserControl
    {
        internal TabControl TabControl2;

        internal TabPage TabPage3;

        internal DataGridView grdResult;

        internal TabPage TabPage4;

        internal RichTextBox txtJSON;

        internal NumericUpDown numObjectId;

        internal Label lblObjectId;

        internal NumericUpDown numRecordId;

        internal Label lblRecordId;

        internal Button btnExecute;

        internal Label lblDescription;

        internal Label lblTitle;

        internal ContextMenuStrip ContextMenuStrip1;

        internal ToolStripMenuItem menuCopySelectedValue1;

        internal Label lblParameters;

        internal Button BtnGetFields;

        internal Label lblThumbnail;

        internal Button btnBrowseThumbnail;

        private TextBox tblThumbnail;

        /// <summary>
        /// Supplies the token, the HTTP calls, the list-to-table conversion and the cell-copy
        /// helper used throughout this control.
        /// </summary>
        private Helpers Helpers = new Helpers();

        /// <summary>
        /// Written on each grid mouse-down and read by the context menu click, so it holds the text
        /// of the last cell pressed; empty until then.
        /// </summary>
        private string m_strSelectedCell = "";

        /// <summary>
        /// Owns ContextMenuStrip1, which is created with this container, so Dispose releases it
        /// through this field.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public ctrProcessSave()
        {
            this.InitializeComponent();
        }

        private async void btnExecute_Click(object sender, System.EventArgs e)
        {
            // Cleared first so that a failed or rejected request never leaves JSON from an earlier
            // call on screen.
            this.txtJSON.Text = "";
            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    List<PropertyCardFieldsParameters> dic = new List<PropertyCardFieldsParameters>();

                    // Relies on LoadFields having bound the grid; with no data source there are no
                    // rows (user row adding is off), so the request goes out with an empty pair
                    // list.
                    foreach (DataGridViewRow row in grdResult.Rows)
                    {
                        // Cells left unfilled hold DBNull, whose ToString gives an empty string,
                        // so those rows are skipped; e.g. only 2 of 5 filled rows produce 2 pairs.
                        if (!string.IsNullOrWhiteSpace(row.Cells["Values"].Value.ToString()))
                        {
                            dic.Add(new PropertyCardFieldsParameters
                            {
                                key = row.Cells["system_name"].Value.ToString(),
                                value = row.Cells["Values"].Value.ToString(),
                            });
                        }
                    }
                    // Both ids come from NumericUpDown controls bounded to 1 through 1,000,000, so
                    // they are decimals in that range.
                    var parameters = new
                    {
                        PropertyObjectId = this.numObjectId.Value,
                        PropertyRecordId = this.numRecordId.Value,
                        Thumbnail = this.tblThumbnail.Text.ToFileBytes(),
                        KeyValuePairs = dic
                    };

                    // This call's result is read through ResultInsert, whereas LoadFields reads
                    // Body from the same helper.
                    var response = await this.Helpers.GetResponse<object>(parameters, "PropertyCard/CreateProcess", "", true);
                    if (response.ResultInsert != null)
                    {
                        HttpContent responseContent = response.ResultInsert.Content;
                        var responseString = await responseContent.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            // JToken.Parse throws on text that is not JSON; the catch below then
                            // shows that error instead of the server message.
                            this.txtJSON.Text = JToken.Parse(responseString).ToString(Newtonsoft.Json.Formatting.Indented);
                            ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // The icon follows Success, so a rejected request shows the
                                // server's message with an error icon rather than the generic
                                // failure text.
                                System.Windows.Forms.MessageBox.Show(responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            System.Windows.Forms.MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk);
                        }
                    }
                    else
                    {
                        System.Windows.Forms.MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk);
                    }
                }
                else
                {
                    System.Windows.Forms.MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
            }
            catch (Exception ex)
            {
                // Any exception on this path, including reading the thumbnail file or parsing the
                // reply, ends here and only shows its message.
                System.Windows.Forms.MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        private void ctrRecordInfo_Load(object sender, System.EventArgs e)
        {
            // Removing before adding keeps exactly one subscription even if Load is raised more
            // than once.
            this.grdResult.CellMouseDown -= new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
            this.grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
        }

        /// <summary>
        /// Fills the grid with every field of every group for the chosen object and record. Errors
        /// are shown in a message box, and a failed load leaves the grid as it was.
        /// </summary>
        private async void LoadFields()
        {
            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    // RecordParentId is always sent as -1; only the object and record ids come
                    // from the form.
                    var parameters = new
                    {
                        PropertyObjectId = this.numObjectId.Value,
                        RecordParentId = -1,
                        PropertyRecordId = this.numRecordId.Value,

                    };
                    var response = await this.Helpers.GetResponse<object>(parameters, "PropertyCard/GroupsAndFieldsSettings?", "", false);
                    if (response.Body != null && response.Body != "")
                    {
                        this.txtJSON.Text = JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                        List<GroupsAndFieldsResourceModel> myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);
                        var lst = myResponseObject.SelectMany(x => x.properties).ToList();
                        // ToList never returns null, so only the emptiness test below can skip the
                        // binding.
                        if (lst != null)
                        {
                            if (lst.Any())
                            {
                                // Only names exactly equal to "" are dropped; the later code
                                // indexes columns such as default_value, type_id and required, so
                                // the converted table must contain them or the indexer throws.
                                DataTable dt = Helpers.ConvertToDataTable(lst.Where(x => x.system_name != "").ToList(), "");
                                // Added after conversion so every row gets an empty editable cell
                                // that Execute later reads back by this name.
                                dt.Columns.Add("Values", typeof(string));
                                grdResult.DataSource = dt;
                                // The grid is built read-only; this opens editing, and the column
                                // settings below lock everything except Values.
                                grdResult.ReadOnly = false;
                                // Everything is hidden first so that only the six columns re-shown
                                // below stay visible, whatever else the table contains.
                                foreach (DataGridViewColumn dc in this.grdResult.Columns)
                                {
                                    dc.Visible = false;
                                }
                                foreach (DataGridViewRow row in this.grdResult.Rows)
                                {
                                    // A non-blank default is copied into Values, e.g. default "10"
                                    // gives Values "10", so Execute sends it unless the user
                                    // clears it.
                                    if (!string.IsNullOrWhiteSpace(row.Cells["default_value"].Value.ToString()))
                                    {
                                        row.Cells["Values"].Value = row.Cells["default_value"].Value;
                                    }
                                }
                                // Each pass applies the same settings without using the loop
                                // variable, so the result equals running them once.
                                foreach (DataGridViewColumn dc in this.grdResult.Columns)
                                {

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
                        System.Windows.Forms.MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk);
                    }
                }
                else
                    System.Windows.Forms.MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk);
            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        private void grdResult_CellMouseDown(object sender, System.Windows.Forms.DataGridViewCellMouseEventArgs e)
        {
            // The helper receives the context menu and returns the pressed cell's text, which the
            // copy menu item then uses.
            m_strSelectedCell = this.Helpers.GetCopyCellGrid(sender, e, this.ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on an empty string, so nothing is copied until a cell has
            // been pressed.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }

        private async void BtnGetFields_Click(System.Object sender, System.EventArgs e)
        {
            // LoadFields is not awaited; it catches and reports its own errors, so this handler
            // returns as soon as the request starts.
            LoadFields();
        }

        private void grdResult_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {

        }

        private void btnBrowseThumbnail_Click(object sender, EventArgs e)
        {
            OpenFileDialog f = new OpenFileDialog()
            {
                InitialDirectory = "C:\\",
                Title = "Select an Image File",
                Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
                CheckFileExists = true,
                CheckPathExists = true,
                RestoreDirectory = true,
                ReadOnlyChecked = true,
                ShowReadOnly = true
            };
            // Only the path is stored; the file is read when Execute runs, and cancelling keeps
            // any earlier path.
            if (f.ShowDialog() == DialogResult.OK)
            {
                this.tblThumbnail.Text = f.FileName;
            }
        }

        protected override void Dispose(bool disposing)
        {
            // Components holds the context menu, so disposing it here releases that menu along
            // with the control.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the layout and wires the Execute, Get Fields, Browse, context-menu click and Load
        /// handlers; the grid's mouse-down handler is attached in the Load handler instead.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.TabControl2 = new TabControl();
            this.TabPage3 = new TabPage();
            this.grdResult = new DataGridView();
            this.TabPage4 = new TabPage();
            this.txtJSON = new RichTextBox();
            this.numObjectId = new NumericUpDown();
            this.lblObjectId = new Label();
            this.numRecordId = new NumericUpDown();
            this.lblRecordId = new Label();
            this.btnExecute = new Button();
            this.lblDescription = new Label();
            this.lblTitle = new Label();
            this.ContextMenuStrip1 = new ContextMenuStrip(this.components);
            this.menuCopySelectedValue1 = new ToolStripMenuItem();
            this.lblParameters = new Label();
            this.BtnGetFields = new Button();
            this.lblThumbnail = new Label();
            this.btnBrowseThumbnail = new Button();
            this.tblThumbnail = new TextBox();
            this.TabControl2.SuspendLayout();
            this.TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.grdResult).BeginInit();
            this.TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.numObjectId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.numRecordId).BeginInit();
            this.ContextMenuStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // TabControl2
            // 
            this.TabControl2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.TabControl2.Controls.Add(this.TabPage3);
            this.TabControl2.Controls.Add(this.TabPage4);
            this.TabControl2.Location = new System.Drawing.Point(3, 181);
            this.TabControl2.Name = "TabControl2";
            this.TabControl2.SelectedIndex = 0;
            this.TabControl2.Size = new System.Drawing.Size(579, 339);
            this.TabControl2.TabIndex = 93;
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.grdResult);
            this.TabPage3.Location = new System.Drawing.Point(4, 22);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Padding = new Padding(3);
            this.TabPage3.Size = new System.Drawing.Size(571, 313);
            this.TabPage3.TabIndex = 0;
            this.TabPage3.Text = "Grid";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // grdResult
            // 
            this.grdResult.AllowUserToAddRows = false;
            this.grdResult.AllowUserToDeleteRows = false;
            this.grdResult.AllowUserToOrderColumns = true;
            this.grdResult.AllowUserToResizeRows = false;
            this.grdResult.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.grdResult.BorderStyle = BorderStyle.None;
            this.grdResult.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.grdResult.Location = new System.Drawing.Point(6, 6);
            this.grdResult.MultiSelect = false;
            this.grdResult.Name = "grdResult";
            this.grdResult.ReadOnly = true;
            this.grdResult.Size = new System.Drawing.Size(559, 301);
            this.grdResult.TabIndex = 0;
            this.grdResult.CellBeginEdit += new DataGridViewCellCancelEventHandler(this.grdResult_CellBeginEdit);
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.txtJSON);
            this.TabPage4.Location = new System.Drawing.Point(4, 22);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Padding = new Padding(3);
            this.TabPage4.Size = new System.Drawing.Size(571, 313);
            this.TabPage4.TabIndex = 1;
            this.TabPage4.Text = "JSON";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            this.txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.txtJSON.Location = new System.Drawing.Point(6, 6);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new System.Drawing.Size(559, 301);
            this.txtJSON.TabIndex = 0;
            this.txtJSON.Text = "";
            // 
            // numObjectId
            // 
            this.numObjectId.Location = new System.Drawing.Point(117, 80);
            this.numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numObjectId.Name = "numObjectId";
            this.numObjectId.Size = new System.Drawing.Size(93, 20);
            this.numObjectId.TabIndex = 90;
            this.numObjectId.TextAlign = HorizontalAlignment.Center;
            this.numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblObjectId
            // 
            this.lblObjectId.AutoSize = true;
            this.lblObjectId.Location = new System.Drawing.Point(15, 82);
            this.lblObjectId.Name = "lblObjectId";
            this.lblObjectId.Size = new System.Drawing.Size(50, 13);
            this.lblObjectId.TabIndex = 97;
            this.lblObjectId.Text = "Object Id";
            // 
            // numRecordId
            // 
            this.numRecordId.Location = new System.Drawing.Point(117, 111);
            this.numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numRecordId.Name = "numRecordId";
            this.numRecordId.Size = new System.Drawing.Size(93, 20);
            this.numRecordId.TabIndex = 91;
            this.numRecordId.TextAlign = HorizontalAlignment.Center;
            this.numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblRecordId
            // 
            this.lblRecordId.AutoSize = true;
            this.lblRecordId.Location = new System.Drawing.Point(15, 113);
            this.lblRecordId.Name = "lblRecordId";
            this.lblRecordId.Size = new System.Drawing.Size(67, 13);
            this.lblRecordId.TabIndex = 96;
            this.lblRecordId.Text = "GroupFieldId";
            // 
            // btnExecute
            // 
            this.btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.btnExecute.Location = new System.Drawing.Point(497, 158);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new System.Drawing.Size(75, 23);
            this.btnExecute.TabIndex = 92;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new EventHandler(this.btnExecute_Click);
            // 
            // lblDescription
            // 
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new System.Drawing.Point(15, 34);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(90, 13);
            this.lblDescription.TabIndex = 95;
            this.lblDescription.Text = "Create Processes";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.lblTitle.Location = new System.Drawing.Point(15, 10);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(84, 13);
            this.lblTitle.TabIndex = 94;
            this.lblTitle.Text = "Property Card";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { this.menuCopySelectedValue1 });
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
            this.ContextMenuStrip1.Click += new EventHandler(this.ContextMenuStrip1_Click);
            // 
            // menuCopySelectedValue1
            // 
            this.menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            this.menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
            this.menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.lblParameters.Location = new System.Drawing.Point(15, 56);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 98;
            this.lblParameters.Text = "Parameters";
            // 
            // BtnGetFields
            // 
            this.BtnGetFields.Location = new System.Drawing.Point(117, 163);
            this.BtnGetFields.Name = "BtnGetFields";
            this.BtnGetFields.Size = new System.Drawing.Size(93, 23);
            this.BtnGetFields.TabIndex = 99;
            this.BtnGetFields.Text = "Get Fields";
            this.BtnGetFields.UseVisualStyleBackColor = true;
            this.BtnGetFields.Click += new EventHandler(this.BtnGetFields_Click);
            // 
            // lblThumbnail
            // 
            this.lblThumbnail.AutoSize = true;
            this.lblThumbnail.Location = new System.Drawing.Point(15, 142);
            this.lblThumbnail.Name = "lblThumbnail";
            this.lblThumbnail.Size = new System.Drawing.Size(56, 13);
            this.lblThumbnail.TabIndex = 110;
            this.lblThumbnail.Text = "Thumbnail";
            // 
            // btnBrowseThumbnail
            // 
            this.btnBrowseThumbnail.Location = new System.Drawing.Point(315, 137);
            this.btnBrowseThumbnail.Name = "btnBrowseThumbnail";
            this.btnBrowseThumbnail.Size = new System.Drawing.Size(96, 23);
            this.btnBrowseThumbnail.TabIndex = 109;
            this.btnBrowseThumbnail.Text = "Browse";
            this.btnBrowseThumbnail.UseVisualStyleBackColor = true;
            this.btnBrowseThumbnail.Click += new EventHandler(this.btnBrowseThumbnail_Click);
            // 
            // tblThumbnail
            // 
            this.tblThumbnail.Location = new System.Drawing.Point(117, 137);
            this.tblThumbnail.Name = "tblThumbnail";
            this.tblThumbnail.Size = new System.Drawing.Size(192, 20);
            this.tblThumbnail.TabIndex = 108;
            // 
            // ctrProcessSave
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.lblThumbnail);
            this.Controls.Add(this.btnBrowseThumbnail);
            this.Controls.Add(this.tblThumbnail);
            this.Controls.Add(this.BtnGetFields);
            this.Controls.Add(this.TabControl2);
            this.Controls.Add(this.numObjectId);
            this.Controls.Add(this.lblObjectId);
            this.Controls.Add(this.numRecordId);
            this.Controls.Add(this.lblRecordId);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrProcessSave";
            this.Size = new System.Drawing.Size(585, 531);
            this.Load += new EventHandler(this.ctrRecordInfo_Load);
            this.TabControl2.ResumeLayout(false);
            this.TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.grdResult).EndInit();
            this.TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.numObjectId).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.numRecordId).EndInit();
            this.ContextMenuStrip1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// One instance per non-blank grid row: key holds the row's system_name text and value the
        /// text typed into or defaulted into Values.
        /// </summary>
        public class PropertyCardFieldsParameters
        {
            public string key { get; set; }

            public string value { get; set; }
        }
    }
}
