using System.ComponentModel;

using System.Windows.Forms;


namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    public partial class ctrRemoveUsersFromGroup : UserControl
    {
        #region "Component Designer Generated Code "

        //Required by the Component Designer
        private IContainer components = null;
        private TextBox txtUserIds;
        internal Button BtnRemoveUser;
        internal NumericUpDown numGroupId;
        internal Label label1;
        internal Label lblObId;
        internal Label lblTitle;
        internal Label lblParameters;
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
            this.txtUserIds = new System.Windows.Forms.TextBox();
            this.BtnRemoveUser = new System.Windows.Forms.Button();
            this.numGroupId = new System.Windows.Forms.NumericUpDown();
            this.label1 = new System.Windows.Forms.Label();
            this.lblObId = new System.Windows.Forms.Label();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.numGroupId)).BeginInit();
            this.SuspendLayout();
            // 
            // txtUserIds
            // 
            this.txtUserIds.Location = new System.Drawing.Point(123, 129);
            this.txtUserIds.Name = "txtUserIds";
            this.txtUserIds.Size = new System.Drawing.Size(218, 20);
            this.txtUserIds.TabIndex = 184;
            // 
            // BtnRemoveUser
            // 
            this.BtnRemoveUser.Location = new System.Drawing.Point(123, 199);
            this.BtnRemoveUser.Name = "BtnRemoveUser";
            this.BtnRemoveUser.Size = new System.Drawing.Size(93, 23);
            this.BtnRemoveUser.TabIndex = 183;
            this.BtnRemoveUser.Text = "Remove User";
            this.BtnRemoveUser.UseVisualStyleBackColor = true;
            this.BtnRemoveUser.Click += new System.EventHandler(this.BtnRemoveUser_Click);
            // 
            // numGroupId
            // 
            this.numGroupId.Location = new System.Drawing.Point(123, 155);
            this.numGroupId.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.numGroupId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.numGroupId.Name = "numGroupId";
            this.numGroupId.Size = new System.Drawing.Size(93, 20);
            this.numGroupId.TabIndex = 182;
            this.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numGroupId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(40, 155);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(48, 13);
            this.label1.TabIndex = 181;
            this.label1.Text = "Group Id";
            // 
            // lblObId
            // 
            this.lblObId.AutoSize = true;
            this.lblObId.Location = new System.Drawing.Point(40, 129);
            this.lblObId.Name = "lblObId";
            this.lblObId.Size = new System.Drawing.Size(46, 13);
            this.lblObId.TabIndex = 179;
            this.lblObId.Text = "User Ids";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(25, 28);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(155, 13);
            this.lblTitle.TabIndex = 178;
            this.lblTitle.Text = "Remove Users from Group";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(40, 96);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 180;
            this.lblParameters.Text = "Parameters";
            // 
            // ctrRemoveUsersFromGroup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.txtUserIds);
            this.Controls.Add(this.BtnRemoveUser);
            this.Controls.Add(this.numGroupId);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblObId);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrRemoveUsersFromGroup";
            this.Size = new System.Drawing.Size(585, 531);
            ((System.ComponentModel.ISupportInitialize)(this.numGroupId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
