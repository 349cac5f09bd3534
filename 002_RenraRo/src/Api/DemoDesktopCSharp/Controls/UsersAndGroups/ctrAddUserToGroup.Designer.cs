namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    partial class ctrAddUserToGroup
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
            this.label1 = new System.Windows.Forms.Label();
            this.lblObId = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.numGroupId = new System.Windows.Forms.NumericUpDown();
            this.BtnAddUser = new System.Windows.Forms.Button();
            this.txtUserIds = new System.Windows.Forms.TextBox();
            ((System.ComponentModel.ISupportInitialize)(this.numGroupId)).BeginInit();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(45, 153);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(48, 13);
            this.label1.TabIndex = 171;
            this.label1.Text = "Group Id";
            // 
            // lblObId
            // 
            this.lblObId.AutoSize = true;
            this.lblObId.Location = new System.Drawing.Point(45, 127);
            this.lblObId.Name = "lblObId";
            this.lblObId.Size = new System.Drawing.Size(46, 13);
            this.lblObId.TabIndex = 168;
            this.lblObId.Text = "User Ids";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(30, 26);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(112, 13);
            this.lblTitle.TabIndex = 167;
            this.lblTitle.Text = "Add User to Group";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(45, 94);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 169;
            this.lblParameters.Text = "Parameters";
            // 
            // numGroupId
            // 
            this.numGroupId.Location = new System.Drawing.Point(128, 153);
            this.numGroupId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numGroupId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numGroupId.Name = "numGroupId";
            this.numGroupId.Size = new System.Drawing.Size(93, 20);
            this.numGroupId.TabIndex = 175;
            this.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numGroupId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // BtnAddUser
            // 
            this.BtnAddUser.Location = new System.Drawing.Point(128, 197);
            this.BtnAddUser.Name = "BtnAddUser";
            this.BtnAddUser.Size = new System.Drawing.Size(93, 23);
            this.BtnAddUser.TabIndex = 176;
            this.BtnAddUser.Text = "Add User";
            this.BtnAddUser.UseVisualStyleBackColor = true;
            this.BtnAddUser.Click += new System.EventHandler(this.BtnAddUser_Click);
            // 
            // txtUserIds
            // 
            this.txtUserIds.Location = new System.Drawing.Point(128, 127);
            this.txtUserIds.Name = "txtUserIds";
            this.txtUserIds.Size = new System.Drawing.Size(218, 20);
            this.txtUserIds.TabIndex = 177;
            // 
            // ctrAddUserToGroup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.txtUserIds);
            this.Controls.Add(this.BtnAddUser);
            this.Controls.Add(this.numGroupId);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblObId);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrAddUserToGroup";
            this.Size = new System.Drawing.Size(585, 531);
            ((System.ComponentModel.ISupportInitialize)(this.numGroupId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal System.Windows.Forms.Label label1;
        internal System.Windows.Forms.Label lblObId;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.NumericUpDown numGroupId;
        internal System.Windows.Forms.Button BtnAddUser;
        private System.Windows.Forms.TextBox txtUserIds;
    }
}
