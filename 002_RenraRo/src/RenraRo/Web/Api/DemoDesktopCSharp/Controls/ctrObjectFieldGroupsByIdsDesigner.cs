/*
 * Builds the control's layout: two numeric id inputs limited to 1 through 1000000, an Execute
 * button, and a tab control whose Grid and JSON pages hold the read-only result grid and text box.
 * InitializeComponent also wires the button click, the grid's CellMouseDown, the context menu
 * click and the Load event to the handlers in the other half of this partial class.
 */
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectFieldGroupsByIds : UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The context menu is created inside this container, so disposing the container also
            // releases the menu.
            if (disposing && components is object)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        internal TabControl TabControl2;
        internal TabPage TabPage3;
        internal DataGridView grdResult;
        internal TabPage TabPage4;
        internal RichTextBox txtJSON;
        internal NumericUpDown numGroupObjectId;
        internal Label lblGroupObjectId;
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
            TabControl2 = new TabControl();
            TabPage3 = new TabPage();
            grdResult = new DataGridView();
            TabPage4 = new TabPage();
            txtJSON = new RichTextBox();
            numGroupObjectId = new NumericUpDown();
            lblGroupObjectId = new Label();
            btnExecute = new Button();
            numObjectId = new NumericUpDown();
            lblParameters = new Label();
            lblObjectId = new Label();
            lblDescription = new Label();
            lblTitle = new Label();
            ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
            menuCopySelectedValue1 = new ToolStripMenuItem();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)numGroupObjectId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // TabControl2
            // 
            TabControl2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage4);
            TabControl2.Location = new Point(24, 211);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new Size(560, 293);
            TabControl2.TabIndex = 21;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(552, 267);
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
            grdResult.Location = new Point(9, 9);
            grdResult.MultiSelect = false;
            grdResult.Name = "grdResult";
            grdResult.ReadOnly = true;
            grdResult.Size = new Size(537, 258);
            grdResult.TabIndex = 0;
            grdResult.CellMouseDown += new DataGridViewCellMouseEventHandler(grdResult_CellMouseDown);
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new Padding(3);
            TabPage4.Size = new Size(552, 267);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtJSON.Location = new Point(3, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new Size(543, 255);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // numGroupObjectId
            // 
            numGroupObjectId.Location = new Point(143, 154);
            numGroupObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numGroupObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numGroupObjectId.Name = "numGroupObjectId";
            numGroupObjectId.Size = new Size(100, 20);
            numGroupObjectId.TabIndex = 19;
            numGroupObjectId.TextAlign = HorizontalAlignment.Center;
            numGroupObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblGroupObjectId
            // 
            lblGroupObjectId.AutoSize = true;
            lblGroupObjectId.Location = new Point(42, 156);
            lblGroupObjectId.Name = "lblGroupObjectId";
            lblGroupObjectId.Size = new Size(82, 13);
            lblGroupObjectId.TabIndex = 26;
            lblGroupObjectId.Text = "Group Object Id";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExecute.Location = new Point(505, 182);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new Size(75, 23);
            btnExecute.TabIndex = 20;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // 
            // numObjectId
            // 
            numObjectId.Location = new Point(143, 121);
            numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numObjectId.Name = "numObjectId";
            numObjectId.Size = new Size(100, 20);
            numObjectId.TabIndex = 18;
            numObjectId.TextAlign = HorizontalAlignment.Center;
            numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblParameters.Location = new Point(32, 92);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new Size(70, 13);
            lblParameters.TabIndex = 25;
            lblParameters.Text = "Parameters";
            // 
            // lblObjectId
            // 
            lblObjectId.AutoSize = true;
            lblObjectId.Location = new Point(42, 123);
            lblObjectId.Name = "lblObjectId";
            lblObjectId.Size = new Size(50, 13);
            lblObjectId.TabIndex = 24;
            lblObjectId.Text = "Object Id";
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new Point(32, 51);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(249, 13);
            lblDescription.TabIndex = 23;
            lblDescription.Text = "Get single group using object id and group object id";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblTitle.Location = new Point(32, 28);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(88, 13);
            lblTitle.TabIndex = 22;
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
            // ctrObjectFieldGroupsByIds
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(TabControl2);
            Controls.Add(numGroupObjectId);
            Controls.Add(lblGroupObjectId);
            Controls.Add(btnExecute);
            Controls.Add(numObjectId);
            Controls.Add(lblParameters);
            Controls.Add(lblObjectId);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrObjectFieldGroupsByIds";
            Size = new Size(608, 533);
            Load += new System.EventHandler(ctrObjectFieldGroupsByIds_Load);
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)numGroupObjectId).EndInit();
            ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
