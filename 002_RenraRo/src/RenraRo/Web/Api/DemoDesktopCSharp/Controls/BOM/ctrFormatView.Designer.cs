using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    partial class ctrFormatView : UserControl
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        internal RichTextBox txtJSON;
        internal Button btnExecute;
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
            txtJSON = new RichTextBox();
            btnExecute = new Button();
            lblDescription = new Label();
            lblTitle = new Label();
            SuspendLayout();
            // txtJSON
            txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtJSON.BackColor = System.Drawing.SystemColors.ButtonHighlight;
            txtJSON.BorderStyle = BorderStyle.None;
            txtJSON.Location = new System.Drawing.Point(3, 140);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new System.Drawing.Size(566, 332);
            txtJSON.TabIndex = 80;
            txtJSON.Text = "";
            // btnExecute
            btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExecute.Location = new System.Drawing.Point(482, 70);
            btnExecute.Name = "btnExecute";
            btnExecute.Size = new System.Drawing.Size(75, 23);
            btnExecute.TabIndex = 77;
            btnExecute.Text = "Execute";
            btnExecute.UseVisualStyleBackColor = true;
            btnExecute.Click += new System.EventHandler(btnExecute_Click);
            // lblDescription
            lblDescription.AutoSize = true;
            lblDescription.Location = new System.Drawing.Point(27, 29);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new System.Drawing.Size(180, 13);
            lblDescription.TabIndex = 79;
            lblDescription.Text = "Get Format Views for a specific BOM";
            // lblTitle
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new System.Drawing.Point(27, 6);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(76, 13);
            lblTitle.TabIndex = 78;
            lblTitle.Text = "Format View";
            // ctrFormatView
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(txtJSON);
            Controls.Add(btnExecute);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrFormatView";
            Size = new System.Drawing.Size(572, 478);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
