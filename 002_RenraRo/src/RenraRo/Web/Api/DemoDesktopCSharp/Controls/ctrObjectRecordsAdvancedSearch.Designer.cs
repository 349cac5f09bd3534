using System.ComponentModel;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectRecordsAdvancedSearch
    {
        internal System.Windows.Forms.ComboBox cmbDisplayRichText;
        internal System.Windows.Forms.Label lblDisplayRichText;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.TextBox txtSearchIn;
        internal System.Windows.Forms.TextBox txtSearchFor;
        internal System.Windows.Forms.Label lblSearchIn;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.TabPage TabPage4;
        internal System.Windows.Forms.DataGridView grvProperties;
        internal System.Windows.Forms.Label lblTotal;
        internal System.Windows.Forms.DataGridView grvObjects;
        internal System.Windows.Forms.Panel Panel1;
        internal System.Windows.Forms.Label lblSearchFor;
        internal System.Windows.Forms.SplitContainer splObjGr1;
        internal System.Windows.Forms.TabControl TabModule1;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.GroupBox GroupBoxModule1;
        internal System.Windows.Forms.ComboBox cmbIncludeSubfolders;
        internal System.Windows.Forms.ComboBox cmbShowAll;
        internal System.Windows.Forms.Label lblShowAll;
        internal System.Windows.Forms.Label lblIncludeSubfolder;
        internal System.Windows.Forms.NumericUpDown numObjectId;
        internal System.Windows.Forms.Label lblObjectId;
        internal System.Windows.Forms.NumericUpDown numPageNumber;
        internal System.Windows.Forms.NumericUpDown numItemsPerPage;
        internal System.Windows.Forms.Label lblItemPerPage;
        internal System.Windows.Forms.Label lblPageNumber;
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.ComboBox cmbIncludeCustomFields;
        internal System.Windows.Forms.Label lblIncludeCustomFields;

        Helpers Helpers = new Helpers();
        private string m_strSelectedCell = "";

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.cmbDisplayRichText = new System.Windows.Forms.ComboBox();
            this.lblDisplayRichText = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.txtSearchIn = new System.Windows.Forms.TextBox();
            this.txtSearchFor = new System.Windows.Forms.TextBox();
            this.lblSearchIn = new System.Windows.Forms.Label();
            this.btnExecute = new System.Windows.Forms.Button();
            this.menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.txtJSON = new System.Windows.Forms.RichTextBox();
            this.TabPage4 = new System.Windows.Forms.TabPage();
            this.grvProperties = new System.Windows.Forms.DataGridView();
            this.lblTotal = new System.Windows.Forms.Label();
            this.grvObjects = new System.Windows.Forms.DataGridView();
            this.Panel1 = new System.Windows.Forms.Panel();
            this.lblSearchFor = new System.Windows.Forms.Label();
            this.splObjGr1 = new System.Windows.Forms.SplitContainer();
            this.TabModule1 = new System.Windows.Forms.TabControl();
            this.TabPage3 = new System.Windows.Forms.TabPage();
            this.GroupBoxModule1 = new System.Windows.Forms.GroupBox();
            this.cmbIncludeSubfolders = new System.Windows.Forms.ComboBox();
            this.cmbShowAll = new System.Windows.Forms.ComboBox();
            this.lblShowAll = new System.Windows.Forms.Label();
            this.lblIncludeSubfolder = new System.Windows.Forms.Label();
            this.numObjectId = new System.Windows.Forms.NumericUpDown();
            this.lblObjectId = new System.Windows.Forms.Label();
            this.numPageNumber = new System.Windows.Forms.NumericUpDown();
            this.numItemsPerPage = new System.Windows.Forms.NumericUpDown();
            this.lblItemPerPage = new System.Windows.Forms.Label();
            this.lblPageNumber = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.lblDescription = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.cmbIncludeCustomFields = new System.Windows.Forms.ComboBox();
            this.lblIncludeCustomFields = new System.Windows.Forms.Label();
            this.ContextMenuStrip1.SuspendLayout();
            this.TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grvProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grvObjects)).BeginInit();
            this.Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splObjGr1)).BeginInit();
            this.splObjGr1.Panel1.SuspendLayout();
            this.splObjGr1.Panel2.SuspendLayout();
            this.splObjGr1.SuspendLayout();
            this.TabModule1.SuspendLayout();
            this.TabPage3.SuspendLayout();
            this.GroupBoxModule1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numPageNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numItemsPerPage)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbDisplayRichText
            // 
            this.cmbDisplayRichText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbDisplayRichText.FormattingEnabled = true;
            this.cmbDisplayRichText.Location = new System.Drawing.Point(356, 134);
            this.cmbDisplayRichText.Name = "cmbDisplayRichText";
            this.cmbDisplayRichText.Size = new System.Drawing.Size(78, 21);
            this.cmbDisplayRichText.TabIndex = 58;
            this.cmbDisplayRichText.SelectedValueChanged += new System.EventHandler(this.cmbDisplayRichText_SelectedValueChanged);
            //
            // lblDisplayRichText
            //
            this.lblDisplayRichText.AutoSize = true;
            this.lblDisplayRichText.Location = new System.Drawing.Point(236, 134);
            this.lblDisplayRichText.Name = "lblDisplayRichText";
            this.lblDisplayRichText.Size = new System.Drawing.Size(90, 13);
            this.lblDisplayRichText.TabIndex = 74;
            this.lblDisplayRichText.Text = "Display Rich Text";
            //
            // Label3
            //
            this.Label3.AutoSize = true;
            this.Label3.Enabled = false;
            this.Label3.Location = new System.Drawing.Point(181, 268);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(0, 13);
            this.Label3.TabIndex = 73;
            // 
            // txtSearchIn
            // 
            this.txtSearchIn.Location = new System.Drawing.Point(41, 252);
            this.txtSearchIn.Name = "txtSearchIn";
            this.txtSearchIn.Size = new System.Drawing.Size(393, 20);
            this.txtSearchIn.TabIndex = 62;
            // 
            // txtSearchFor
            // 
            this.txtSearchFor.Location = new System.Drawing.Point(41, 213);
            this.txtSearchFor.Name = "txtSearchFor";
            this.txtSearchFor.Size = new System.Drawing.Size(393, 20);
            this.txtSearchFor.TabIndex = 60;
            // 
            // lblSearchIn
            // 
            this.lblSearchIn.AutoSize = true;
            this.lblSearchIn.Location = new System.Drawing.Point(38, 236);
            this.lblSearchIn.Name = "lblSearchIn";
            this.lblSearchIn.Size = new System.Drawing.Size(221, 13);
            this.lblSearchIn.TabIndex = 72;
            this.lblSearchIn.Text = "Conditions: e.g.: ( Field1 or Field2 ) and Field3";
            // 
            // btnExecute
            // 
            this.btnExecute.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnExecute.Location = new System.Drawing.Point(474, 256);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new System.Drawing.Size(75, 23);
            this.btnExecute.TabIndex = 63;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            // 
            // menuCopySelectedValue1
            // 
            this.menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            this.menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
            this.menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuCopySelectedValue1});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
            this.ContextMenuStrip1.Click += new System.EventHandler(this.ContextMenuStrip1_Click);
            // 
            // txtJSON
            // 
            this.txtJSON.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtJSON.Location = new System.Drawing.Point(6, 6);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new System.Drawing.Size(507, 241);
            this.txtJSON.TabIndex = 0;
            this.txtJSON.Text = "";
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.txtJSON);
            this.TabPage4.Location = new System.Drawing.Point(4, 22);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage4.Size = new System.Drawing.Size(519, 253);
            this.TabPage4.TabIndex = 1;
            this.TabPage4.Text = "JSON";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // grvProperties
            // 
            this.grvProperties.AllowUserToAddRows = false;
            this.grvProperties.AllowUserToDeleteRows = false;
            this.grvProperties.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells;
            this.grvProperties.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.grvProperties.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grvProperties.Location = new System.Drawing.Point(0, 0);
            this.grvProperties.MultiSelect = false;
            this.grvProperties.Name = "grvProperties";
            this.grvProperties.ReadOnly = true;
            this.grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grvProperties.Size = new System.Drawing.Size(291, 241);
            this.grvProperties.TabIndex = 26;
            // 
            // lblTotal
            // 
            this.lblTotal.AutoSize = true;
            this.lblTotal.Enabled = false;
            this.lblTotal.Location = new System.Drawing.Point(0, 4);
            this.lblTotal.Name = "lblTotal";
            this.lblTotal.Size = new System.Drawing.Size(61, 13);
            this.lblTotal.TabIndex = 42;
            this.lblTotal.Text = "Total items:";
            // 
            // grvObjects
            // 
            this.grvObjects.AllowUserToAddRows = false;
            this.grvObjects.AllowUserToDeleteRows = false;
            this.grvObjects.AllowUserToResizeRows = false;
            this.grvObjects.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells;
            this.grvObjects.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grvObjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.grvObjects.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grvObjects.Location = new System.Drawing.Point(0, 0);
            this.grvObjects.MultiSelect = false;
            this.grvObjects.Name = "grvObjects";
            this.grvObjects.ReadOnly = true;
            this.grvObjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grvObjects.Size = new System.Drawing.Size(212, 220);
            this.grvObjects.TabIndex = 25;
            this.grvObjects.CellMouseDown += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.grvObjects_CellMouseDown);
            this.grvObjects.Click += new System.EventHandler(this.grvObjects_Click);
            // 
            // Panel1
            // 
            this.Panel1.Controls.Add(this.lblTotal);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel1.Location = new System.Drawing.Point(0, 220);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new System.Drawing.Size(212, 21);
            this.Panel1.TabIndex = 41;
            // 
            // lblSearchFor
            // 
            this.lblSearchFor.AutoSize = true;
            this.lblSearchFor.Location = new System.Drawing.Point(38, 197);
            this.lblSearchFor.Name = "lblSearchFor";
            this.lblSearchFor.Size = new System.Drawing.Size(286, 13);
            this.lblSearchFor.TabIndex = 71;
            this.lblSearchFor.Text = "Fields: e.g.: [{\"Field1\":\"x\"},{\"Field2\":\"xx\"},{\"Field3\":\"xxx\"} ]";
            // 
            // splObjGr1
            // 
            this.splObjGr1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.splObjGr1.Location = new System.Drawing.Point(6, 6);
            this.splObjGr1.Name = "splObjGr1";
            // 
            // splObjGr1.Panel1
            // 
            this.splObjGr1.Panel1.Controls.Add(this.grvObjects);
            this.splObjGr1.Panel1.Controls.Add(this.Panel1);
            // 
            // splObjGr1.Panel2
            // 
            this.splObjGr1.Panel2.Controls.Add(this.grvProperties);
            this.splObjGr1.Size = new System.Drawing.Size(507, 241);
            this.splObjGr1.SplitterDistance = 212;
            this.splObjGr1.TabIndex = 25;
            // 
            // TabModule1
            // 
            this.TabModule1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.TabModule1.Controls.Add(this.TabPage3);
            this.TabModule1.Controls.Add(this.TabPage4);
            this.TabModule1.Location = new System.Drawing.Point(6, 19);
            this.TabModule1.Name = "TabModule1";
            this.TabModule1.SelectedIndex = 0;
            this.TabModule1.Size = new System.Drawing.Size(527, 279);
            this.TabModule1.TabIndex = 11;
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.splObjGr1);
            this.TabPage3.Location = new System.Drawing.Point(4, 22);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage3.Size = new System.Drawing.Size(519, 253);
            this.TabPage3.TabIndex = 0;
            this.TabPage3.Text = "Grid";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // GroupBoxModule1
            // 
            this.GroupBoxModule1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.GroupBoxModule1.Controls.Add(this.TabModule1);
            this.GroupBoxModule1.Location = new System.Drawing.Point(17, 285);
            this.GroupBoxModule1.Name = "GroupBoxModule1";
            this.GroupBoxModule1.Size = new System.Drawing.Size(539, 304);
            this.GroupBoxModule1.TabIndex = 64;
            this.GroupBoxModule1.TabStop = false;
            this.GroupBoxModule1.Text = "Results";
            // 
            // cmbIncludeSubfolders
            // 
            this.cmbIncludeSubfolders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbIncludeSubfolders.FormattingEnabled = true;
            this.cmbIncludeSubfolders.Location = new System.Drawing.Point(356, 107);
            this.cmbIncludeSubfolders.Name = "cmbIncludeSubfolders";
            this.cmbIncludeSubfolders.Size = new System.Drawing.Size(78, 21);
            this.cmbIncludeSubfolders.TabIndex = 57;
            // 
            // cmbShowAll
            // 
            this.cmbShowAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbShowAll.FormattingEnabled = true;
            this.cmbShowAll.Location = new System.Drawing.Point(356, 80);
            this.cmbShowAll.Name = "cmbShowAll";
            this.cmbShowAll.Size = new System.Drawing.Size(78, 21);
            this.cmbShowAll.TabIndex = 56;
            // 
            // lblShowAll
            // 
            this.lblShowAll.AutoSize = true;
            this.lblShowAll.Location = new System.Drawing.Point(236, 80);
            this.lblShowAll.Name = "lblShowAll";
            this.lblShowAll.Size = new System.Drawing.Size(48, 13);
            this.lblShowAll.TabIndex = 70;
            this.lblShowAll.Text = "Show All";
            // 
            // lblIncludeSubfolder
            // 
            this.lblIncludeSubfolder.AutoSize = true;
            this.lblIncludeSubfolder.Location = new System.Drawing.Point(236, 107);
            this.lblIncludeSubfolder.Name = "lblIncludeSubfolder";
            this.lblIncludeSubfolder.Size = new System.Drawing.Size(95, 13);
            this.lblIncludeSubfolder.TabIndex = 69;
            this.lblIncludeSubfolder.Text = "Include Subfolders";
            // 
            // numObjectId
            // 
            this.numObjectId.Location = new System.Drawing.Point(152, 78);
            this.numObjectId.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numObjectId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numObjectId.Name = "numObjectId";
            this.numObjectId.Size = new System.Drawing.Size(68, 20);
            this.numObjectId.TabIndex = 53;
            this.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numObjectId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblObjectId
            // 
            this.lblObjectId.AutoSize = true;
            this.lblObjectId.Location = new System.Drawing.Point(38, 80);
            this.lblObjectId.Name = "lblObjectId";
            this.lblObjectId.Size = new System.Drawing.Size(50, 13);
            this.lblObjectId.TabIndex = 68;
            this.lblObjectId.Text = "Object Id";
            // 
            // numPageNumber
            // 
            this.numPageNumber.Location = new System.Drawing.Point(152, 104);
            this.numPageNumber.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numPageNumber.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numPageNumber.Name = "numPageNumber";
            this.numPageNumber.Size = new System.Drawing.Size(68, 20);
            this.numPageNumber.TabIndex = 54;
            this.numPageNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numPageNumber.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // numItemsPerPage
            // 
            this.numItemsPerPage.Location = new System.Drawing.Point(152, 131);
            this.numItemsPerPage.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numItemsPerPage.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numItemsPerPage.Name = "numItemsPerPage";
            this.numItemsPerPage.Size = new System.Drawing.Size(68, 20);
            this.numItemsPerPage.TabIndex = 55;
            this.numItemsPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numItemsPerPage.Value = new decimal(new int[] {
            100,
            0,
            0,
            0});
            // 
            // lblItemPerPage
            // 
            this.lblItemPerPage.AutoSize = true;
            this.lblItemPerPage.Location = new System.Drawing.Point(38, 134);
            this.lblItemPerPage.Name = "lblItemPerPage";
            this.lblItemPerPage.Size = new System.Drawing.Size(77, 13);
            this.lblItemPerPage.TabIndex = 67;
            this.lblItemPerPage.Text = "Items per page";
            // 
            // lblPageNumber
            // 
            this.lblPageNumber.AutoSize = true;
            this.lblPageNumber.Location = new System.Drawing.Point(38, 106);
            this.lblPageNumber.Name = "lblPageNumber";
            this.lblPageNumber.Size = new System.Drawing.Size(72, 13);
            this.lblPageNumber.TabIndex = 66;
            this.lblPageNumber.Text = "Page Number";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(27, 50);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 65;
            this.lblParameters.Text = "Parameters";
            // 
            // lblDescription
            // 
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new System.Drawing.Point(27, 37);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(353, 13);
            this.lblDescription.TabIndex = 61;
            this.lblDescription.Text = "Get all records for a specific object and filter the data based on conditions";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(27, 14);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(200, 13);
            this.lblTitle.TabIndex = 59;
            this.lblTitle.Text = "Object Records Advanced Search";
            // 
            // cmbIncludeCustomFields
            // 
            this.cmbIncludeCustomFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbIncludeCustomFields.FormattingEnabled = true;
            this.cmbIncludeCustomFields.Location = new System.Drawing.Point(356, 158);
            this.cmbIncludeCustomFields.Name = "cmbIncludeCustomFields";
            this.cmbIncludeCustomFields.Size = new System.Drawing.Size(78, 21);
            this.cmbIncludeCustomFields.TabIndex = 75;
            //
            // lblIncludeCustomFields
            //
            this.lblIncludeCustomFields.AutoSize = true;
            this.lblIncludeCustomFields.Location = new System.Drawing.Point(236, 161);
            this.lblIncludeCustomFields.Name = "lblIncludeCustomFields";
            this.lblIncludeCustomFields.Size = new System.Drawing.Size(110, 13);
            this.lblIncludeCustomFields.TabIndex = 76;
            this.lblIncludeCustomFields.Text = "Include Custom Fields";
            //
            // ctrObjectRecordsAdvancedSearch
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.cmbIncludeCustomFields);
            this.Controls.Add(this.lblIncludeCustomFields);
            this.Controls.Add(this.cmbDisplayRichText);
            this.Controls.Add(this.lblDisplayRichText);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.txtSearchIn);
            this.Controls.Add(this.txtSearchFor);
            this.Controls.Add(this.lblSearchIn);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblSearchFor);
            this.Controls.Add(this.GroupBoxModule1);
            this.Controls.Add(this.cmbIncludeSubfolders);
            this.Controls.Add(this.cmbShowAll);
            this.Controls.Add(this.lblShowAll);
            this.Controls.Add(this.lblIncludeSubfolder);
            this.Controls.Add(this.numObjectId);
            this.Controls.Add(this.lblObjectId);
            this.Controls.Add(this.numPageNumber);
            this.Controls.Add(this.numItemsPerPage);
            this.Controls.Add(this.lblItemPerPage);
            this.Controls.Add(this.lblPageNumber);
            this.Controls.Add(this.lblParameters);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrObjectRecordsAdvancedSearch";
            this.Size = new System.Drawing.Size(572, 602);
            this.Load += new System.EventHandler(this.ctrObjectRecords_Load);
            this.ContextMenuStrip1.ResumeLayout(false);
            this.TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.grvProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grvObjects)).EndInit();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            this.splObjGr1.Panel1.ResumeLayout(false);
            this.splObjGr1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splObjGr1)).EndInit();
            this.splObjGr1.ResumeLayout(false);
            this.TabModule1.ResumeLayout(false);
            this.TabPage3.ResumeLayout(false);
            this.GroupBoxModule1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numPageNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numItemsPerPage)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
