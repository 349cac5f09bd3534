using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    partial class ctrVariants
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
            this.numObjectId = new NumericUpDown();
            this.lblObjectId = new Label();
            this.txtJSON = new RichTextBox();
            this.btnExecute = new Button();
            this.lblParameters = new Label();
            this.lblDescription = new Label();
            this.lblTitle = new Label();
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).BeginInit();
            this.SuspendLayout();
            
            this.numObjectId.Location = new Point(116, 97);
            this.numObjectId.Maximum = new decimal(new int[] {1000000,0,0,0});
            this.numObjectId.Minimum = new decimal(new int[] {1,0,0,0});
            this.numObjectId.Name = "numObjectId";
            this.numObjectId.Size = new Size(78, 20);
            this.numObjectId.TabIndex = 92;
            this.numObjectId.TextAlign = HorizontalAlignment.Center;
            this.numObjectId.Value = new decimal(new int[] {1,0,0,0});
            
            this.lblObjectId.AutoSize = true;
            this.lblObjectId.Location = new Point(27, 99);
            this.lblObjectId.Name = "lblObjectId";
            this.lblObjectId.Size = new Size(50, 13);
            this.lblObjectId.TabIndex = 98;
            this.lblObjectId.Text = "Object Id";
            
            this.txtJSON.Anchor = (AnchorStyles)(AnchorStyles.Top|AnchorStyles.Bottom|AnchorStyles.Left|AnchorStyles.Right);
            this.txtJSON.BorderStyle = BorderStyle.None;
            this.txtJSON.Location = new Point(3, 173);
            this.txtJSON.Name = "txtJSON";
            this.txtJSON.ReadOnly = true;
            this.txtJSON.Size = new Size(566, 299);
            this.txtJSON.TabIndex = 94;
            this.txtJSON.Text = "";
            
            this.btnExecute.Anchor = (AnchorStyles)(AnchorStyles.Top|AnchorStyles.Right);
            this.btnExecute.Location = new Point(494, 144);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new Size(75, 23);
            this.btnExecute.TabIndex = 93;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            
            this.lblParameters.AutoSize = true;
            this.lblParameters.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
            this.lblParameters.Location = new Point(27, 71);
            this.lblParameters.Name = "lblParameters";
            this.lblParameters.Size = new Size(70, 13);
            this.lblParameters.TabIndex = 97;
            this.lblParameters.Text = "Parameters";
            
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new Point(27, 29);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new Size(155, 13);
            this.lblDescription.TabIndex = 96;
            this.lblDescription.Text = "Get Variants for a specific BOM";
            
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
            this.lblTitle.Location = new Point(27, 6);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(53, 13);
            this.lblTitle.TabIndex = 95;
            this.lblTitle.Text = "Variants";
            
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.numObjectId);
            this.Controls.Add(this.lblObjectId);
            this.Controls.Add(this.txtJSON);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblParameters);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrVariants";
            this.Size = new Size(572, 478);
            ((System.ComponentModel.ISupportInitialize)(this.numObjectId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal NumericUpDown numObjectId;
        internal Label lblObjectId;
        internal RichTextBox txtJSON;
        internal Button btnExecute;
        internal Label lblParameters;
        internal Label lblDescription;
        internal Label lblTitle;
    }
}
