using System;
using System.ComponentModel;

using System.Windows.Forms;


namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrResetUserPassword : UserControl
    {
        #region "Component Designer Generated Code "

        //Required by the Component Designer
        private IContainer components = null;
        internal Button BtnAddUser;
        internal NumericUpDown numUserId;
        internal Label label1;
        internal Label lblTitle;
        internal Label lblParameters;
        private CheckBox cheUserMustChangePasswordOnNextLogin;
        private Helpers Helpers = new Helpers();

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
            this.BtnAddUser = new System.Windows.Forms.Button();
            this.numUserId = new System.Windows.Forms.NumericUpDown();
            this.label1 = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.cheUserMustChangePasswordOnNextLogin = new System.Windows.Forms.CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.numUserId)).BeginInit();
            this.SuspendLayout();
            // 
            // BtnAddUser
            // 
            this.BtnAddUser.Location = new System.Drawing.Point(110, 165);
            this.BtnAddUser.Name = "BtnAddUser";
            this.BtnAddUser.Size = new System.Drawing.Size(93, 23);
            this.BtnAddUser.TabIndex = 183;
            this.BtnAddUser.Text = "Add User";
            this.BtnAddUser.UseVisualStyleBackColor = true;
            this.BtnAddUser.Click += new System.EventHandler(this.BtnAddUser_ClickAsync);
            // 
            // numUserId
            // 
            this.numUserId.Location = new System.Drawing.Point(110, 85);
            this.numUserId.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numUserId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numUserId.Name = "numUserId";
            this.numUserId.Size = new System.Drawing.Size(93, 20);
            this.numUserId.TabIndex = 182;
            this.numUserId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numUserId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(45, 87);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(41, 13);
            this.label1.TabIndex = 181;
            this.label1.Text = "User Id";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(16, 20);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(128, 13);
            this.lblTitle.TabIndex = 178;
            this.lblTitle.Text = "Reset User Password";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(27, 54);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 180;
            this.lblParameters.Text = "Parameters";
            // 
            // cheUserMustChangePasswordOnNextLogin
            // 
            this.cheUserMustChangePasswordOnNextLogin.AutoSize = true;
            this.cheUserMustChangePasswordOnNextLogin.Location = new System.Drawing.Point(110, 121);
            this.cheUserMustChangePasswordOnNextLogin.Name = "cheUserMustChangePasswordOnNextLogin";
            this.cheUserMustChangePasswordOnNextLogin.Size = new System.Drawing.Size(234, 17);
            this.cheUserMustChangePasswordOnNextLogin.TabIndex = 184;
            this.cheUserMustChangePasswordOnNextLogin.Text = "User Must Change Password On Next Login";
            this.cheUserMustChangePasswordOnNextLogin.UseVisualStyleBackColor = true;
            // 
            // ctrResetUserPassword
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.cheUserMustChangePasswordOnNextLogin);
            this.Controls.Add(this.BtnAddUser);
            this.Controls.Add(this.numUserId);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrResetUserPassword";
            this.Size = new System.Drawing.Size(585, 531);
            ((System.ComponentModel.ISupportInitialize)(this.numUserId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
