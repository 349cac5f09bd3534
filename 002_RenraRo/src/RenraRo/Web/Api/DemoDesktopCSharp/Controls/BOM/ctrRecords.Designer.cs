using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrRecords : System.Windows.Forms.UserControl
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
            components = new System.ComponentModel.Container();
            txtJSON = new RichTextBox();
            grvProperties = new DataGridView();
            grvObjects = new DataGridView();
            splObjGr1 = new SplitContainer();
            TabPage3 = new TabPage();
            TabModule1 = new TabControl();
            TabPage4 = new TabPage();
            GroupBoxModule1 = new GroupBox();
            menuCopySelectedValue1 = new ToolStripMenuItem();
            ContextMenuStrip1 = new ContextMenuStrip(components);
            txtViewName = new TextBox();
            lblViewName = new Label();
            cmbGetLatest = new ComboBox();
            numViewConfigId = new NumericUpDown();
            lblViewConfigId = new Label();
            numLevel = new NumericUpDown();
            lblLevel = new Label();
            lblGetLatest = new Label();
            numRecordId = new NumericUpDown();
            lblRecordId = new Label();
            numObjectId = new NumericUpDown();
            lblObjectId = new Label();
            numVersionIndex = new NumericUpDown();
            lblVersionIndex = new Label();
            numConfigId = new NumericUpDown();
            lblConfigId = new Label();
            btnExecute = new Button();
            lblParameters = new Label();
            lblDescription = new Label();
            lblTitle = new Label();
            ((System.ComponentModel.ISupportInitialize)grvProperties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)grvObjects).BeginInit();
            ((System.ComponentModel.ISupportInitialize)splObjGr1).BeginInit();
            splObjGr1.Panel1.SuspendLayout();
            splObjGr1.Panel2.SuspendLayout();
            splObjGr1.SuspendLayout();
            TabPage3.SuspendLayout();
            TabModule1.SuspendLayout();
            TabPage4.SuspendLayout();
            GroupBoxModule1.SuspendLayout();
            ContextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numViewConfigId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numLevel).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numRecordId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numVersionIndex).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numConfigId).BeginInit();
            SuspendLayout();
            // 
            // txtJSON
            // 
            txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtJSON.BorderStyle = BorderStyle.None;
            txtJSON.Location = new Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new Size(534, 281);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // grvProperties
            // 
            grvProperties.AllowUserToAddRows = false;
            grvProperties.AllowUserToDeleteRows = false;
            grvProperties.AllowUserToResizeRows = false;
            grvProperties.BorderStyle = BorderStyle.None;
            grvProperties.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grvProperties.Dock = DockStyle.Fill;
            grvProperties.Location = new Point(0, 0);
            grvProperties.MultiSelect = false;
            grvProperties.Name = "grvProperties";
            grvProperties.ReadOnly = true;
            grvProperties.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            grvProperties.Size = new Size(309, 281);
            grvProperties.TabIndex = 26;
            // 
            // grvObjects
            // 
            grvObjects.AllowUserToAddRows = false;
            grvObjects.AllowUserToDeleteRows = false;
            grvObjects.AllowUserToResizeRows = false;
            grvObjects.BorderStyle = BorderStyle.None;
            grvObjects.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grvObjects.Dock = DockStyle.Fill;
            grvObjects.Location = new Point(0, 0);
            grvObjects.MultiSelect = false;
            grvObjects.Name = "grvObjects";
            grvObjects.ReadOnly = true;
            grvObjects.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            grvObjects.Size = new Size(221, 281);
            grvObjects.TabIndex = 25;
            grvObjects.CellMouseDown += new DataGridViewCellMouseEventHandler(grvObjects_CellMouseDown);
            grvObjects.Click += new System.EventHandler(grvObjects_Click);
            // 
            // splObjGr1
            // 
            splObjGr1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            splObjGr1.Location = new Point(6, 6);
            splObjGr1.Name = "splObjGr1";
            // 
            // splObjGr1.Panel1
            // 
            splObjGr1.Panel1.Controls.Add(grvObjects);
            // 
            // splObjGr1.Panel2
            // 
            splObjGr1.Panel2.Controls.Add(grvProperties);
            splObjGr1.Size = new Size(534, 281);
            splObjGr1.SplitterDistance = 221;
            splObjGr1.TabIndex = 25;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(splObjGr1);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(546, 293);
            TabPage3.TabIndex = 0;
            TabPage3.Text = "Grid";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // TabModule1
            // 
            TabModule1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            TabModule1.Controls.Add(TabPage3);
            TabModule1.Controls.Add(TabPage4);
            TabModule1.Location = new Point(6, 19);
            TabModule1.Name = "TabModule1";
            TabModule1.SelectedIndex = 0;
            TabModule1.Size = new Size(554, 319);
            TabModule1.TabIndex = 6;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new Padding(3);
            TabPage4.Size = new Size(546, 293);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // GroupBoxModule1
            // 
            GroupBoxModule1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            GroupBoxModule1.Controls.Add(TabModule1);
            GroupBoxModule1.Location = new Point(3, 246);
            GroupBoxModule1.Name = "GroupBoxModule1";
            GroupBoxModule1.Size = new Size(566, 344);
            GroupBoxModule1.TabIndex = 144;
            GroupBoxModule1.TabStop = false;
            GroupBoxModule1.Text = "Results";
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new Size(154, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(155, 26);
            ContextMenuStrip1.Click += new System.EventHandler(ContextMenuStrip1_Click);
            // 
            // txtViewName
            // 
            txtViewName.Location = new Point(124, 174);
            txtViewName.MaxLength = 200;
            txtViewName.Name = "txtViewName";
            txtViewName.Size = new Size(101, 20);
            txtViewName.TabIndex = 125;
            // 
            // lblViewName
            // 
            lblViewName.AutoSize = true;
            lblViewName.Location = new Point(27, 177);
            lblViewName.Name = "lblViewName";
            lblViewName.Size = new Size(61, 13);
            lblViewName.TabIndex = 143;
            lblViewName.Text = "View Name";
            // 
            // cmbGetLatest
            // 
            cmbGetLatest.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbGetLatest.FormattingEnabled = true;
            cmbGetLatest.Location = new Point(400, 117);
            cmbGetLatest.Name = "cmbGetLatest";
            cmbGetLatest.Size = new Size(101, 21);
            cmbGetLatest.TabIndex = 128;
            // 
            // numViewConfigId
            // 
            numViewConfigId.Location = new Point(400, 172);
            numViewConfigId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numViewConfigId.Name = "numViewConfigId";
            numViewConfigId.Size = new Size(101, 20);
            numViewConfigId.TabIndex = 130;
            numViewConfigId.TextAlign = HorizontalAlignment.Center;
            // 
            // lblViewConfigId
            // 
            lblViewConfigId.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblViewConfigId.AutoSize = true;
            lblViewConfigId.Location = new Point(287, 174);
            lblViewConfigId.Name = "lblViewConfigId";
            lblViewConfigId.Size = new Size(75, 13);
            lblViewConfigId.TabIndex = 142;
            lblViewConfigId.Text = "View Config Id";
            // 
            // numLevel
            // 
            numLevel.Location = new Point(400, 144);
            numLevel.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numLevel.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numLevel.Name = "numLevel";
            numLevel.Size = new Size(101, 20);
            numLevel.TabIndex = 129;
            numLevel.TextAlign = HorizontalAlignment.Center;
            numLevel.Value = new decimal(new int[] { 2, 0, 0, 0 });
            // 
            // lblLevel
            // 
            lblLevel.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblLevel.AutoSize = true;
            lblLevel.Location = new Point(287, 146);
            lblLevel.Name = "lblLevel";
            lblLevel.Size = new Size(33, 13);
            lblLevel.TabIndex = 141;
            lblLevel.Text = "Level";
            // 
            // lblGetLatest
            // 
            lblGetLatest.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblGetLatest.AutoSize = true;
            lblGetLatest.Location = new Point(287, 120);
            lblGetLatest.Name = "lblGetLatest";
            lblGetLatest.Size = new Size(56, 13);
            lblGetLatest.TabIndex = 140;
            lblGetLatest.Text = "Get Latest";
            // 
            // numRecordId
            // 
            numRecordId.Location = new Point(124, 139);
            numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numRecordId.Name = "numRecordId";
            numRecordId.Size = new Size(101, 20);
            numRecordId.TabIndex = 124;
            numRecordId.TextAlign = HorizontalAlignment.Center;
            numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblRecordId
            // 
            lblRecordId.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblRecordId.AutoSize = true;
            lblRecordId.Location = new Point(27, 146);
            lblRecordId.Name = "lblRecordId";
            lblRecordId.Size = new Size(54, 13);
            lblRecordId.TabIndex = 139;
            lblRecordId.Text = "Record Id";
            // 
            // numObjectId
            // 
            numObjectId.Location = new Point(124, 113);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new Size(101, 20);
            numObjectId.TabIndex = 123;
            numObjectId.TextAlign = HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblObjectId
            // 
            lblObjectId.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new Point(27, 120);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new Size(50, 13);
            lblObjectId.TabIndex = 138;
            lblObjectId.Text = "Object Id";
            // 
            // numVersionIndex
            // 
            numVersionIndex.Location = new Point(400, 91);
            numVersionIndex.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numVersionIndex.Name = "numVersionIndex";
            numVersionIndex.Size = new Size(101, 20);
            numVersionIndex.TabIndex = 127;
            numVersionIndex.TextAlign = HorizontalAlignment.Center;
            // 
            // lblVersionIndex
            // 
            lblVersionIndex.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblVersionIndex.AutoSize = true;
            lblVersionIndex.Location = new Point(287, 93);
            lblVersionIndex.Name = "lblVersionIndex";
            lblVersionIndex.Size = new Size(71, 13);
            lblVersionIndex.TabIndex = 137;
            lblVersionIndex.Text = "Version Index";
            // 
            // numConfigId
            // 
            numConfigId.Location = new Point(124, 86);
            numConfigId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numConfigId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numConfigId.Name = "numConfigId";
            numConfigId.Size = new Size(101, 20);
            numConfigId.TabIndex = 122;
            numConfigId.TextAlign = HorizontalAlignment.Center;
            numConfigId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblConfigId
            // 
            lblConfigId.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblConfigId.AutoSize = true;
            lblConfigId.Location = new Point(27, 93);
            lblConfigId.Name = "lblConfigId";
            lblConfigId.Size = new Size(49, 13);
            lblConfigId.TabIndex = 136;
            lblConfigId.Text = "Config Id";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExecute.Location = new Point(461, 217);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new Size(101, 23);
            btnExecute.TabIndex = 131;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
            lblParameters.Location = new Point(27, 62);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new Size(70, 13);
            lblParameters.TabIndex = 134;
            lblParameters.Text = "Parameters";
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new Point(27, 29);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(157, 13);
            lblDescription.TabIndex = 133;
            lblDescription.Text = "Get Records for a specific BOM";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
            lblTitle.Location = new Point(27, 6);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(54, 13);
            lblTitle.TabIndex = 132;
            lblTitle.Text = "Records";
            // 
            // ctrRecords
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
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
            Name = "ctrRecords";
            Size = new Size(572, 596);
            Load += new System.EventHandler(ctrRecords_Load);
            ((System.ComponentModel.ISupportInitialize)grvProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)grvObjects).EndInit();
            splObjGr1.Panel1.ResumeLayout(false);
            splObjGr1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)splObjGr1).EndInit();
            splObjGr1.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            TabModule1.ResumeLayout(false);
            TabPage4.ResumeLayout(false);
            GroupBoxModule1.ResumeLayout(false);
            ContextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numViewConfigId).EndInit();
            ((System.ComponentModel.ISupportInitialize)numLevel).EndInit();
            ((System.ComponentModel.ISupportInitialize)numRecordId).EndInit();
            ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            ((System.ComponentModel.ISupportInitialize)numVersionIndex).EndInit();
            ((System.ComponentModel.ISupportInitialize)numConfigId).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.DataGridView grvProperties;
        internal System.Windows.Forms.DataGridView grvObjects;
        internal System.Windows.Forms.SplitContainer splObjGr1;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.TabControl TabModule1;
        internal System.Windows.Forms.TabPage TabPage4;
        internal System.Windows.Forms.GroupBox GroupBoxModule1;
        internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.TextBox txtViewName;
        public System.Windows.Forms.Label lblViewName;
        internal System.Windows.Forms.ComboBox cmbGetLatest;
        internal System.Windows.Forms.NumericUpDown numViewConfigId;
        internal System.Windows.Forms.Label lblViewConfigId;
        internal System.Windows.Forms.NumericUpDown numLevel;
        internal System.Windows.Forms.Label lblLevel;
        internal System.Windows.Forms.Label lblGetLatest;
        internal System.Windows.Forms.NumericUpDown numRecordId;
        internal System.Windows.Forms.Label lblRecordId;
        internal System.Windows.Forms.NumericUpDown numObjectId;
        internal System.Windows.Forms.Label lblObjectId;
        internal System.Windows.Forms.NumericUpDown numVersionIndex;
        internal System.Windows.Forms.Label lblVersionIndex;
        internal System.Windows.Forms.NumericUpDown numConfigId;
        internal System.Windows.Forms.Label lblConfigId;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;
    }
}
