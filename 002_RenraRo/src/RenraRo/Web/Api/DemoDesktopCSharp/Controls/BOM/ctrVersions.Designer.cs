using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    partial class ctrVersions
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
            this.numRecordId = new NumericUpDown();
            this.numObjectId = new NumericUpDown();
            this.lblObjectId = new Label();
            this.lblRecordId = new Label();
            this.txtJSON = new RichTextBox();
            this.btnExecute = new Button();
            this.lblParameters = new Label();
            this.lblDescription = new Label();
            this.lblTitle = new Label();
            ((System.ComponentModel.ISupportInitialize)(this.numRecordId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).BeginInit();
            this.SuspendLayout();
            
            this.numRecordId.Location = new Point(117, 118);
            this.numRecordId.Maximum = new decimal(new int[] {1000000,0,0,0});
            this.numRecordId.Minimum = new decimal(new int[] {1,0,0,0});
            this.numRecordId.Name = "numRecordId";
            this.numRecordId.Size = new Size(101, 20);
            this.numRecordId.TabIndex = 69;
            this.numRecordId.TextAlign = HorizontalAlignment.Center;
            this.numRecordId.Value = new decimal(new int[] {1,0,0,0});
            
            this.numObjectId.Location = new Point(117, 91);
            this.numObjectId.Maximum = new decimal(new int[] {1000000,0,0,0});
            this.numObjectId.Minimum = new decimal(new int[] {1,0,0,0});
            this.numObjectId.Name = "numObjectId";
            this.numObjectId.Size = new Size(101, 20);
            this.numObjectId.TabIndex = 68;
            this.numObjectId.TextAlign = HorizontalAlignment.Center;
            this.numObjectId.Value = new decimal(new int[] {1,0,0,0});
            
            this.lblObjectId.AutoSize = true;
            this.lblObjectId.Location = new Point(27, 93);
            this.lblObjectId.Name = "lblObjectId";
            this.lblObjectId.Size = new Size(50, 13);
            this.lblObjectId.TabIndex = 76;
            this.lblObjectId.Text = "Object Id";
            
            this.lblRecordId.AutoSize = true;
            this.lblRecordId.Location = new Point(27, 120);
            this.lblRecordId.Name = "lblRecordId";
            this.lblRecordId.Size = new Size(54, 13);
            this.lblRecordId.TabIndex = 75;
            this.lblRecordId.Text = "Record Id";
            
            this.txtJSON.Anchor = (AnchorStyles)(AnchorStyles.Top|AnchorStyles.Bottom|AnchorStyles.Left|AnchorStyles.Right);
            this.txtJSON.BorderStyle = BorderStyle.None;
            this.txtJSON.Location = new Point(3, 173);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new Size(566, 299);
            this.txtJSON.TabIndex = 71;
            this.txtJSON.Text = "";
            
            this.btnExecute.Anchor = (AnchorStyles)(AnchorStyles.Top|AnchorStyles.Right);
            this.btnExecute.Location = new Point(482, 144);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new Size(75, 23);
            this.btnExecute.TabIndex = 70;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
            this.lblParameters.Location = new Point(27, 71);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new Size(70, 13);
            this.lblParameters.TabIndex = 74;
            this.lblParameters.Text = "Parameters";
            
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new Point(27, 29);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new Size(157, 13);
            this.lblDescription.TabIndex = 73;
            this.lblDescription.Text = "Get Versions for a specific BOM";
            
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
            this.lblTitle.Location = new Point(27, 6);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(55, 13);
            this.lblTitle.TabIndex = 72;
            this.lblTitle.Text = "Versions";
            
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.numRecordId);
            this.Controls.Add(this.numObjectId);
            this.Controls.Add(this.lblObjectId);
            this.Controls.Add(this.lblRecordId);
            this.Controls.Add(this.txtJSON);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblParameters);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrVersions";
            this.Size = new Size(572, 478);
            ((System.ComponentModel.ISupportInitialize)(this.numRecordId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal NumericUpDown numRecordId;
        internal NumericUpDown numObjectId;
        internal Label lblObjectId;
        public System.Windows.Forms.Label lblRecordId;
        internal RichTextBox txtJSON;
        internal Button btnExecute;
        internal Label lblParameters;
        internal Label lblDescription;
        internal Label lblTitle;
    }
}
