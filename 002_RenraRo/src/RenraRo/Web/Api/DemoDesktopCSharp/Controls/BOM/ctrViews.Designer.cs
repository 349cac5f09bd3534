using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    partial class ctrViews
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if ((disposing) && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.numConfigId = new NumericUpDown();
            this.lblConfigId = new Label();
            this.txtJSON = new RichTextBox();
            this.btnExecute = new Button();
            this.lblParameters = new Label();
            this.lblDescription = new Label();
            this.lblTitle = new Label();
            ((System.ComponentModel.ISupportInitialize)(this.numConfigId)).BeginInit();
            this.SuspendLayout();
            
            this.numConfigId.Location = new Point(118, 97);
            this.numConfigId.Maximum = new decimal(new int[] {1000000,0,0,0});
            this.numConfigId.Minimum = new decimal(new int[] {1,0,0,0});
            this.numConfigId.Name = "numConfigId";
            this.numConfigId.Size = new Size(100, 20);
            this.numConfigId.TabIndex = 81;
            this.numConfigId.TextAlign = HorizontalAlignment.Center;
            this.numConfigId.Value = new decimal(new int[] {1,0,0,0});
            
            this.lblConfigId.AutoSize = true;
            this.lblConfigId.Location = new Point(27, 99);
            this.lblConfigId.Name = "lblConfigId";
            this.lblConfigId.Size = new Size(49, 13);
            this.lblConfigId.TabIndex = 87;
            this.lblConfigId.Text = "Config Id";
            
            this.txtJSON.Anchor = (AnchorStyles)(AnchorStyles.Top|AnchorStyles.Bottom|AnchorStyles.Left|AnchorStyles.Right);
            this.txtJSON.BorderStyle = BorderStyle.None;
            this.txtJSON.Location = new Point(3, 173);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new Size(566, 299);
            this.txtJSON.TabIndex = 83;
            this.txtJSON.Text = "";
            
            this.btnExecute.Anchor = (AnchorStyles)(AnchorStyles.Top|AnchorStyles.Right);
            this.btnExecute.Location = new Point(482, 144);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new Size(75, 23);
            this.btnExecute.TabIndex = 82;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
            this.lblParameters.Location = new Point(27, 71);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new Size(70, 13);
            this.lblParameters.TabIndex = 86;
            this.lblParameters.Text = "Parameters";
            
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new Point(27, 29);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new Size(145, 13);
            this.lblDescription.TabIndex = 85;
            this.lblDescription.Text = "Get Views for a specific BOM";
            
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
            this.lblTitle.Location = new Point(27, 6);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(40, 13);
            this.lblTitle.TabIndex = 84;
            this.lblTitle.Text = "Views";
            
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.numConfigId);
            this.Controls.Add(this.lblConfigId);
            this.Controls.Add(this.txtJSON);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblParameters);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrViews";
            this.Size = new Size(572, 478);
            ((System.ComponentModel.ISupportInitialize)(this.numConfigId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal NumericUpDown numConfigId;
        internal Label lblConfigId;
        internal RichTextBox txtJSON;
        internal Button btnExecute;
        internal Label lblParameters;
        internal Label lblDescription;
        internal Label lblTitle;
    }
}
