using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrBomSave : global::System.Windows.Forms.UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components is object)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components = null;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new global::System.ComponentModel.Container();
            txtJSON = new System.Windows.Forms.RichTextBox();
            grvProperties = new global::System.Windows.Forms.DataGridView();
            grvObjects = new global::System.Windows.Forms.DataGridView();
            splObjGr1 = new global::System.Windows.Forms.SplitContainer();
            TabPage3 = new global::System.Windows.Forms.TabPage();
            TabModule1 = new global::System.Windows.Forms.TabControl();
            TabPage4 = new global::System.Windows.Forms.TabPage();
            GroupBoxModule1 = new global::System.Windows.Forms.GroupBox();
            menuCopySelectedValue1 = new global::System.Windows.Forms.ToolStripMenuItem();
            ContextMenuStrip1 = new global::System.Windows.Forms.ContextMenuStrip(components);
            txtViewName = new global::System.Windows.Forms.TextBox();
            lblViewName = new global::System.Windows.Forms.Label();
            cmbGetLatest = new global::System.Windows.Forms.ComboBox();
            numViewConfigId = new global::System.Windows.Forms.NumericUpDown();
            lblViewConfigId = new global::System.Windows.Forms.Label();
            numLevel = new global::System.Windows.Forms.NumericUpDown();
            lblLevel = new global::System.Windows.Forms.Label();
            lblGetLatest = new global::System.Windows.Forms.Label();
            numRecordId = new global::System.Windows.Forms.NumericUpDown();
            lblRecordId = new global::System.Windows.Forms.Label();
            numObjectId = new global::System.Windows.Forms.NumericUpDown();
            lblObjectId = new global::System.Windows.Forms.Label();
            numVersionIndex = new global::System.Windows.Forms.NumericUpDown();
            lblVersionIndex = new global::System.Windows.Forms.Label();
            numConfigId = new global::System.Windows.Forms.NumericUpDown();
            lblConfigId = new global::System.Windows.Forms.Label();
            btnExecute = new global::System.Windows.Forms.Button();
            lblParameters = new global::System.Windows.Forms.Label();
            lblDescription = new global::System.Windows.Forms.Label();
            lblTitle = new global::System.Windows.Forms.Label();
            btnSave = new global::System.Windows.Forms.Button();

            ((global::System.ComponentModel.ISupportInitialize)grvProperties).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)grvObjects).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)splObjGr1).BeginInit();
            splObjGr1.Panel1.SuspendLayout();
            splObjGr1.Panel2.SuspendLayout();
            splObjGr1.SuspendLayout();
            TabPage3.SuspendLayout();
            TabModule1.SuspendLayout();
            TabPage4.SuspendLayout();
            GroupBoxModule1.SuspendLayout();
            ContextMenuStrip1.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)numViewConfigId).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)numLevel).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)numRecordId).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)numVersionIndex).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)numConfigId).BeginInit();
            SuspendLayout();

            Load += new EventHandler(ctrRecords_Load);
            grvObjects.CellMouseDown += new DataGridViewCellMouseEventHandler(grvObjects_CellMouseDown);
            grvObjects.Click += new EventHandler(grvObjects_Click);
            btnExecute.Click += new EventHandler(btnExecute_Click);
            btnSave.Click += new EventHandler(btnSave_Click);
            ContextMenuStrip1.Click += new EventHandler(ContextMenuStrip1_Click);

            // 
            // txtJSON
            // 
            txtJSON.BorderStyle = global::System.Windows.Forms.BorderStyle.None;
            txtJSON.Dock = global::System.Windows.Forms.DockStyle.Fill;
            txtJSON.Location = new global::System.Drawing.Point(3, 3);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new global::System.Drawing.Size(540, 252);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // grvProperties
            // 
            grvProperties.AllowUserToAddRows = false;
            grvProperties.AllowUserToDeleteRows = false;
            grvProperties.AllowUserToResizeRows = false;
            grvProperties.BorderStyle = global::System.Windows.Forms.BorderStyle.None;
            grvProperties.ColumnHeadersHeightSizeMode = global::System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grvProperties.Dock = global::System.Windows.Forms.DockStyle.Fill;
            grvProperties.Location = new global::System.Drawing.Point(0, 0);
            grvProperties.MultiSelect = false;
            grvProperties.Name = "grvProperties";
            grvProperties.SelectionMode = global::System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            grvProperties.Size = new global::System.Drawing.Size(313, 252);
            grvProperties.TabIndex = 26;
            // 
            // grvObjects
            // 
            grvObjects.AllowUserToAddRows = false;
            grvObjects.AllowUserToDeleteRows = false;
            grvObjects.AllowUserToResizeRows = false;
            grvObjects.BorderStyle = global::System.Windows.Forms.BorderStyle.None;
            grvObjects.ColumnHeadersHeightSizeMode = global::System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grvObjects.Dock = global::System.Windows.Forms.DockStyle.Fill;
            grvObjects.Location = new global::System.Drawing.Point(0, 0);
            grvObjects.MultiSelect = false;
            grvObjects.Name = "grvObjects";
            grvObjects.ReadOnly = true;
            grvObjects.SelectionMode = global::System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            grvObjects.Size = new global::System.Drawing.Size(223, 252);
            grvObjects.TabIndex = 25;
            // 
            // splObjGr1
            // 
            splObjGr1.Dock = global::System.Windows.Forms.DockStyle.Fill;
            splObjGr1.Location = new global::System.Drawing.Point(3, 3);
            splObjGr1.Name = "splObjGr1";
            // 
            // splObjGr1.Panel1
            // 
            splObjGr1.Panel1.Controls.Add(grvObjects);
            // 
            // splObjGr1.Panel2
            // 
            splObjGr1.Panel2.Controls.Add(grvProperties);
            splObjGr1.Size = new global::System.Drawing.Size(540, 252);
            splObjGr1.SplitterDistance = 223;
            splObjGr1.TabIndex = 25;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(splObjGr1);
            TabPage3.Location = new global::System.Drawing.Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new global::System.Windows.Forms.Padding(3);
            TabPage3.Size = new global::System.Drawing.Size(546, 258);
            TabPage3.TabIndex = 0;
            TabPage3.Text = "Grid";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // TabModule1
            // 
            TabModule1.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            TabModule1.Controls.Add(TabPage3);
            TabModule1.Controls.Add(TabPage4);
            TabModule1.Location = new global::System.Drawing.Point(6, 19);
            TabModule1.Name = "TabModule1";
            TabModule1.SelectedIndex = 0;
            TabModule1.Size = new global::System.Drawing.Size(554, 284);
            TabModule1.TabIndex = 6;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new global::System.Drawing.Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new global::System.Windows.Forms.Padding(3);
            TabPage4.Size = new global::System.Drawing.Size(546, 258);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // GroupBoxModule1
            // 
            GroupBoxModule1.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            GroupBoxModule1.Controls.Add(TabModule1);
            GroupBoxModule1.Location = new global::System.Drawing.Point(3, 281);
            GroupBoxModule1.Name = "GroupBoxModule1";
            GroupBoxModule1.Size = new global::System.Drawing.Size(566, 309);
            GroupBoxModule1.TabIndex = 144;
            GroupBoxModule1.TabStop = false;
            GroupBoxModule1.Text = "Results";
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new global::System.Drawing.Size(154, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new global::System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new global::System.Drawing.Size(155, 26);
            // 
            // txtViewName
            // 
            txtViewName.Location = new global::System.Drawing.Point(124, 175);
            txtViewName.MaxLength = 200;
            txtViewName.Name = "txtViewName";
            txtViewName.Size = new global::System.Drawing.Size(101, 20);
            txtViewName.TabIndex = 125;
            // 
            // lblViewName
            // 
            lblViewName.AutoSize = true;
            lblViewName.Location = new global::System.Drawing.Point(27, 178);
            lblViewName.Name = "lblViewName";
            lblViewName.Size = new global::System.Drawing.Size(61, 13);
            lblViewName.TabIndex = 143;
            lblViewName.Text = "View Name";
            // 
            // cmbGetLatest
            // 
            cmbGetLatest.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            cmbGetLatest.FormattingEnabled = true;
            cmbGetLatest.Location = new global::System.Drawing.Point(400, 117);
            cmbGetLatest.Name = "cmbGetLatest";
            cmbGetLatest.Size = new global::System.Drawing.Size(101, 21);
            cmbGetLatest.TabIndex = 128;
            // 
            // numViewConfigId
            // 
            numViewConfigId.Location = new global::System.Drawing.Point(400, 172);
            numViewConfigId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numViewConfigId.Name = "numViewConfigId";
            numViewConfigId.Size = new global::System.Drawing.Size(101, 20);
            numViewConfigId.TabIndex = 130;
            numViewConfigId.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // lblViewConfigId
            // 
            lblViewConfigId.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblViewConfigId.AutoSize = true;
            lblViewConfigId.Location = new global::System.Drawing.Point(287, 174);
            lblViewConfigId.Name = "lblViewConfigId";
            lblViewConfigId.Size = new global::System.Drawing.Size(75, 13);
            lblViewConfigId.TabIndex = 142;
            lblViewConfigId.Text = "View Config Id";
            // 
            // numLevel
            // 
            numLevel.Location = new global::System.Drawing.Point(400, 144);
            numLevel.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numLevel.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numLevel.Name = "numLevel";
            numLevel.Size = new global::System.Drawing.Size(101, 20);
            numLevel.TabIndex = 129;
            numLevel.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            numLevel.Value = new decimal(new int[] { 2, 0, 0, 0 });
            // 
            // lblLevel
            // 
            lblLevel.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblLevel.AutoSize = true;
            lblLevel.Location = new global::System.Drawing.Point(287, 146);
            lblLevel.Name = "lblLevel";
            lblLevel.Size = new global::System.Drawing.Size(33, 13);
            lblLevel.TabIndex = 141;
            lblLevel.Text = "Level";
            // 
            // lblGetLatest
            // 
            lblGetLatest.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblGetLatest.AutoSize = true;
            lblGetLatest.Location = new global::System.Drawing.Point(287, 120);
            lblGetLatest.Name = "lblGetLatest";
            lblGetLatest.Size = new global::System.Drawing.Size(56, 13);
            lblGetLatest.TabIndex = 140;
            lblGetLatest.Text = "Get Latest";
            // 
            // numRecordId
            // 
            numRecordId.Location = new global::System.Drawing.Point(124, 139);
            numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numRecordId.Name = "numRecordId";
            numRecordId.Size = new global::System.Drawing.Size(101, 20);
            numRecordId.TabIndex = 124;
            numRecordId.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblRecordId
            // 
            lblRecordId.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblRecordId.AutoSize = true;
            lblRecordId.Location = new global::System.Drawing.Point(27, 146);
            lblRecordId.Name = "lblRecordId";
            lblRecordId.Size = new global::System.Drawing.Size(54, 13);
            lblRecordId.TabIndex = 139;
            lblRecordId.Text = "Record Id";
            // 
            // numObjectId
            // 
            numObjectId.Location = new global::System.Drawing.Point(124, 113);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new global::System.Drawing.Size(101, 20);
            numObjectId.TabIndex = 123;
            numObjectId.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblObjectId
            // 
            lblObjectId.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new global::System.Drawing.Point(27, 120);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new global::System.Drawing.Size(50, 13);
            lblObjectId.TabIndex = 138;
            lblObjectId.Text = "Object Id";
            // 
            // numVersionIndex
            // 
            numVersionIndex.Location = new global::System.Drawing.Point(400, 91);
            numVersionIndex.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numVersionIndex.Name = "numVersionIndex";
            numVersionIndex.Size = new global::System.Drawing.Size(101, 20);
            numVersionIndex.TabIndex = 127;
            numVersionIndex.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // lblVersionIndex
            // 
            lblVersionIndex.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblVersionIndex.AutoSize = true;
            lblVersionIndex.Location = new global::System.Drawing.Point(287, 93);
            lblVersionIndex.Name = "lblVersionIndex";
            lblVersionIndex.Size = new global::System.Drawing.Size(71, 13);
            lblVersionIndex.TabIndex = 137;
            lblVersionIndex.Text = "Version Index";
            // 
            // numConfigId
            // 
            numConfigId.Location = new global::System.Drawing.Point(124, 86);
            numConfigId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numConfigId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numConfigId.Name = "numConfigId";
            numConfigId.Size = new global::System.Drawing.Size(101, 20);
            numConfigId.TabIndex = 122;
            numConfigId.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            numConfigId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblConfigId
            // 
            lblConfigId.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lblConfigId.AutoSize = true;
            lblConfigId.Location = new global::System.Drawing.Point(27, 93);
            lblConfigId.Name = "lblConfigId";
            lblConfigId.Size = new global::System.Drawing.Size(49, 13);
            lblConfigId.TabIndex = 136;
            lblConfigId.Text = "Config Id";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            btnExecute.Location = new global::System.Drawing.Point(400, 203);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new global::System.Drawing.Size(101, 23);
            btnExecute.TabIndex = 131;
            btnExecute.Text = "GetBomItems";
            btnExecute.UseVisualStyleBackColor = true;
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 8.25f, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, (byte)0);
            lblParameters.Location = new global::System.Drawing.Point(27, 62);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new global::System.Drawing.Size(70, 13);
            lblParameters.TabIndex = 134;
            lblParameters.Text = "Parameters";
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new global::System.Drawing.Point(27, 29);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new global::System.Drawing.Size(157, 13);
            lblDescription.TabIndex = 133;
            lblDescription.Text = "Get Records for a specific BOM";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 8.25f, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, (byte)0);
            lblTitle.Location = new global::System.Drawing.Point(27, 6);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new global::System.Drawing.Size(54, 13);
            lblTitle.TabIndex = 132;
            lblTitle.Text = "Records";
            // 
            // btnSave
            // 
            btnSave.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            btnSave.Location = new global::System.Drawing.Point(400, 242);
            btnSave.Name = "btnSave";
            btnSave.Size = new global::System.Drawing.Size(101, 23);
            btnSave.TabIndex = 145;
            btnSave.Text = "Save Bom Item";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // Controls
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(btnSave);
            Controls.Add(GroupBoxModule1);
            Controls.Add(txtViewName);
            Controls.Add(lblViewName);
            Controls.Add(cmbGetLatest);
            Controls.Add(numViewConfigId);
            Controls.Add(lblViewConfigId);
            Controls.Add(numLevel);
            Controls.Add(lblLevel);
            Controls.Add(lblGetLatest);
            Controls.Add(numRecordId);
            Controls.Add(lblRecordId);
            Controls.Add(numObjectId);
            Controls.Add(lblObjectId);
            Controls.Add(numVersionIndex);
            Controls.Add(lblVersionIndex);
            Controls.Add(numConfigId);
            Controls.Add(lblConfigId);
            Controls.Add(btnExecute);
            Controls.Add(lblParameters);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrBomSave";
            Size = new global::System.Drawing.Size(572, 596);
            ((global::System.ComponentModel.ISupportInitialize)grvProperties).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)grvObjects).EndInit();
            splObjGr1.Panel1.ResumeLayout(false);
            splObjGr1.Panel2.ResumeLayout(false);
            ((global::System.ComponentModel.ISupportInitialize)splObjGr1).EndInit();
            splObjGr1.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            TabModule1.ResumeLayout(false);
            TabPage4.ResumeLayout(false);
            GroupBoxModule1.ResumeLayout(false);
            ContextMenuStrip1.ResumeLayout(false);
            ((global::System.ComponentModel.ISupportInitialize)numViewConfigId).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)numLevel).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)numRecordId).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)numVersionIndex).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)numConfigId).EndInit();
            ResumeLayout(false);
            PerformLayout();

        }

        internal global::System.Windows.Forms.RichTextBox txtJSON;
        internal global::System.Windows.Forms.DataGridView grvProperties;
        internal global::System.Windows.Forms.DataGridView grvObjects;
        internal global::System.Windows.Forms.SplitContainer splObjGr1;
        internal global::System.Windows.Forms.TabPage TabPage3;
        internal global::System.Windows.Forms.TabControl TabModule1;
        internal global::System.Windows.Forms.TabPage TabPage4;
        internal global::System.Windows.Forms.GroupBox GroupBoxModule1;
        internal global::System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal global::System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal global::System.Windows.Forms.TextBox txtViewName;
        public global::System.Windows.Forms.Label lblViewName;
        internal global::System.Windows.Forms.ComboBox cmbGetLatest;
        internal global::System.Windows.Forms.NumericUpDown numViewConfigId;
        internal global::System.Windows.Forms.Label lblViewConfigId;
        internal global::System.Windows.Forms.NumericUpDown numLevel;
        internal global::System.Windows.Forms.Label lblLevel;
        internal global::System.Windows.Forms.Label lblGetLatest;
        internal global::System.Windows.Forms.NumericUpDown numRecordId;
        internal global::System.Windows.Forms.Label lblRecordId;
        internal global::System.Windows.Forms.NumericUpDown numObjectId;
        internal global::System.Windows.Forms.Label lblObjectId;
        internal global::System.Windows.Forms.NumericUpDown numVersionIndex;
        internal global::System.Windows.Forms.Label lblVersionIndex;
        internal global::System.Windows.Forms.NumericUpDown numConfigId;
        internal global::System.Windows.Forms.Label lblConfigId;
        internal global::System.Windows.Forms.Button btnExecute;
        internal global::System.Windows.Forms.Label lblParameters;
        internal global::System.Windows.Forms.Label lblDescription;
        internal global::System.Windows.Forms.Label lblTitle;
        internal global::System.Windows.Forms.Button btnSave;
    }
}
