namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    partial class ctrEnalbleDisableUsers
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
            this.BtnEnableDisableUser = new System.Windows.Forms.Button();
            this.lblObId = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.chEnable = new System.Windows.Forms.CheckBox();
            this.SuspendLayout();
            // 
            // txtUserIds
            // 
            this.txtUserIds.Location = new System.Drawing.Point(119, 97);
            this.txtUserIds.Name = "txtUserIds";
            this.txtUserIds.Size = new System.Drawing.Size(218, 20);
            this.txtUserIds.TabIndex = 184;
            // 
            // BtnEnableDisableUser
            // 
            this.BtnEnableDisableUser.Location = new System.Drawing.Point(235, 167);
            this.BtnEnableDisableUser.Name = "BtnEnableDisableUser";
            this.BtnEnableDisableUser.Size = new System.Drawing.Size(93, 23);
            this.BtnEnableDisableUser.TabIndex = 183;
            this.BtnEnableDisableUser.Text = "Save";
            this.BtnEnableDisableUser.UseVisualStyleBackColor = true;
            this.BtnEnableDisableUser.Click += new System.EventHandler(this.BtnEnableDisableUser_Click);
            // 
            // lblObId
            // 
            this.lblObId.AutoSize = true;
            this.lblObId.Location = new System.Drawing.Point(36, 97);
            this.lblObId.Name = "lblObId";
            this.lblObId.Size = new System.Drawing.Size(46, 13);
            this.lblObId.TabIndex = 179;
            this.lblObId.Text = "User Ids";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(18, 27);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(130, 13);
            this.lblTitle.TabIndex = 178;
            this.lblTitle.Text = "Enable/Disable Users";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(36, 64);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 180;
            this.lblParameters.Text = "Parameters";
            // 
            // chEnable
            // 
            this.chEnable.AutoSize = true;
            this.chEnable.Location = new System.Drawing.Point(119, 134);
            this.chEnable.Name = "chEnable";
            this.chEnable.Size = new System.Drawing.Size(59, 17);
            this.chEnable.TabIndex = 185;
            this.chEnable.Text = "Enable";
            this.chEnable.UseVisualStyleBackColor = true;
            // 
            // ctrEnalbleDisableUsers
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.chEnable);
            this.Controls.Add(this.txtUserIds);
            this.Controls.Add(this.BtnEnableDisableUser);
            this.Controls.Add(this.lblObId);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrEnalbleDisableUsers";
            this.Size = new System.Drawing.Size(585, 531);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.TextBox txtUserIds;
        internal System.Windows.Forms.Button BtnEnableDisableUser;
        internal System.Windows.Forms.Label lblObId;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.Label lblParameters;
        private System.Windows.Forms.CheckBox chEnable;
    }
}
