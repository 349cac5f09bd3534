namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    partial class ctrPropertyCardStructureByID
    {
        /// <summary> 
        /// Variable del diseñador requerida.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Limpiar los recursos que se estén usando.
        /// </summary>
        /// <param name="disposing">true si los recursos administrados se deben desechar; false en caso contrario.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Código generado por el Diseñador de componentes

        /// <summary> 
        /// Método necesario para admitir el Diseñador. No se puede modificar
        /// el contenido de este método con el editor de código.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.lblParameters = new System.Windows.Forms.Label();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
            this.txtJSON = new System.Windows.Forms.RichTextBox();
            this.TabPage4 = new System.Windows.Forms.TabPage();
            this.grvProperties = new System.Windows.Forms.DataGridView();
            this.grvObjects = new System.Windows.Forms.DataGridView();
            this.splObjGr1 = new System.Windows.Forms.SplitContainer();
            this.TabPage3 = new System.Windows.Forms.TabPage();
            this.TabModule1 = new System.Windows.Forms.TabControl();
            this.GroupBoxModule1 = new System.Windows.Forms.GroupBox();
            this.numTabId = new System.Windows.Forms.NumericUpDown();
            this.lblGroupObjectId = new System.Windows.Forms.Label();
            this.numObjectId = new System.Windows.Forms.NumericUpDown();
            this.lblObjectId = new System.Windows.Forms.Label();
            this.numRecordId = new System.Windows.Forms.NumericUpDown();
            this.numFieldGroupId = new System.Windows.Forms.NumericUpDown();
            this.lblFieldGroupId = new System.Windows.Forms.Label();
            this.lblRecordId = new System.Windows.Forms.Label();
            this.Splitter1 = new System.Windows.Forms.Splitter();
            this.btnExecute = new System.Windows.Forms.Button();
            this.lblDescription = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.ContextMenuStrip1.SuspendLayout();
            this.TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grvProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grvObjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splObjGr1)).BeginInit();
            this.splObjGr1.Panel1.SuspendLayout();
            this.splObjGr1.Panel2.SuspendLayout();
            this.splObjGr1.SuspendLayout();
            this.TabPage3.SuspendLayout();
            this.TabModule1.SuspendLayout();
            this.GroupBoxModule1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numTabId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numRecordId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numFieldGroupId)).BeginInit();
            this.SuspendLayout();
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(29, 72);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 105;
            this.lblParameters.Text = "Parameters";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuCopySelectedValue1});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
            this.ContextMenuStrip1.Click += new System.EventHandler(this.ContextMenuStrip1_Click);
            //
            // menuCopySelectedValue1
            //
            this.menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            this.menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
            this.menuCopySelectedValue1.Text = "Copy cell value";
            //
            // txtJSON
            //
            this.txtJSON.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtJSON.Location = new System.Drawing.Point(6, 6);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new System.Drawing.Size(602, 353);
            this.txtJSON.TabIndex = 0;
            this.txtJSON.Text = "";
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.txtJSON);
            this.TabPage4.Location = new System.Drawing.Point(4, 22);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage4.Size = new System.Drawing.Size(614, 365);
            this.TabPage4.TabIndex = 1;
            this.TabPage4.Text = "JSON";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // grvProperties
            // 
            this.grvProperties.AllowUserToAddRows = false;
            this.grvProperties.AllowUserToDeleteRows = false;
            this.grvProperties.AllowUserToResizeRows = false;
            this.grvProperties.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.grvProperties.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grvProperties.Location = new System.Drawing.Point(0, 0);
            this.grvProperties.MultiSelect = false;
            this.grvProperties.Name = "grvProperties";
            this.grvProperties.ReadOnly = true;
            this.grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grvProperties.Size = new System.Drawing.Size(348, 353);
            this.grvProperties.TabIndex = 26;
            // 
            // grvObjects
            // 
            this.grvObjects.AllowUserToAddRows = false;
            this.grvObjects.AllowUserToDeleteRows = false;
            this.grvObjects.AllowUserToResizeRows = false;
            this.grvObjects.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grvObjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.grvObjects.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grvObjects.Location = new System.Drawing.Point(0, 0);
            this.grvObjects.MultiSelect = false;
            this.grvObjects.Name = "grvObjects";
            this.grvObjects.ReadOnly = true;
            this.grvObjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grvObjects.Size = new System.Drawing.Size(250, 353);
            this.grvObjects.TabIndex = 25;
            this.grvObjects.CellMouseDown += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.grvObjects_CellMouseDown);
            this.grvObjects.Click += new System.EventHandler(this.grvObjects_Click);
            // 
            // splObjGr1
            // 
            this.splObjGr1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.splObjGr1.Location = new System.Drawing.Point(6, 6);
            this.splObjGr1.Name = "splObjGr1";
            // 
            // splObjGr1.Panel1
            // 
            this.splObjGr1.Panel1.Controls.Add(this.grvObjects);
            // 
            // splObjGr1.Panel2
            // 
            this.splObjGr1.Panel2.Controls.Add(this.grvProperties);
            this.splObjGr1.Size = new System.Drawing.Size(602, 353);
            this.splObjGr1.SplitterDistance = 250;
            this.splObjGr1.TabIndex = 25;
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.splObjGr1);
            this.TabPage3.Location = new System.Drawing.Point(4, 22);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage3.Size = new System.Drawing.Size(614, 365);
            this.TabPage3.TabIndex = 0;
            this.TabPage3.Text = "Grid";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // TabModule1
            // 
            this.TabModule1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.TabModule1.Controls.Add(this.TabPage3);
            this.TabModule1.Controls.Add(this.TabPage4);
            this.TabModule1.Location = new System.Drawing.Point(6, 19);
            this.TabModule1.Name = "TabModule1";
            this.TabModule1.SelectedIndex = 0;
            this.TabModule1.Size = new System.Drawing.Size(622, 391);
            this.TabModule1.TabIndex = 6;
            // 
            // GroupBoxModule1
            // 
            this.GroupBoxModule1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.GroupBoxModule1.Controls.Add(this.TabModule1);
            this.GroupBoxModule1.Location = new System.Drawing.Point(11, 188);
            this.GroupBoxModule1.Name = "GroupBoxModule1";
            this.GroupBoxModule1.Size = new System.Drawing.Size(634, 416);
            this.GroupBoxModule1.TabIndex = 97;
            this.GroupBoxModule1.TabStop = false;
            this.GroupBoxModule1.Text = "Results";
            // 
            // numTabId
            // 
            this.numTabId.Location = new System.Drawing.Point(357, 135);
            this.numTabId.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numTabId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numTabId.Name = "numTabId";
            this.numTabId.Size = new System.Drawing.Size(100, 20);
            this.numTabId.TabIndex = 95;
            this.numTabId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numTabId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblGroupObjectId
            // 
            this.lblGroupObjectId.AutoSize = true;
            this.lblGroupObjectId.Location = new System.Drawing.Point(244, 137);
            this.lblGroupObjectId.Name = "lblGroupObjectId";
            this.lblGroupObjectId.Size = new System.Drawing.Size(38, 13);
            this.lblGroupObjectId.TabIndex = 104;
            this.lblGroupObjectId.Text = "Tab Id";
            // 
            // numObjectId
            // 
            this.numObjectId.Location = new System.Drawing.Point(116, 105);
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
            this.numObjectId.Size = new System.Drawing.Size(100, 20);
            this.numObjectId.TabIndex = 92;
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
            this.lblObjectId.Location = new System.Drawing.Point(29, 107);
            this.lblObjectId.Name = "lblObjectId";
            this.lblObjectId.Size = new System.Drawing.Size(50, 13);
            this.lblObjectId.TabIndex = 103;
            this.lblObjectId.Text = "Object Id";
            // 
            // numRecordId
            // 
            this.numRecordId.Location = new System.Drawing.Point(116, 135);
            this.numRecordId.Maximum = new decimal(new int[] {
            100000000,
            0,
            0,
            0});
            this.numRecordId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numRecordId.Name = "numRecordId";
            this.numRecordId.Size = new System.Drawing.Size(100, 20);
            this.numRecordId.TabIndex = 93;
            this.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numRecordId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // numFieldGroupId
            // 
            this.numFieldGroupId.Location = new System.Drawing.Point(357, 105);
            this.numFieldGroupId.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numFieldGroupId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numFieldGroupId.Name = "numFieldGroupId";
            this.numFieldGroupId.Size = new System.Drawing.Size(100, 20);
            this.numFieldGroupId.TabIndex = 94;
            this.numFieldGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numFieldGroupId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblFieldGroupId
            // 
            this.lblFieldGroupId.AutoSize = true;
            this.lblFieldGroupId.Location = new System.Drawing.Point(244, 107);
            this.lblFieldGroupId.Name = "lblFieldGroupId";
            this.lblFieldGroupId.Size = new System.Drawing.Size(73, 13);
            this.lblFieldGroupId.TabIndex = 102;
            this.lblFieldGroupId.Text = "Field Group Id";
            // 
            // lblRecordId
            // 
            this.lblRecordId.AutoSize = true;
            this.lblRecordId.Location = new System.Drawing.Point(29, 137);
            this.lblRecordId.Name = "lblRecordId";
            this.lblRecordId.Size = new System.Drawing.Size(54, 13);
            this.lblRecordId.TabIndex = 101;
            this.lblRecordId.Text = "Record Id";
            // 
            // Splitter1
            // 
            this.Splitter1.Location = new System.Drawing.Point(0, 0);
            this.Splitter1.Name = "Splitter1";
            this.Splitter1.Size = new System.Drawing.Size(3, 607);
            this.Splitter1.TabIndex = 100;
            this.Splitter1.TabStop = false;
            // 
            // btnExecute
            // 
            this.btnExecute.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnExecute.Location = new System.Drawing.Point(570, 159);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new System.Drawing.Size(75, 23);
            this.btnExecute.TabIndex = 96;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            // 
            // lblDescription
            // 
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new System.Drawing.Point(29, 37);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(222, 13);
            this.lblDescription.TabIndex = 99;
            this.lblDescription.Text = "Get Property Card structure by using a Tab ID";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(29, 14);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(84, 13);
            this.lblTitle.TabIndex = 98;
            this.lblTitle.Text = "Property Card";
            // 
            // ctrPropertyCardStructureByID
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.lblParameters);
            this.Controls.Add(this.GroupBoxModule1);
            this.Controls.Add(this.numTabId);
            this.Controls.Add(this.lblGroupObjectId);
            this.Controls.Add(this.numObjectId);
            this.Controls.Add(this.lblObjectId);
            this.Controls.Add(this.numRecordId);
            this.Controls.Add(this.numFieldGroupId);
            this.Controls.Add(this.lblFieldGroupId);
            this.Controls.Add(this.lblRecordId);
            this.Controls.Add(this.Splitter1);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrPropertyCardStructureByID";
            this.Size = new System.Drawing.Size(646, 607);
            this.Load += new System.EventHandler(this.ctrGroupsAndFieldsById_Load);
            this.ContextMenuStrip1.ResumeLayout(false);
            this.TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.grvProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grvObjects)).EndInit();
            this.splObjGr1.Panel1.ResumeLayout(false);
            this.splObjGr1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splObjGr1)).EndInit();
            this.splObjGr1.ResumeLayout(false);
            this.TabPage3.ResumeLayout(false);
            this.TabModule1.ResumeLayout(false);
            this.GroupBoxModule1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.numTabId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numRecordId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numFieldGroupId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.TabPage TabPage4;
        internal System.Windows.Forms.DataGridView grvProperties;
        internal System.Windows.Forms.DataGridView grvObjects;
        internal System.Windows.Forms.SplitContainer splObjGr1;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.TabControl TabModule1;
        internal System.Windows.Forms.GroupBox GroupBoxModule1;
        internal System.Windows.Forms.NumericUpDown numTabId;
        internal System.Windows.Forms.Label lblGroupObjectId;
        internal System.Windows.Forms.NumericUpDown numObjectId;
        internal System.Windows.Forms.Label lblObjectId;
        internal System.Windows.Forms.NumericUpDown numRecordId;
        internal System.Windows.Forms.NumericUpDown numFieldGroupId;
        internal System.Windows.Forms.Label lblFieldGroupId;
        internal System.Windows.Forms.Label lblRecordId;
        internal System.Windows.Forms.Splitter Splitter1;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;
    }
}
