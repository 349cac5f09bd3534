/*
 * Builds the control's layout: a numeric object id input limited to 1 through 1000000, an Execute
 * button, and a Results group box holding tabs with a read-only grid and a read-only JSON text
 * box. InitializeComponent also wires the button click, the grid's CellMouseDown, the context menu
 * click and the Load event to the handlers in the other half of the partial class.
 */
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectFieldGroupsByObjectId : UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // Checked for null because the container is created only inside InitializeComponent.
            if (disposing && components is object)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        internal GroupBox GroupBox1;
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            GroupBox1 = new GroupBox();
            TabControl2 = new TabControl();
            TabPage3 = new TabPage();
            grdResult = new DataGridView();
            TabPage4 = new TabPage();
            txtJSON = new RichTextBox();
            btnExecute = new Button();
            numObjectId = new NumericUpDown();
            lblParameters = new Label();
            lblObjectId = new Label();
            lblDescription = new Label();
            lblTitle = new Label();
            ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
            menuCopySelectedValue1 = new ToolStripMenuItem();
            GroupBox1.SuspendLayout();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            GroupBox1.Controls.Add(TabControl2);
            GroupBox1.Location = new Point(17, 187);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(539, 272);
            GroupBox1.TabIndex = 13;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Results";
            // 
            // TabControl2
            // 
            TabControl2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage4);
            TabControl2.Location = new Point(6, 19);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new Size(527, 247);
            TabControl2.TabIndex = 3;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(519, 221);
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
            grdResult.Size = new Size(507, 209);
            grdResult.TabIndex = 0;
            grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new Padding(3);
            TabPage4.Size = new Size(519, 221);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtJSON.BorderStyle = BorderStyle.None;
            txtJSON.Location = new Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new Size(507, 209);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExecute.Location = new Point(481, 158);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new Size(75, 23);
            btnExecute.TabIndex = 12;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // 
            // numObjectId
            // 
            numObjectId.Location = new Point(126, 113);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new Size(100, 20);
            numObjectId.TabIndex = 11;
            numObjectId.TextAlign = HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblParameters.Location = new Point(26, 84);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new Size(70, 13);
            lblParameters.TabIndex = 17;
            lblParameters.Text = "Parameters";
            // 
            // lblObjectId
            // 
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new Point(36, 115);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new Size(50, 13);
            lblObjectId.TabIndex = 16;
            lblObjectId.Text = "Object Id";
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new Point(26, 43);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(146, 13);
            lblDescription.TabIndex = 15;
            lblDescription.Text = "Get object groups by objectId";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblTitle.Location = new Point(26, 20);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(88, 13);
            lblTitle.TabIndex = 14;
            lblTitle.Text = "Object Groups";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(181, 48);
            ContextMenuStrip1.Click += new System.EventHandler(ContextMenuStrip1_Click);
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new Size(180, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ctrObjectFieldGroupsByObjectId
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(GroupBox1);
            Controls.Add(btnExecute);
            Controls.Add(numObjectId);
            Controls.Add(lblParameters);
            Controls.Add(lblObjectId);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrObjectFieldGroupsByObjectId";
            Size = new Size(572, 478);
            Load += new System.EventHandler(ctrObjectFieldGroupsByObjectId_Load);
            GroupBox1.ResumeLayout(false);
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
