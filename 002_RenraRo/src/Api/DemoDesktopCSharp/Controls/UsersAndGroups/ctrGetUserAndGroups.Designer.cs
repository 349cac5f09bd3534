using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrGetUserAndGroups : UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new Container();
            GroupBoxModule1 = new GroupBox();
            TabModule1 = new TabControl();
            TabPage3 = new TabPage();
            grdResult = new DataGridView();
            TabPage4 = new TabPage();
            txtJSON = new RichTextBox();
            btnExecute = new Button();
            lblDescription = new Label();
            lblTitle = new Label();
            ContextMenuStrip1 = new ContextMenuStrip(components);
            menuCopySelectedValue1 = new ToolStripMenuItem();
            GroupBoxModule1.SuspendLayout();
            TabModule1.SuspendLayout();
            TabPage3.SuspendLayout();
            ((ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBoxModule1
            // 
            GroupBoxModule1.Anchor = (((AnchorStyles.Top | AnchorStyles.Bottom) | AnchorStyles.Left) | AnchorStyles.Right);
            GroupBoxModule1.Controls.Add(TabModule1);
            GroupBoxModule1.Location = new Point(17, 102);
            GroupBoxModule1.Name = "GroupBoxModule1";
            GroupBoxModule1.Size = new Size(539, 358);
            GroupBoxModule1.TabIndex = 23;
            GroupBoxModule1.TabStop = false;
            GroupBoxModule1.Text = "Results";
            // 
            // TabModule1
            // 
            TabModule1.Anchor = (((AnchorStyles.Top | AnchorStyles.Bottom) | AnchorStyles.Left) | AnchorStyles.Right);
            TabModule1.Controls.Add(TabPage3);
            TabModule1.Controls.Add(TabPage4);
            TabModule1.Location = new Point(6, 19);
            TabModule1.Name = "TabModule1";
            TabModule1.SelectedIndex = 0;
            TabModule1.Size = new Size(527, 333);
            TabModule1.TabIndex = 1;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(519, 307);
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
            grdResult.Anchor = (((AnchorStyles.Top | AnchorStyles.Bottom) | AnchorStyles.Left) | AnchorStyles.Right);
            grdResult.BorderStyle = BorderStyle.None;
            grdResult.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grdResult.Location = new Point(6, 6);
            grdResult.Name = "grdResult";
            grdResult.ReadOnly = true;
            grdResult.Size = new Size(507, 295);
            grdResult.TabIndex = 0;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new Padding(3);
            TabPage4.Size = new Size(519, 307);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = (((AnchorStyles.Top | AnchorStyles.Bottom) | AnchorStyles.Left) | AnchorStyles.Right);
            txtJSON.BorderStyle = BorderStyle.None;
            txtJSON.Location = new Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new Size(507, 295);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
            btnExecute.Location = new Point(481, 73);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new Size(75, 23);
            btnExecute.TabIndex = 20;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += btnExecute_Click;
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new Point(26, 41);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(127, 13);
            lblDescription.TabIndex = 22;
            lblDescription.Text = "Get All Users And Groups";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblTitle.Location = new Point(26, 18);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(109, 13);
            lblTitle.TabIndex = 21;
            lblTitle.Text = "Users And Groups";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(181, 48);
            ContextMenuStrip1.Click += ContextMenuStrip1_Click_1;
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new Size(180, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ctrGetUserAndGroups
            //
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(GroupBoxModule1);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrGetUserAndGroups";
            Size = new Size(572, 478);
            GroupBoxModule1.ResumeLayout(false);
            TabModule1.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        internal GroupBox GroupBoxModule1;
        internal TabControl TabModule1;
        internal TabPage TabPage3;
        internal DataGridView grdResult;
        internal TabPage TabPage4;
        internal RichTextBox txtJSON;
        internal Button btnExecute;
        internal Label lblDescription;
        internal Label lblTitle;
        internal ContextMenuStrip ContextMenuStrip1;
        internal ToolStripMenuItem menuCopySelectedValue1;
    }
}
