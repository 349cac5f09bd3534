using System;
using System.ComponentModel;

using System.Drawing;
using System.Windows.Forms;



namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.Tasks
{
    public partial class ctrTaskRecords : System.Windows.Forms.UserControl
    {
        internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.TabPage TabPage4;
        internal System.Windows.Forms.DataGridView grdResult;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.TabControl TabControl2;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.TextBox txtSimpleSearchFor;
        internal System.Windows.Forms.Label lblShowCanceled;
        internal System.Windows.Forms.Label lblPageDisplayed;
        internal System.Windows.Forms.ComboBox cmbShowCanceled;
        internal System.Windows.Forms.NumericUpDown numPageDisplayed;
        internal System.Windows.Forms.Label lblOnlySwItems;
        internal System.Windows.Forms.NumericUpDown numLimitRecords;
        internal System.Windows.Forms.ComboBox cmbFromSw;
        internal System.Windows.Forms.Label lblFromSw;
        internal System.Windows.Forms.ComboBox cmbOnlySwItems;
        internal System.Windows.Forms.Label lblLimitRecords;
        internal System.Windows.Forms.Label lblSimpleSearchFor;
        internal System.Windows.Forms.ComboBox cmbShowCompleted;
        internal System.Windows.Forms.Label lblShowCompleted;
        internal System.Windows.Forms.NumericUpDown numFilterId;
        internal System.Windows.Forms.Label lblFilterId;
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;

        private System.ComponentModel.IContainer components = null;

        // ctrTaskRecords overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
            this.txtJSON = new System.Windows.Forms.RichTextBox();
            this.TabPage4 = new System.Windows.Forms.TabPage();
            this.grdResult = new System.Windows.Forms.DataGridView();
            this.TabPage3 = new System.Windows.Forms.TabPage();
            this.TabControl2 = new System.Windows.Forms.TabControl();
            this.btnExecute = new System.Windows.Forms.Button();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.txtSimpleSearchFor = new System.Windows.Forms.TextBox();
            this.lblShowCanceled = new System.Windows.Forms.Label();
            this.lblPageDisplayed = new System.Windows.Forms.Label();
            this.cmbShowCanceled = new System.Windows.Forms.ComboBox();
            this.numPageDisplayed = new System.Windows.Forms.NumericUpDown();
            this.lblOnlySwItems = new System.Windows.Forms.Label();
            this.numLimitRecords = new System.Windows.Forms.NumericUpDown();
            this.cmbFromSw = new System.Windows.Forms.ComboBox();
            this.lblFromSw = new System.Windows.Forms.Label();
            this.cmbOnlySwItems = new System.Windows.Forms.ComboBox();
            this.lblLimitRecords = new System.Windows.Forms.Label();
            this.lblSimpleSearchFor = new System.Windows.Forms.Label();
            this.cmbShowCompleted = new System.Windows.Forms.ComboBox();
            this.lblShowCompleted = new System.Windows.Forms.Label();
            this.numFilterId = new System.Windows.Forms.NumericUpDown();
            this.lblFilterId = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.lblDescription = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdResult)).BeginInit();
            this.TabPage3.SuspendLayout();
            this.TabControl2.SuspendLayout();
            this.ContextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numPageDisplayed)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numLimitRecords)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numFilterId)).BeginInit();
            this.SuspendLayout();
            // 
            // menuCopySelectedValue1
            // 
            this.menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            this.menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
            this.menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // txtJSON
            // 
            this.txtJSON.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.txtJSON.Location = new System.Drawing.Point(6, 9);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new System.Drawing.Size(516, 264);
            this.txtJSON.TabIndex = 0;
            this.txtJSON.Text = "";
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.txtJSON);
            this.TabPage4.Location = new System.Drawing.Point(4, 22);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage4.Size = new System.Drawing.Size(528, 279);
            this.TabPage4.TabIndex = 1;
            this.TabPage4.Text = "JSON";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // grdResult
            // 
            this.grdResult.AllowUserToAddRows = false;
            this.grdResult.AllowUserToDeleteRows = false;
            this.grdResult.AllowUserToOrderColumns = true;
            this.grdResult.AllowUserToResizeRows = false;
            this.grdResult.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.grdResult.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.grdResult.Location = new System.Drawing.Point(9, 9);
            this.grdResult.MultiSelect = false;
            this.grdResult.Name = "grdResult";
            this.grdResult.ReadOnly = true;
            this.grdResult.Size = new System.Drawing.Size(513, 264);
            this.grdResult.TabIndex = 0;
            this.grdResult.CellMouseDown += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.grdResult_CellMouseDown);
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.grdResult);
            this.TabPage3.Location = new System.Drawing.Point(4, 22);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage3.Size = new System.Drawing.Size(528, 279);
            this.TabPage3.TabIndex = 0;
            this.TabPage3.Text = "Grid";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // TabControl2
            // 
            this.TabControl2.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.TabControl2.Controls.Add(this.TabPage3);
            this.TabControl2.Controls.Add(this.TabPage4);
            this.TabControl2.Location = new System.Drawing.Point(3, 260);
            this.TabControl2.Name = "TabControl2";
            this.TabControl2.SelectedIndex = 0;
            this.TabControl2.Size = new System.Drawing.Size(536, 305);
            this.TabControl2.TabIndex = 130;
            // 
            // btnExecute
            // 
            this.btnExecute.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnExecute.Location = new System.Drawing.Point(464, 231);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new System.Drawing.Size(75, 23);
            this.btnExecute.TabIndex = 129;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuCopySelectedValue1});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
            this.ContextMenuStrip1.Click += new System.EventHandler(this.ContextMenuStrip1_Click);
            // 
            // txtSimpleSearchFor
            // 
            this.txtSimpleSearchFor.Location = new System.Drawing.Point(109, 155);
            this.txtSimpleSearchFor.MaxLength = 200;
            this.txtSimpleSearchFor.Name = "txtSimpleSearchFor";
            this.txtSimpleSearchFor.Size = new System.Drawing.Size(145, 20);
            this.txtSimpleSearchFor.TabIndex = 123;
            // 
            // lblShowCanceled
            // 
            this.lblShowCanceled.AutoSize = true;
            this.lblShowCanceled.Location = new System.Drawing.Point(271, 192);
            this.lblShowCanceled.Name = "lblShowCanceled";
            this.lblShowCanceled.Size = new System.Drawing.Size(84, 13);
            this.lblShowCanceled.TabIndex = 141;
            this.lblShowCanceled.Text = "Show Cancelled";
            // 
            // lblPageDisplayed
            // 
            this.lblPageDisplayed.AutoSize = true;
            this.lblPageDisplayed.Location = new System.Drawing.Point(271, 159);
            this.lblPageDisplayed.Name = "lblPageDisplayed";
            this.lblPageDisplayed.Size = new System.Drawing.Size(81, 13);
            this.lblPageDisplayed.TabIndex = 140;
            this.lblPageDisplayed.Text = "Page Displayed";
            // 
            // cmbShowCanceled
            // 
            this.cmbShowCanceled.FormattingEnabled = true;
            this.cmbShowCanceled.Items.AddRange(new object[] {
            "true",
            "false"});
            this.cmbShowCanceled.Location = new System.Drawing.Point(363, 188);
            this.cmbShowCanceled.Name = "cmbShowCanceled";
            this.cmbShowCanceled.Size = new System.Drawing.Size(78, 21);
            this.cmbShowCanceled.TabIndex = 128;
            // 
            // numPageDisplayed
            // 
            this.numPageDisplayed.Location = new System.Drawing.Point(363, 155);
            this.numPageDisplayed.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numPageDisplayed.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numPageDisplayed.Name = "numPageDisplayed";
            this.numPageDisplayed.Size = new System.Drawing.Size(78, 20);
            this.numPageDisplayed.TabIndex = 127;
            this.numPageDisplayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numPageDisplayed.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblOnlySwItems
            // 
            this.lblOnlySwItems.AutoSize = true;
            this.lblOnlySwItems.Location = new System.Drawing.Point(270, 129);
            this.lblOnlySwItems.Name = "lblOnlySwItems";
            this.lblOnlySwItems.Size = new System.Drawing.Size(77, 13);
            this.lblOnlySwItems.TabIndex = 139;
            this.lblOnlySwItems.Text = "Only SW Items";
            // 
            // numLimitRecords
            // 
            this.numLimitRecords.Location = new System.Drawing.Point(109, 188);
            this.numLimitRecords.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numLimitRecords.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numLimitRecords.Name = "numLimitRecords";
            this.numLimitRecords.Size = new System.Drawing.Size(78, 20);
            this.numLimitRecords.TabIndex = 124;
            this.numLimitRecords.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numLimitRecords.Value = new decimal(new int[] {
            100,
            0,
            0,
            0});
            // 
            // cmbFromSw
            // 
            this.cmbFromSw.FormattingEnabled = true;
            this.cmbFromSw.Items.AddRange(new object[] {
            "true",
            "false"});
            this.cmbFromSw.Location = new System.Drawing.Point(363, 98);
            this.cmbFromSw.Name = "cmbFromSw";
            this.cmbFromSw.Size = new System.Drawing.Size(78, 21);
            this.cmbFromSw.TabIndex = 125;
            // 
            // lblFromSw
            // 
            this.lblFromSw.AutoSize = true;
            this.lblFromSw.Location = new System.Drawing.Point(271, 102);
            this.lblFromSw.Name = "lblFromSw";
            this.lblFromSw.Size = new System.Drawing.Size(51, 13);
            this.lblFromSw.TabIndex = 138;
            this.lblFromSw.Text = "From SW";
            // 
            // cmbOnlySwItems
            // 
            this.cmbOnlySwItems.FormattingEnabled = true;
            this.cmbOnlySwItems.Items.AddRange(new object[] {
            "true",
            "false"});
            this.cmbOnlySwItems.Location = new System.Drawing.Point(363, 125);
            this.cmbOnlySwItems.Name = "cmbOnlySwItems";
            this.cmbOnlySwItems.Size = new System.Drawing.Size(78, 21);
            this.cmbOnlySwItems.TabIndex = 126;
            // 
            // lblLimitRecords
            // 
            this.lblLimitRecords.AutoSize = true;
            this.lblLimitRecords.Location = new System.Drawing.Point(11, 192);
            this.lblLimitRecords.Name = "lblLimitRecords";
            this.lblLimitRecords.Size = new System.Drawing.Size(71, 13);
            this.lblLimitRecords.TabIndex = 137;
            this.lblLimitRecords.Text = "Limit Records";
            // 
            // lblSimpleSearchFor
            // 
            this.lblSimpleSearchFor.AutoSize = true;
            this.lblSimpleSearchFor.Location = new System.Drawing.Point(11, 159);
            this.lblSimpleSearchFor.Name = "lblSimpleSearchFor";
            this.lblSimpleSearchFor.Size = new System.Drawing.Size(93, 13);
            this.lblSimpleSearchFor.TabIndex = 136;
            this.lblSimpleSearchFor.Text = "Simple Search For";
            // 
            // cmbShowCompleted
            // 
            this.cmbShowCompleted.FormattingEnabled = true;
            this.cmbShowCompleted.Items.AddRange(new object[] {
            "true",
            "false"});
            this.cmbShowCompleted.Location = new System.Drawing.Point(109, 125);
            this.cmbShowCompleted.Name = "cmbShowCompleted";
            this.cmbShowCompleted.Size = new System.Drawing.Size(78, 21);
            this.cmbShowCompleted.TabIndex = 122;
            // 
            // lblShowCompleted
            // 
            this.lblShowCompleted.AutoSize = true;
            this.lblShowCompleted.Location = new System.Drawing.Point(11, 129);
            this.lblShowCompleted.Name = "lblShowCompleted";
            this.lblShowCompleted.Size = new System.Drawing.Size(87, 13);
            this.lblShowCompleted.TabIndex = 135;
            this.lblShowCompleted.Text = "Show Completed";
            // 
            // numFilterId
            // 
            this.numFilterId.Location = new System.Drawing.Point(109, 98);
            this.numFilterId.Maximum = new decimal(new int[] {
            10000000,
            0,
            0,
            0});
            this.numFilterId.Minimum = new decimal(new int[] {
            10000000,
            0,
            0,
            -2147483648});
            this.numFilterId.Name = "numFilterId";
            this.numFilterId.Size = new System.Drawing.Size(78, 20);
            this.numFilterId.TabIndex = 121;
            this.numFilterId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // lblFilterId
            // 
            this.lblFilterId.AutoSize = true;
            this.lblFilterId.Location = new System.Drawing.Point(11, 102);
            this.lblFilterId.Name = "lblFilterId";
            this.lblFilterId.Size = new System.Drawing.Size(41, 13);
            this.lblFilterId.TabIndex = 134;
            this.lblFilterId.Text = "Filter Id";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(11, 73);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 133;
            this.lblParameters.Text = "Parameters";
            // 
            // lblDescription
            // 
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new System.Drawing.Point(11, 32);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(123, 13);
            this.lblDescription.TabIndex = 132;
            this.lblDescription.Text = "Gets all records for tasks";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(9, 9);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(41, 13);
            this.lblTitle.TabIndex = 131;
            this.lblTitle.Text = "Tasks";
            // 
            // ctrTaskRecords
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.TabControl2);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.txtSimpleSearchFor);
            this.Controls.Add(this.lblShowCanceled);
            this.Controls.Add(this.lblPageDisplayed);
            this.Controls.Add(this.cmbShowCanceled);
            this.Controls.Add(this.numPageDisplayed);
            this.Controls.Add(this.lblOnlySwItems);
            this.Controls.Add(this.numLimitRecords);
            this.Controls.Add(this.cmbFromSw);
            this.Controls.Add(this.lblFromSw);
            this.Controls.Add(this.cmbOnlySwItems);
            this.Controls.Add(this.lblLimitRecords);
            this.Controls.Add(this.lblSimpleSearchFor);
            this.Controls.Add(this.cmbShowCompleted);
            this.Controls.Add(this.lblShowCompleted);
            this.Controls.Add(this.numFilterId);
            this.Controls.Add(this.lblFilterId);
            this.Controls.Add(this.lblParameters);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrTaskRecords";
            this.Size = new System.Drawing.Size(542, 574);
            this.Load += new System.EventHandler(this.ctrTaskRecords_Load);
            this.TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.grdResult)).EndInit();
            this.TabPage3.ResumeLayout(false);
            this.TabControl2.ResumeLayout(false);
            this.ContextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.numPageDisplayed)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numLimitRecords)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numFilterId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
