using System;
using System.Drawing;
using global::System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    [System.ComponentModel.DesignerCategory("Code")]
    public partial class ctrObjectById : global::System.Windows.Forms.UserControl
    {

        // UserControl overrides dispose to clean up the component list.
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
        private System.ComponentModel.IContainer components;
        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            TabControl2 = new TabControl();
            TabPage3 = new TabPage();
            grdResult = new DataGridView();
            grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
            TabPage4 = new TabPage();
            txtJSON = new RichTextBox();
            btnExecute = new Button();
            btnExecute.Click += new EventHandler(btnExecute_Click);
            numObjectId = new NumericUpDown();
            lblParameters = new Label();
            lblObjectId = new Label();
            lblDescription = new Label();
            lblTitle = new Label();
            ContextMenuStrip1 = new ContextMenuStrip(components);
            menuCopySelectedValue1 = new ToolStripMenuItem();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // TabControl2
            // 
            TabControl2.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage4);
            TabControl2.Location = new Point(3, 174);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new Size(591, 293);
            TabControl2.TabIndex = 24;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(583, 267);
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
            grdResult.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            grdResult.BorderStyle = BorderStyle.None;
            grdResult.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grdResult.Location = new Point(6, 6);
            grdResult.MultiSelect = false;
            grdResult.Name = "grdResult";
            grdResult.ReadOnly = true;
            grdResult.Size = new Size(571, 255);
            grdResult.TabIndex = 0;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new Padding(3);
            TabPage4.Size = new Size(583, 267);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            txtJSON.Location = new Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new Size(571, 255);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Right);
            btnExecute.Location = new Point(505, 145);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new Size(75, 23);
            btnExecute.TabIndex = 19;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            // 
            // numObjectId
            // 
            numObjectId.Location = new Point(127, 106);
            numObjectId.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            numObjectId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new Size(100, 20);
            numObjectId.TabIndex = 18;
            numObjectId.TextAlign = HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, (byte)0);
            lblParameters.Location = new Point(27, 77);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new Size(70, 13);
            lblParameters.TabIndex = 23;
            lblParameters.Text = "Parameters";
            // 
            // lblObjectId
            // 
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new Point(27, 108);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new Size(50, 13);
            lblObjectId.TabIndex = 22;
            lblObjectId.Text = "Object Id";
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new Point(27, 38);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(201, 13);
            lblDescription.TabIndex = 21;
            lblDescription.Text = "This method return a specific object by Id";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, (byte)0);
            lblTitle.Location = new Point(27, 13);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(44, 13);
            lblTitle.TabIndex = 20;
            lblTitle.Text = "Object";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] {
            menuCopySelectedValue1});
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(181, 48);
            ContextMenuStrip1.Click += new EventHandler(ContextMenuStrip1_Click);
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new Size(180, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ctrObjectById
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(TabControl2);
            Controls.Add(btnExecute);
            Controls.Add(numObjectId);
            Controls.Add(lblParameters);
            Controls.Add(lblObjectId);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrObjectById";
            Size = new Size(597, 481);
            Load += new EventHandler(ctrObjectById_Load);
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
        internal TabControl TabControl2;
        internal TabPage TabPage3;
        internal DataGridView grdResult;
        internal TabPage TabPage4;
        internal RichTextBox txtJSON;
        internal Button btnExecute;
        internal NumericUpDown numObjectId;
        internal Label lblParameters;
        internal Label lblObjectId;
        internal Label lblDescription;
        internal Label lblTitle;
        internal ContextMenuStrip ContextMenuStrip1;
        internal ToolStripMenuItem menuCopySelectedValue1;
    }
}
