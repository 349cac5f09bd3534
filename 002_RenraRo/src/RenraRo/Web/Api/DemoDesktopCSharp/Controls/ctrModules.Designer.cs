namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    partial class ctrModules : global::System.Windows.Forms.UserControl
    {

        //UserControl overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components is object)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        //Required by the Windows Form Designer

        private global::System.ComponentModel.IContainer components = null;
        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new global::System.ComponentModel.Container();
            GroupBoxModule1 = new global::System.Windows.Forms.GroupBox();
            TabModule1 = new global::System.Windows.Forms.TabControl();
            TabPage3 = new global::System.Windows.Forms.TabPage();
            grdResult = new global::System.Windows.Forms.DataGridView();
            TabPage4 = new global::System.Windows.Forms.TabPage();
            txtJSON = new global::System.Windows.Forms.RichTextBox();
            btnExecute = new global::System.Windows.Forms.Button();
            lblDescription = new global::System.Windows.Forms.Label();
            lblTitle = new global::System.Windows.Forms.Label();
            ContextMenuStrip1 = new global::System.Windows.Forms.ContextMenuStrip(components);
            menuCopySelectedValue1 = new global::System.Windows.Forms.ToolStripMenuItem();
            GroupBoxModule1.SuspendLayout();
            TabModule1.SuspendLayout();
            TabPage3.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBoxModule1
            // 
            GroupBoxModule1.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            GroupBoxModule1.Controls.Add(TabModule1);
            GroupBoxModule1.Location = new global::System.Drawing.Point(17, 102);
            GroupBoxModule1.Name = "GroupBoxModule1";
            GroupBoxModule1.Size = new global::System.Drawing.Size(539, 358);
            GroupBoxModule1.TabIndex = 19;
            GroupBoxModule1.TabStop = false;
            GroupBoxModule1.Text = "Results";
            // 
            // TabModule1
            // 
            TabModule1.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            TabModule1.Controls.Add(TabPage3);
            TabModule1.Controls.Add(TabPage4);
            TabModule1.Location = new global::System.Drawing.Point(6, 19);
            TabModule1.Name = "TabModule1";
            TabModule1.SelectedIndex = 0;
            TabModule1.Size = new global::System.Drawing.Size(527, 333);
            TabModule1.TabIndex = 1;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(grdResult);
            TabPage3.Location = new global::System.Drawing.Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new global::System.Windows.Forms.Padding(3);
            TabPage3.Size = new global::System.Drawing.Size(519, 307);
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
            grdResult.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            grdResult.BorderStyle = global::System.Windows.Forms.BorderStyle.None;
            grdResult.ColumnHeadersHeightSizeMode = global::System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            grdResult.Location = new global::System.Drawing.Point(6, 6);
            grdResult.Name = "grdResult";
            grdResult.ReadOnly = true;
            grdResult.Size = new global::System.Drawing.Size(507, 295);
            grdResult.TabIndex = 0;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(txtJSON);
            TabPage4.Location = new global::System.Drawing.Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new global::System.Windows.Forms.Padding(3);
            TabPage4.Size = new global::System.Drawing.Size(519, 307);
            TabPage4.TabIndex = 1;
            TabPage4.Text = "JSON";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            txtJSON.BorderStyle = global::System.Windows.Forms.BorderStyle.None;
            txtJSON.Location = new global::System.Drawing.Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new global::System.Drawing.Size(507, 295);
            txtJSON.TabIndex = 0;
            txtJSON.Text = "";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
            btnExecute.Location = new global::System.Drawing.Point(481, 73);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new global::System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 16;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += btnExecute_Click_1;
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new global::System.Drawing.Point(26, 41);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new global::System.Drawing.Size(169, 13);
            lblDescription.TabIndex = 18;
            lblDescription.Text = "Get modules visible to current user";

            lblTitle.AutoSize = true;
            lblTitle.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 8.25f, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new global::System.Drawing.Point(26, 18);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new global::System.Drawing.Size(54, 13);
            lblTitle.TabIndex = 17;
            lblTitle.Text = "Modules";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.Items.AddRange(new global::System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new global::System.Drawing.Size(181, 48);
            ContextMenuStrip1.Click += ContextMenuStrip1_Click;
            // 
            // menuCopySelectedValue1
            // 
            menuCopySelectedValue1.Name = "menuCopySelectedValue1";
            menuCopySelectedValue1.Size = new global::System.Drawing.Size(180, 22);
            menuCopySelectedValue1.Text = "Copy cell value";
            // 
            // ctrModules
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(GroupBoxModule1);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrModules";
            Size = new global::System.Drawing.Size(572, 478);
            Load += ctrModules_Load;
            GroupBoxModule1.ResumeLayout(false);
            TabModule1.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((global::System.ComponentModel.ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
        internal global::System.Windows.Forms.GroupBox GroupBoxModule1;
        internal global::System.Windows.Forms.TabControl TabModule1;
        internal global::System.Windows.Forms.TabPage TabPage3;
        internal global::System.Windows.Forms.DataGridView grdResult;
        internal global::System.Windows.Forms.TabPage TabPage4;
        internal global::System.Windows.Forms.RichTextBox txtJSON;
        internal global::System.Windows.Forms.Button btnExecute;
        internal global::System.Windows.Forms.Label lblDescription;
        internal global::System.Windows.Forms.Label lblTitle;
        internal global::System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal global::System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
    }
}
