namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    partial class ctrObjects : global::System.Windows.Forms.UserControl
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
            GroupBox1 = new global::System.Windows.Forms.GroupBox();
            TabControl2 = new global::System.Windows.Forms.TabControl();
            TabPage3 = new global::System.Windows.Forms.TabPage();
            grdResult = new global::System.Windows.Forms.DataGridView();
            TabPage4 = new global::System.Windows.Forms.TabPage();
            txtJSON = new global::System.Windows.Forms.RichTextBox();
            btnExecute = new global::System.Windows.Forms.Button();
            lblDescription = new global::System.Windows.Forms.Label();
            lblTitle = new global::System.Windows.Forms.Label();
            ContextMenuStrip1 = new global::System.Windows.Forms.ContextMenuStrip(components);
            menuCopySelectedValue1 = new global::System.Windows.Forms.ToolStripMenuItem();
            GroupBox1.SuspendLayout();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
            TabPage4.SuspendLayout();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            GroupBox1.Controls.Add(TabControl2);
            GroupBox1.Location = new global::System.Drawing.Point(17, 101);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new global::System.Drawing.Size(539, 358);
            GroupBox1.TabIndex = 19;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Results";
            // 
            // TabControl2
            // 
            TabControl2.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage4);
            TabControl2.Location = new global::System.Drawing.Point(6, 19);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new global::System.Drawing.Size(527, 333);
            TabControl2.TabIndex = 1;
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
            grdResult.MultiSelect = false;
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
            btnExecute.Location = new global::System.Drawing.Point(481, 72);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new global::System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 16;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += btnExecute_Click;
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new global::System.Drawing.Point(26, 43);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new global::System.Drawing.Size(145, 13);
            lblDescription.TabIndex = 18;
            lblDescription.Text = "This method return all objects";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 8.25f, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new global::System.Drawing.Point(26, 20);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new global::System.Drawing.Size(50, 13);
            lblTitle.TabIndex = 17;
            lblTitle.Text = "Objects";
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
            // ctrObjects
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(GroupBox1);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrObjects";
            Size = new global::System.Drawing.Size(572, 478);
            Load += ctrObjects_Load;
            GroupBox1.ResumeLayout(false);
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            ((global::System.ComponentModel.ISupportInitialize)grdResult).EndInit();
            TabPage4.ResumeLayout(false);
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
        internal global::System.Windows.Forms.GroupBox GroupBox1;
        internal global::System.Windows.Forms.TabControl TabControl2;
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
