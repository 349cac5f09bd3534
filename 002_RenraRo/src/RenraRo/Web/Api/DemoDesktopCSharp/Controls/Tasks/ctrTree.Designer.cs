namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.Tasks
{
    partial class ctrTree : System.Windows.Forms.UserControl
    {

        internal System.Windows.Forms.GroupBox GroupBox1;
        internal System.Windows.Forms.TabControl TabControl1;
        internal System.Windows.Forms.TabPage TabPage1;
        internal System.Windows.Forms.TreeView treeResult;
        internal System.Windows.Forms.TabPage TabPage2;
        internal System.Windows.Forms.RichTextBox txtJSON;
        internal System.Windows.Forms.Button btnExecute;
        internal System.Windows.Forms.Label lblDescription;
        internal System.Windows.Forms.Label lblTitle;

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
            GroupBox1 = new System.Windows.Forms.GroupBox();
            TabControl1 = new System.Windows.Forms.TabControl();
            TabPage1 = new System.Windows.Forms.TabPage();
            treeResult = new System.Windows.Forms.TreeView();
            TabPage2 = new System.Windows.Forms.TabPage();
            txtJSON = new System.Windows.Forms.RichTextBox();
            btnExecute = new System.Windows.Forms.Button();
            lblDescription = new System.Windows.Forms.Label();
            lblTitle = new System.Windows.Forms.Label();
            GroupBox1.SuspendLayout();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            TabPage2.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            GroupBox1.Controls.Add(TabControl1);
            GroupBox1.Location = new System.Drawing.Point(4, 131);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(594, 286);
            GroupBox1.TabIndex = 35;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Results";
            // 
            // TabControl1
            // 
            TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Location = new System.Drawing.Point(6, 19);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new System.Drawing.Size(582, 261);
            TabControl1.TabIndex = 0;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(treeResult);
            TabPage1.Location = new System.Drawing.Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new System.Windows.Forms.Padding(3);
            TabPage1.Size = new System.Drawing.Size(574, 235);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "Tree";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // treeResult
            // 
            treeResult.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            treeResult.Location = new System.Drawing.Point(6, 6);
            treeResult.Name = "treeResult";
            treeResult.Size = new System.Drawing.Size(562, 223);
            treeResult.TabIndex = 0;
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(txtJSON);
            TabPage2.Location = new System.Drawing.Point(4, 22);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new System.Windows.Forms.Padding(3);
            TabPage2.Size = new System.Drawing.Size(574, 235);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "JSON";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // txtJSON
            // 
            txtJSON.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None;
            txtJSON.Location = new System.Drawing.Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new System.Drawing.Size(562, 223);
            txtJSON.TabIndex = 1;
            txtJSON.Text = "";
            // 
            // btnExecute
            // 
            btnExecute.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            btnExecute.Location = new System.Drawing.Point(523, 94);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 34;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new System.Drawing.Point(19, 40);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new System.Drawing.Size(73, 13);
            lblDescription.TabIndex = 33;
            lblDescription.Text = "Get tasks tree";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new System.Drawing.Point(19, 13);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(41, 13);
            lblTitle.TabIndex = 32;
            lblTitle.Text = "Tasks";
            // 
            // ctrTree
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(GroupBox1);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrTree";
            Size = new System.Drawing.Size(603, 430);
            GroupBox1.ResumeLayout(false);
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage2.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
