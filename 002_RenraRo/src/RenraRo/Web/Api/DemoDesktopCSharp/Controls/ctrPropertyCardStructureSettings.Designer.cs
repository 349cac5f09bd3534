namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrPropertyCardStructureSettings : System.Windows.Forms.UserControl
    {

        // ctrPropertyCardStructureSettings overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components = null;
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal System.Windows.Forms.NumericUpDown numObjectId;
        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.TabPage TabPage4;
        internal System.Windows.Forms.Label lblObjectId;
        internal System.Windows.Forms.DataGridView grvObjects;
        internal System.Windows.Forms.Splitter Splitter1;
        internal System.Windows.Forms.SplitContainer splObjGr1;
        internal System.Windows.Forms.DataGridView grvProperties;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.NumericUpDown numFieldGroupId;
        internal System.Windows.Forms.Label lblFieldGroupId;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.TabControl TabModule1;
        internal System.Windows.Forms.GroupBox GroupBoxModule1;
        internal System.Windows.Forms.TextBox txtRecordGuid;
        internal System.Windows.Forms.Label Label1;
        Helpers Helpers = new Helpers();
        private string m_strSelectedCell = "";

        public ctrPropertyCardStructureSettings()
        {
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            lblParameters = new System.Windows.Forms.Label();
            ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip();
            menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
            numObjectId = new System.Windows.Forms.NumericUpDown();
            txtJSON = new System.Windows.Forms.RichTextBox();
            TabPage4 = new System.Windows.Forms.TabPage();
            lblObjectId = new System.Windows.Forms.Label();
            grvObjects = new System.Windows.Forms.DataGridView();
            Splitter1 = new System.Windows.Forms.Splitter();
            splObjGr1 = new System.Windows.Forms.SplitContainer();
            grvProperties = new System.Windows.Forms.DataGridView();
            TabPage3 = new System.Windows.Forms.TabPage();
            numFieldGroupId = new System.Windows.Forms.NumericUpDown();
            lblFieldGroupId = new System.Windows.Forms.Label();
            btnExecute = new System.Windows.Forms.Button();
            lblDescription = new System.Windows.Forms.Label();
            lblTitle = new System.Windows.Forms.Label();
            TabModule1 = new System.Windows.Forms.TabControl();
            GroupBoxModule1 = new System.Windows.Forms.GroupBox();
            txtRecordGuid = new System.Windows.Forms.TextBox();
            Label1 = new System.Windows.Forms.Label();
            ContextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)grvObjects).BeginInit();
            ((System.ComponentModel.ISupportInitialize)splObjGr1).BeginInit();
            splObjGr1.Panel1.SuspendLayout();
            splObjGr1.Panel2.SuspendLayout();
            splObjGr1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)grvProperties).BeginInit();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numFieldGroupId).BeginInit();
            TabModule1.SuspendLayout();
            GroupBoxModule1.SuspendLayout();
            SuspendLayout();
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            lblParameters.Location = new System.Drawing.Point(17, 86);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new System.Drawing.Size(70, 13);
            lblParameters.TabIndex = 102;
            lblParameters.Text = "Parameters";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
            ContextMenuStrip1.Click += ContextMenuStrip1_Click;
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // numObjectId
            // 
            numObjectId.Location = new System.Drawing.Point(127, 114);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new System.Drawing.Size(100, 20);
            numObjectId.TabIndex = 91;
            numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // txtJSON
            // 
            txtJSON.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None;
            txtJSON.Location = new System.Drawing.Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new System.Drawing.Size(602, 305);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new System.Drawing.Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new System.Windows.Forms.Padding(3);
            TabPage4.Size = new System.Drawing.Size(614, 317);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // lblObjectId
            // 
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new System.Drawing.Point(17, 116);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new System.Drawing.Size(50, 13);
            lblObjectId.TabIndex = 101;
            lblObjectId.Text = "Object Id";
            // 
            // grvObjects
            // 
            grvObjects.AllowUserToAddRows = false;
            grvObjects.AllowUserToDeleteRows = false;
            grvObjects.AllowUserToResizeRows = false;
            grvObjects.BorderStyle = System.Windows.Forms.BorderStyle.None;
            grvObjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grvObjects.Dock = System.Windows.Forms.DockStyle.Fill;
            grvObjects.Location = new System.Drawing.Point(0, 0);
            grvObjects.MultiSelect = false;
            grvObjects.Name = "grvObjects";
            grvObjects.ReadOnly = true;
            grvObjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            grvObjects.Size = new System.Drawing.Size(251, 305);
            grvObjects.TabIndex = 25;
            grvObjects.CellMouseDown += grvObjects_CellMouseDown;
            grvObjects.Click += grvObjects_Click;
            // 
            // Splitter1
            // 
            Splitter1.Location = new System.Drawing.Point(0, 0);
            Splitter1.Name = "Splitter1";
            Splitter1.Size = new System.Drawing.Size(3, 607);
            Splitter1.TabIndex = 96;
            Splitter1.TabStop = false;
            // 
            // splObjGr1
            // 
            splObjGr1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            splObjGr1.Location = new System.Drawing.Point(6, 6);
            splObjGr1.Name = "splObjGr1";
            // 
            // splObjGr1.Panel1
            // 
            splObjGr1.Panel1.Controls.Add(grvObjects);
            // 
            // splObjGr1.Panel2
            // 
            splObjGr1.Panel2.Controls.Add(grvProperties);
            splObjGr1.Size = new System.Drawing.Size(602, 305);
            splObjGr1.SplitterDistance = 251;
            splObjGr1.TabIndex = 25;
            // 
            // grvProperties
            // 
            grvProperties.AllowUserToAddRows = false;
            grvProperties.AllowUserToDeleteRows = false;
            grvProperties.AllowUserToResizeRows = false;
            grvProperties.BorderStyle = System.Windows.Forms.BorderStyle.None;
            grvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grvProperties.Dock = System.Windows.Forms.DockStyle.Fill;
            grvProperties.Location = new System.Drawing.Point(0, 0);
            grvProperties.MultiSelect = false;
            grvProperties.Name = "grvProperties";
            grvProperties.ReadOnly = true;
            grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            grvProperties.Size = new System.Drawing.Size(347, 305);
            grvProperties.TabIndex = 26;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(splObjGr1);
            TabPage3.Location = new System.Drawing.Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new System.Windows.Forms.Padding(3);
            TabPage3.Size = new System.Drawing.Size(614, 317);
            TabPage3.TabIndex = 0;
            TabPage3.Text = "Grid";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // numFieldGroupId
            // 
            numFieldGroupId.Location = new System.Drawing.Point(127, 166);
            numFieldGroupId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numFieldGroupId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numFieldGroupId.Name = "numFieldGroupId";
            numFieldGroupId.Size = new System.Drawing.Size(100, 20);
            numFieldGroupId.TabIndex = 93;
            numFieldGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            numFieldGroupId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblFieldGroupId
            // 
            lblFieldGroupId.AutoSize = true;
            lblFieldGroupId.Location = new System.Drawing.Point(17, 168);
            lblFieldGroupId.Name = "lblFieldGroupId";
            lblFieldGroupId.Size = new System.Drawing.Size(73, 13);
            lblFieldGroupId.TabIndex = 100;
            lblFieldGroupId.Text = "Field Group Id";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            btnExecute.Location = new System.Drawing.Point(570, 207);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 94;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += btnExecute_Click;
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new System.Drawing.Point(17, 41);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new System.Drawing.Size(203, 13);
            lblDescription.TabIndex = 98;
            lblDescription.Text = "Get groups and fields by other parameters";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            lblTitle.Location = new System.Drawing.Point(17, 15);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(84, 13);
            lblTitle.TabIndex = 97;
            lblTitle.Text = "Property Card";
            // 
            // TabModule1
            // 
            TabModule1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            TabModule1.Controls.Add(TabPage3);
            TabModule1.Controls.Add(TabPage4);
            TabModule1.Location = new System.Drawing.Point(6, 19);
            TabModule1.Name = "TabModule1";
            TabModule1.SelectedIndex = 0;
            TabModule1.Size = new System.Drawing.Size(622, 343);
            TabModule1.TabIndex = 5;
            // 
            // GroupBoxModule1
            // 
            GroupBoxModule1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            GroupBoxModule1.Controls.Add(TabModule1);
            GroupBoxModule1.Location = new System.Drawing.Point(11, 236);
            GroupBoxModule1.Name = "GroupBoxModule1";
            GroupBoxModule1.Size = new System.Drawing.Size(634, 368);
            GroupBoxModule1.TabIndex = 95;
            GroupBoxModule1.TabStop = false;
            GroupBoxModule1.Text = "Results";
            // 
            // txtRecordGuid
            // 
            txtRecordGuid.Location = new System.Drawing.Point(127, 140);
            txtRecordGuid.Name = "txtRecordGuid";
            txtRecordGuid.Size = new System.Drawing.Size(260, 20);
            txtRecordGuid.TabIndex = 122;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(14, 143);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(67, 13);
            Label1.TabIndex = 121;
            Label1.Text = "Record Guid";
            // 
            // ctrPropertyCardStructureSettings
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(txtRecordGuid);
            Controls.Add(Label1);
            Controls.Add(GroupBoxModule1);
            Controls.Add(lblParameters);
            Controls.Add(numObjectId);
            Controls.Add(lblObjectId);
            Controls.Add(Splitter1);
            Controls.Add(numFieldGroupId);
            Controls.Add(lblFieldGroupId);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrPropertyCardStructureSettings";
            Size = new System.Drawing.Size(646, 607);
            Load += ctrGroupsAndFieldsSettings_Load;
            ContextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)grvObjects).EndInit();
            splObjGr1.Panel1.ResumeLayout(false);
            splObjGr1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)splObjGr1).EndInit();
            splObjGr1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)grvProperties).EndInit();
            TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numFieldGroupId).EndInit();
            TabModule1.ResumeLayout(false);
            GroupBoxModule1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
