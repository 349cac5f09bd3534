namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    partial class ctrDeleteUsers
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.txtUserIds = new System.Windows.Forms.TextBox();
            this.BtnDeleteUser = new System.Windows.Forms.Button();
            this.lblObId = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // txtUserIds
            // 
            this.txtUserIds.Location = new System.Drawing.Point(116, 96);
            this.txtUserIds.Name = "txtUserIds";
            this.txtUserIds.Size = new System.Drawing.Size(218, 20);
            this.txtUserIds.TabIndex = 184;
            // 
            // BtnDeleteUser
            // 
            this.BtnDeleteUser.Location = new System.Drawing.Point(228, 145);
            this.BtnDeleteUser.Name = "BtnDeleteUser";
            this.BtnDeleteUser.Size = new System.Drawing.Size(93, 23);
            this.BtnDeleteUser.TabIndex = 183;
            this.BtnDeleteUser.Text = "Delete Users";
            this.BtnDeleteUser.UseVisualStyleBackColor = true;
            this.BtnDeleteUser.Click += new System.EventHandler(this.BtnDeleteUser_Click);
            // 
            // lblObId
            // 
            this.lblObId.AutoSize = true;
            this.lblObId.Location = new System.Drawing.Point(33, 96);
            this.lblObId.Name = "lblObId";
            this.lblObId.Size = new System.Drawing.Size(46, 13);
            this.lblObId.TabIndex = 179;
            this.lblObId.Text = "User Ids";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(21, 27);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(80, 13);
            this.lblTitle.TabIndex = 178;
            this.lblTitle.Text = "Delete Users";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(33, 63);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 180;
            this.lblParameters.Text = "Parameters";
            // 
            // ctrDeleteUsers
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.txtUserIds);
            this.Controls.Add(this.BtnDeleteUser);
            this.Controls.Add(this.lblObId);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrDeleteUsers";
            this.Size = new System.Drawing.Size(585, 531);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.TextBox txtUserIds;
        internal System.Windows.Forms.Button BtnDeleteUser;
        internal System.Windows.Forms.Label lblObId;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.Label lblParameters;
    }
}
