using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    partial class ctrFields : UserControl
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        internal NumericUpDown numViewConfigId;
        internal Label lblViewConfigId;
        internal NumericUpDown numConfigId;
        internal Label lblConfigId;
        internal TextBox txtViewName;
        public Label lblViewName;
        internal RichTextBox txtJSON;
        internal Button btnExecute;
        internal Label lblParameters;
        internal Label lblDescription;
        internal Label lblTitle;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            // Fields
            numViewConfigId = new NumericUpDown();
            lblViewConfigId = new Label();
            numConfigId = new NumericUpDown();
            lblConfigId = new Label();
            txtViewName = new TextBox();
            lblViewName = new Label();
            txtJSON = new RichTextBox();
            btnExecute = new Button();
            lblParameters = new Label();
            lblDescription = new Label();
            lblTitle = new Label();
            ((System.ComponentModel.ISupportInitialize)numViewConfigId).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numConfigId).BeginInit();
            SuspendLayout();
            // numViewConfigId
            numViewConfigId.Location = new System.Drawing.Point(120, 147);
            numViewConfigId.Maximum = new decimal(new[] { 1000000, 0, 0, 0 });
            numViewConfigId.Name = "numViewConfigId";
            numViewConfigId.Size = new System.Drawing.Size(101, 20);
            numViewConfigId.TabIndex = 68;
            numViewConfigId.TextAlign = HorizontalAlignment.Center;
            // lblViewConfigId
            lblViewConfigId.AutoSize = true;
            lblViewConfigId.Location = new System.Drawing.Point(27, 149);
            lblViewConfigId.Name = "lblViewConfigId";
            lblViewConfigId.Size = new System.Drawing.Size(75, 13);
            lblViewConfigId.TabIndex = 76;
            lblViewConfigId.Text = "View Config Id";
            // numConfigId
            numConfigId.Location = new System.Drawing.Point(120, 91);
            numConfigId.Maximum = new decimal(new[] { 1000000, 0, 0, 0 });
            numConfigId.Minimum = new decimal(new[] { 1, 0, 0, 0 });
            numConfigId.Name = "numConfigId";
            numConfigId.Size = new System.Drawing.Size(101, 20);
            numConfigId.TabIndex = 66;
            numConfigId.TextAlign = HorizontalAlignment.Center;
            numConfigId.Value = new decimal(new[] { 1, 0, 0, 0 });
            // lblConfigId
            lblConfigId.AutoSize = true;
            lblConfigId.Location = new System.Drawing.Point(27, 93);
            lblConfigId.Name = "lblConfigId";
            lblConfigId.Size = new System.Drawing.Size(49, 13);
            lblConfigId.TabIndex = 75;
            lblConfigId.Text = "Config Id";
            // txtViewName
            txtViewName.Location = new System.Drawing.Point(120, 117);
            txtViewName.MaxLength = 200;
            txtViewName.Name = "txtViewName";
            txtViewName.Size = new System.Drawing.Size(101, 20);
            txtViewName.TabIndex = 67;
            // lblViewName
            lblViewName.AutoSize = true;
            lblViewName.Location = new System.Drawing.Point(27, 120);
            lblViewName.Name = "lblViewName";
            lblViewName.Size = new System.Drawing.Size(61, 13);
            lblViewName.TabIndex = 74;
            lblViewName.Text = "View Name";
            // txtJSON
            txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtJSON.BorderStyle = BorderStyle.None;
            txtJSON.Location = new System.Drawing.Point(3, 182);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new System.Drawing.Size(566, 290);
            txtJSON.TabIndex = 70;
            txtJSON.Text = "";
            // btnExecute
            btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExecute.Location = new System.Drawing.Point(482, 144);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 69;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // lblParameters
            lblParameters.AutoSize = true;
            lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblParameters.Location = new System.Drawing.Point(27, 70);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new System.Drawing.Size(70, 13);
            lblParameters.TabIndex = 73;
            lblParameters.Text = "Parameters";
            // lblDescription
            lblDescription.AutoSize = true;
            lblDescription.Location = new System.Drawing.Point(27, 29);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new System.Drawing.Size(144, 13);
            lblDescription.TabIndex = 72;
            lblDescription.Text = "Get Fields for a specific BOM";
            // lblTitle
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new System.Drawing.Point(27, 6);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(40, 13);
            lblTitle.TabIndex = 71;
            lblTitle.Text = "Fields";
            // ctrFields
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(numViewConfigId);
            Controls.Add(lblViewConfigId);
            Controls.Add(numConfigId);
            Controls.Add(lblConfigId);
            Controls.Add(txtViewName);
            Controls.Add(lblViewName);
            Controls.Add(txtJSON);
            Controls.Add(btnExecute);
            Controls.Add(lblParameters);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrFields";
            Size = new System.Drawing.Size(572, 478);
            ((System.ComponentModel.ISupportInitialize)numViewConfigId).EndInit();
            ((System.ComponentModel.ISupportInitialize)numConfigId).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
