namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
    partial class ctrFileInfo : System.Windows.Forms.UserControl
    {

        internal System.Windows.Forms.TabControl TabControl2;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.DataGridView grdResult;
        internal System.Windows.Forms.TabPage TabPage4;
        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.NumericUpDown numObjectId;
        internal System.Windows.Forms.Label lblObjectId;
        internal System.Windows.Forms.NumericUpDown numRecordId;
        internal System.Windows.Forms.Label lblRecordId;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal System.Windows.Forms.Label lblParameters;

        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            TabControl2 = new System.Windows.Forms.TabControl();
            TabPage3 = new System.Windows.Forms.TabPage();
            grdResult = new System.Windows.Forms.DataGridView();
            TabPage4 = new System.Windows.Forms.TabPage();
            txtJSON = new System.Windows.Forms.RichTextBox();
            numObjectId = new System.Windows.Forms.NumericUpDown();
            lblObjectId = new System.Windows.Forms.Label();
            numRecordId = new System.Windows.Forms.NumericUpDown();
            lblRecordId = new System.Windows.Forms.Label();
            btnExecute = new System.Windows.Forms.Button();
            lblDescription = new System.Windows.Forms.Label();
            lblTitle = new System.Windows.Forms.Label();
            ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
            menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
            lblParameters = new System.Windows.Forms.Label();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numRecordId).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // TabControl2
            // 
            TabControl2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage4);
            TabControl2.Location = new System.Drawing.Point(3, 182);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new System.Drawing.Size(606, 377);
            TabControl2.TabIndex = 96;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new System.Drawing.Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new System.Windows.Forms.Padding(3);
            TabPage3.Size = new System.Drawing.Size(598, 351);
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
            grdResult.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            grdResult.BorderStyle = System.Windows.Forms.BorderStyle.None;
            grdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grdResult.Location = new System.Drawing.Point(6, 6);
            grdResult.MultiSelect = false;
            grdResult.Name = "grdResult";
            grdResult.ReadOnly = true;
            grdResult.Size = new System.Drawing.Size(586, 339);
            grdResult.TabIndex = 0;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new System.Drawing.Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new System.Windows.Forms.Padding(3);
            TabPage4.Size = new System.Drawing.Size(598, 351);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            txtJSON.Location = new System.Drawing.Point(3, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new System.Drawing.Size(589, 339);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // numObjectId
            // 
            numObjectId.Location = new System.Drawing.Point(134, 102);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new System.Drawing.Size(100, 20);
            numObjectId.TabIndex = 93;
            numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblObjectId
            // 
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new System.Drawing.Point(17, 104);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new System.Drawing.Size(50, 13);
            lblObjectId.TabIndex = 100;
            lblObjectId.Text = "Object Id";
            // 
            // numRecordId
            // 
            numRecordId.Location = new System.Drawing.Point(134, 132);
            numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numRecordId.Name = "numRecordId";
            numRecordId.Size = new System.Drawing.Size(100, 20);
            numRecordId.TabIndex = 94;
            numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblRecordId
            // 
            lblRecordId.AutoSize = true;
            lblRecordId.Location = new System.Drawing.Point(17, 134);
            lblRecordId.Name = "lblRecordId";
            lblRecordId.Size = new System.Drawing.Size(54, 13);
            lblRecordId.TabIndex = 99;
            lblRecordId.Text = "Record Id";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            btnExecute.Location = new System.Drawing.Point(530, 153);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 95;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new System.Drawing.Point(17, 37);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new System.Drawing.Size(60, 13);
            lblDescription.TabIndex = 98;
            lblDescription.Text = "Get file info";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new System.Drawing.Point(17, 12);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(84, 13);
            lblTitle.TabIndex = 97;
            lblTitle.Text = "Property Card";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new System.Drawing.Size(181, 48);
            ContextMenuStrip1.Click += new System.EventHandler(ContextMenuStrip1_Click);
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new System.Drawing.Size(180, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblParameters.Location = new System.Drawing.Point(17, 76);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new System.Drawing.Size(70, 13);
            lblParameters.TabIndex = 101;
            lblParameters.Text = "Parameters";
            // 
            // ctrFileInfo
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(TabControl2);
            Controls.Add(numObjectId);
            Controls.Add(lblObjectId);
            Controls.Add(numRecordId);
            Controls.Add(lblRecordId);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Controls.Add(lblParameters);
            Name = "ctrFileInfo";
            Size = new System.Drawing.Size(612, 570);
            Load += new System.EventHandler(ctrFileInfo_Load);
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            ((System.ComponentModel.ISupportInitialize)numRecordId).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
