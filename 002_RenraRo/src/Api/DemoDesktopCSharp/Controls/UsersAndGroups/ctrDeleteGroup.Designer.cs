namespace Api.DemoDesktopCSharp.Controls.UsersAndGroups
{
    partial class ctrDeleteGroup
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
            this.BtnDelete = new System.Windows.Forms.Button();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblParameters = new System.Windows.Forms.Label();
            this.numGroupId = new System.Windows.Forms.NumericUpDown();
            this.label1 = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.numGroupId)).BeginInit();
            this.SuspendLayout();
            // 
            // BtnDelete
            // 
            this.BtnDelete.Location = new System.Drawing.Point(140, 129);
            this.BtnDelete.Name = "BtnDelete";
            this.BtnDelete.Size = new System.Drawing.Size(93, 23);
            this.BtnDelete.TabIndex = 188;
            this.BtnDelete.Text = "Delete ";
            this.BtnDelete.UseVisualStyleBackColor = true;
            this.BtnDelete.Click += new System.EventHandler(this.BtnDelete_Click);
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(13, 20);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(82, 13);
            this.lblTitle.TabIndex = 185;
            this.lblTitle.Text = "Delete Group";
            // 
            // lblParameters
            // 
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblParameters.Location = new System.Drawing.Point(25, 56);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new System.Drawing.Size(70, 13);
            this.lblParameters.TabIndex = 187;
            this.lblParameters.Text = "Parameters";
            // 
            // numGroupId
            // 
            this.numGroupId.Location = new System.Drawing.Point(140, 88);
            this.numGroupId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numGroupId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numGroupId.Name = "numGroupId";
            this.numGroupId.Size = new System.Drawing.Size(93, 20);
            this.numGroupId.TabIndex = 190;
            this.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.numGroupId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(57, 88);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(48, 13);
            this.label1.TabIndex = 189;
            this.label1.Text = "Group Id";
            // 
            // ctrDeleteGroup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.numGroupId);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.BtnDelete);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.lblParameters);
            this.Name = "ctrDeleteGroup";
            this.Size = new System.Drawing.Size(585, 531);
            ((System.ComponentModel.ISupportInitialize)(this.numGroupId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal System.Windows.Forms.Button BtnDelete;
        internal System.Windows.Forms.Label lblTitle;
        internal System.Windows.Forms.Label lblParameters;
        internal System.Windows.Forms.NumericUpDown numGroupId;
        internal System.Windows.Forms.Label label1;
    }
}
