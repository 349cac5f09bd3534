namespace RenraRo.Web.Api.DemoDesktopCSharp
{
    partial class frmMain
    {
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
            this.SplitContainer1 = new System.Windows.Forms.SplitContainer();
            this.grpMethods = new System.Windows.Forms.GroupBox();
            this.TreeView1 = new System.Windows.Forms.TreeView();
            this.grpControls = new System.Windows.Forms.GroupBox();
            ((System.ComponentModel.ISupportInitialize)(this.SplitContainer1)).BeginInit();
            this.SplitContainer1.Panel1.SuspendLayout();
            this.SplitContainer1.Panel2.SuspendLayout();
            this.SplitContainer1.SuspendLayout();
            this.grpMethods.SuspendLayout();
            this.SuspendLayout();
            // 
            // SplitContainer1
            // 
            this.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.SplitContainer1.Location = new System.Drawing.Point(0, 0);
            this.SplitContainer1.Name = "SplitContainer1";
            this.SplitContainer1.Panel1.Controls.Add(this.grpMethods);
            this.SplitContainer1.Panel2.Controls.Add(this.grpControls);
            this.SplitContainer1.Size = new System.Drawing.Size(1025, 534);
            this.SplitContainer1.SplitterDistance = 268;
            this.SplitContainer1.TabIndex = 1;
            // 
            // grpMethods
            // 
            this.grpMethods.Controls.Add(this.TreeView1);
            this.grpMethods.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grpMethods.Location = new System.Drawing.Point(0, 0);
            this.grpMethods.Name = "grpMethods";
            this.grpMethods.Size = new System.Drawing.Size(268, 534);
            this.grpMethods.TabIndex = 4;
            this.grpMethods.TabStop = false;
            this.grpMethods.Text = "Methods";
            // 
            // TreeView1
            // 
            this.TreeView1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TreeView1.FullRowSelect = true;
            this.TreeView1.HideSelection = false;
            this.TreeView1.HotTracking = true;
            this.TreeView1.Location = new System.Drawing.Point(5, 19);
            this.TreeView1.Name = "TreeView1";
            this.TreeView1.Size = new System.Drawing.Size(259, 509);
            this.TreeView1.TabIndex = 4;
            this.TreeView1.AfterSelect += new System.Windows.Forms.TreeViewEventHandler(this.TreeView1_AfterSelect_1);
            // 
            // grpControls
            // 
            this.grpControls.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grpControls.Location = new System.Drawing.Point(0, 0);
            this.grpControls.Name = "grpControls";
            this.grpControls.Size = new System.Drawing.Size(753, 534);
            this.grpControls.TabIndex = 0;
            this.grpControls.TabStop = false;
            // 
            // frmMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1025, 534);
            this.Controls.Add(this.SplitContainer1);
            this.Name = "frmMain";
            this.Text = "API Demo application";
            this.Load += new System.EventHandler(this.frmMain_Load);
            this.SplitContainer1.Panel1.ResumeLayout(false);
            this.SplitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.SplitContainer1)).EndInit();
            this.SplitContainer1.ResumeLayout(false);
            this.grpMethods.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        internal System.Windows.Forms.SplitContainer SplitContainer1;
        internal System.Windows.Forms.GroupBox grpMethods;
        internal System.Windows.Forms.GroupBox grpControls;
        internal System.Windows.Forms.TreeView TreeView1;
    }
}
