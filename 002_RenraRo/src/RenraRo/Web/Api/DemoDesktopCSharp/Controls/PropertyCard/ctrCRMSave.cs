/*
 * This user control loads the field definitions for an object and record into an editable grid,
 * then posts the user's values with an optional thumbnail to the CreateCRM endpoint. Get Fields
 * runs LoadFields, which builds the grid's DataTable, appends a "Values" column and seeds it from
 * each row's default_value. Execute reads system_name and Values back out of those same rows, so
 * with an empty grid it sends an empty fieldUpdates list. Both requests show the raw response as
 * indented JSON in txtJSON and report problems through message boxes. A mouse-down on a grid cell
 * stores its text, and the context menu copies that text to the clipboard.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Net.Http;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using AsyncMethods;
using static RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
    public class ctrCRMSave : UserControl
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

        private IContainer components = null;

        /// <summary>
        /// This one instance supplies the token, sends the requests, converts the field list to a
        /// DataTable and extracts the text of a clicked cell.
        /// </summary>
        private Helpers Helpers = new Helpers();

        public ctrCRMSave()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Written by grdResult_CellMouseDown and read by ContextMenuStrip1_Click; an empty string
        /// means there is nothing to copy.
        /// </summary>
        private string m_strSelectedCell = "";

        /// <summary>
        /// One entry of fieldUpdates; key holds the row's system_name and value holds the
        /// user-entered text.
        /// </summary>
        public class PropertyCardFieldsParameters
        {
            public string key { get; set; }
            public string value { get; set; }
        }

        /// <summary>
        /// Async void, so the try block below must catch every failure, because nothing awaits this
        /// handler. Clearing txtJSON first keeps the previous response from being mistaken for this
        /// one.
        /// </summary>
        private async void btnExecute_Click(object sender, EventArgs e)
        {
            txtJSON.Text = "";

            try
            {
                var token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    var dic = new List<PropertyCardFieldsParameters>();
                    foreach (DataGridViewRow row in grdResult.Rows)
                    {
                        // Only rows with non-blank Values are sent. Cells of the added Values
                        // column that were never filled hold DBNull, whose ToString gives "", so
                        // those rows are skipped along with whitespace-only entries.
                        if (!string.IsNullOrWhiteSpace((row.Cells["Values"].Value.ToString())))
                        {
                            dic.Add(new PropertyCardFieldsParameters { key = row.Cells["system_name"].Value.ToString(), value = row.Cells["Values"].Value.ToString() });
                        }
                    }

                    // The ids go out as the decimals from the NumericUpDown controls. image is
                    // whatever ToFileBytes returns for the path typed or browsed into
                    // tblThumbnail.
                    var parameters = new
                    {
                        objectId = numObjectId.Value,
                        recordId = numRecordId.Value,
                        image = tblThumbnail.Text.ToFileBytes(),
                        fieldUpdates = dic
                    };

                    // This call passes true and reads ResultInsert, while LoadFields passes false
                    // and reads Body; the two pairings are kept as shown.
                    var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/CreateCRM", "", true);

                    if (response.ResultInsert != null)
                    {
                        var responseContent = response.ResultInsert.Content;
                        var responseString = await responseContent.ReadAsStringAsync();

                        if (!string.IsNullOrEmpty(responseString))
                        {
                            // The indented JSON is written before deserializing, so txtJSON still
                            // shows the response even when it doesn't map to ResponseMessageModel.
                            txtJSON.Text = JToken.Parse(responseString).ToString(Newtonsoft.Json.Formatting.Indented);
                            var responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            if (responseData != null)
                            {
                                // Success picks the icon, for example Success false shows the
                                // server's Message with an Error icon.
                                MessageBox.Show(responseData.Message, g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            MessageBox.Show(g_strAnErrorOccurredPleaseTryAgain, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                    }
                    else
                    {
                        MessageBox.Show(g_strAnErrorOccurredPleaseTryAgain, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                {
                    MessageBox.Show(g_strYouMustProvideAValidToken, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        /// <summary>
        /// Removing the handler before adding it keeps exactly one subscription even if Load runs
        /// more than once.
        /// </summary>
        private void ctrRecordInfo_Load(object sender, EventArgs e)
        {
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }
        /// <summary>
        /// Started without await from BtnGetFields_Click, so every failure must be caught here. It
        /// replaces the grid's DataSource on each call.
        /// </summary>
        private async void LoadFields()
        {
            try
            {
                var token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    // parentRecordId is fixed at -1; only the object and record ids come from the
                    // form.
                    var parameters = new
                    {
                        objectId = numObjectId.Value,
                        parentRecordId = -1,
                        recordId = numRecordId.Value
                    };

                    var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/GroupsAndFieldsSettings?", "", false);

                    if (response.Body != null && response.Body != "")
                    {
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);

                        var myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);

                        // All groups' properties are flattened into one list; for example, groups
                        // with 3 and 2 properties give 5 rows.
                        var lst = myResponseObject.SelectMany(x => x.properties).ToList();

                        if (lst != null)
                        {
                            if (lst.Any())
                            {
                                // Rows with an empty system_name are dropped, since Execute uses
                                // system_name as the key it sends.
                                DataTable dt = Helpers.ConvertToDataTable(lst.Where(x => x.system_name != "").ToList(), "");

                                //Add edit column
                                dt.Columns.Add("Values", typeof(string));
                                grdResult.DataSource = dt;

                                // The designer creates the grid read-only; this unlocks it so the
                                // Values column can be edited.
                                grdResult.ReadOnly = false;
                                foreach (DataGridViewColumn dc in grdResult.Columns)
                                {
                                    // All columns are hidden first, so any extra property columns
                                    // stay out of view and only the columns re-enabled below
                                    // appear.
                                    dc.Visible = false;
                                }


                                //Load default values
                                foreach (DataGridViewRow row in grdResult.Rows)
                                {
                                    // Copying the default into Values means Execute sends the
                                    // defaults unless the user clears them.
                                    if (!string.IsNullOrWhiteSpace((row.Cells["default_value"].Value.ToString())))
                                    {
                                        row.Cells["Values"].Value =row.Cells["default_value"].Value;
                                    }
                                }


                                // The loop body sets the same named columns on every pass. The net
                                // result is that Values is the only editable visible column, while
                                // type_id, display_name, system_name, is_system and required show
                                // read-only.
                                foreach (DataGridViewColumn dc in grdResult.Columns)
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
                        MessageBox.Show(g_strAnErrorOccurredPleaseTryAgain, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                    MessageBox.Show(g_strYouMustProvideAValidToken, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            // The context menu is passed in along with the event data, and the returned text
            // becomes what the copy command puts on the clipboard.
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        /// <summary>
        /// The empty check matters because Clipboard.SetText throws on an empty string.
        /// </summary>
        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }

        private async void BtnGetFields_Click(object sender, EventArgs e)
        {
           LoadFields();
        }

        private void grdResult_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            
        }

        /// <summary>
        /// Only the chosen path is stored; the file itself is read when Execute builds the request.
        /// </summary>
        private void btnBrowseThumbnail_Click(object sender, EventArgs e)
        {
            var f = new OpenFileDialog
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

            if (f.ShowDialog() == DialogResult.OK)
            {
                tblThumbnail.Text = f.FileName;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout and event wiring. Both id boxes range from 1 to 1,000,000 and start at
        /// 1, so a zero or negative id can't be entered. The grid starts read-only until LoadFields
        /// unlocks it.
        /// </summary>
        private void InitializeComponent()
        {
            components = new Container();
            TabControl2 = new TabControl();
            TabPage3 = new TabPage();
            grdResult = new DataGridView();
            TabPage4 = new TabPage();
            txtJSON = new RichTextBox();
            numObjectId = new NumericUpDown();
            lblObjectId = new Label();
            numRecordId = new NumericUpDown();
            lblRecordId = new Label();
            btnExecute = new Button();
            lblDescription = new Label();
            lblTitle = new Label();
            ContextMenuStrip1 = new ContextMenuStrip(components);
            menuCopySelectedValue1 = new ToolStripMenuItem();
            lblParameters = new Label();
            BtnGetFields = new Button();
            lblThumbnail = new Label();
            btnBrowseThumbnail = new Button();
            tblThumbnail = new TextBox();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            ((ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ((ISupportInitialize)numObjectId).BeginInit();
            ((ISupportInitialize)numRecordId).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // TabControl2
            // 
            TabControl2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage4);
            TabControl2.Location = new Point(3, 181);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new Size(579, 339);
            TabControl2.TabIndex = 93;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(571, 313);
            TabPage3.TabIndex = 0;
            TabPage3.Text = "Grid";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // grdResult
            // 
            grdResult.AllowUserToAddRows = false;
            grdResult.AllowUserToDeleteRows = false;
            grdResult.AllowUserToOrderColumns = true;
            grdResult.AllowUserToResizeRows = false;
            grdResult.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            grdResult.BorderStyle = BorderStyle.None;
            grdResult.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grdResult.Location = new Point(6, 6);
            grdResult.MultiSelect = false;
            grdResult.Name = "grdResult";
            grdResult.ReadOnly = true;
            grdResult.Size = new Size(559, 301);
            grdResult.TabIndex = 0;
            grdResult.CellBeginEdit += grdResult_CellBeginEdit;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new Padding(3);
            TabPage4.Size = new Size(571, 313);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtJSON.Location = new Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new Size(559, 301);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // numObjectId
            // 
            numObjectId.Location = new Point(117, 82);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new Size(93, 20);
            numObjectId.TabIndex = 90;
            numObjectId.TextAlign = HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblObjectId
            // 
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new Point(15, 84);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new Size(50, 13);
            lblObjectId.TabIndex = 97;
            lblObjectId.Text = "Object Id";
            // 
            // numRecordId
            // 
            numRecordId.Location = new Point(117, 113);
            numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numRecordId.Name = "numRecordId";
            numRecordId.Size = new Size(93, 20);
            numRecordId.TabIndex = 91;
            numRecordId.TextAlign = HorizontalAlignment.Center;
            numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblRecordId
            // 
            lblRecordId.AutoSize = true;
            lblRecordId.Location = new Point(15, 115);
            lblRecordId.Name = "lblRecordId";
            lblRecordId.Size = new Size(67, 13);
            lblRecordId.TabIndex = 96;
            lblRecordId.Text = "GroupFieldId";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExecute.Location = new Point(497, 158);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new Size(75, 23);
            btnExecute.TabIndex = 92;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += btnExecute_Click;
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new Point(15, 34);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(65, 13);
            lblDescription.TabIndex = 95;
            lblDescription.Text = "Create CRM";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblTitle.Location = new Point(15, 10);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(84, 13);
            lblTitle.TabIndex = 94;
            lblTitle.Text = "Property Card";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(155, 26);
            ContextMenuStrip1.Click += ContextMenuStrip1_Click;
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new Size(154, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblParameters.Location = new Point(15, 56);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new Size(70, 13);
            lblParameters.TabIndex = 98;
            lblParameters.Text = "Parameters";
            // 
            // BtnGetFields
            // 
            BtnGetFields.Location = new Point(117, 165);
            BtnGetFields.Name = "BtnGetFields";
            BtnGetFields.Size = new Size(93, 23);
            BtnGetFields.TabIndex = 99;
            BtnGetFields.Text = "Get Fields";
            BtnGetFields.UseVisualStyleBackColor = true;
            BtnGetFields.Click += BtnGetFields_Click;
            // 
            // lblThumbnail
            // 
            lblThumbnail.AutoSize = true;
            lblThumbnail.Location = new Point(15, 144);
            lblThumbnail.Name = "lblThumbnail";
            lblThumbnail.Size = new Size(56, 13);
            lblThumbnail.TabIndex = 107;
            lblThumbnail.Text = "Thumbnail";
            // 
            // btnBrowseThumbnail
            // 
            btnBrowseThumbnail.Location = new Point(315, 139);
            btnBrowseThumbnail.Name = "btnBrowseThumbnail";
            btnBrowseThumbnail.Size = new Size(96, 23);
            btnBrowseThumbnail.TabIndex = 106;
            btnBrowseThumbnail.Text = "Browse";
            btnBrowseThumbnail.UseVisualStyleBackColor = true;
            btnBrowseThumbnail.Click += btnBrowseThumbnail_Click;
            // 
            // tblThumbnail
            // 
            tblThumbnail.Location = new Point(117, 139);
            tblThumbnail.Name = "tblThumbnail";
            tblThumbnail.Size = new Size(192, 20);
            tblThumbnail.TabIndex = 105;
            // 
            // ctrCRMSave
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(lblThumbnail);
            Controls.Add(btnBrowseThumbnail);
            Controls.Add(tblThumbnail);
            Controls.Add(BtnGetFields);
            Controls.Add(TabControl2);
            Controls.Add(numObjectId);
            Controls.Add(lblObjectId);
            Controls.Add(numRecordId);
            Controls.Add(lblRecordId);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Controls.Add(lblParameters);
            Name = "ctrCRMSave";
            Size = new Size(585, 531);
            Load += ctrRecordInfo_Load;
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ((ISupportInitialize)numObjectId).EndInit();
            ((ISupportInitialize)numRecordId).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
