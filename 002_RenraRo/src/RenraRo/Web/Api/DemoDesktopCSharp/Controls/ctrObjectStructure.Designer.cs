using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    [System.ComponentModel.DesignerCategory("code")]
    public partial class ctrObjectStructure : UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components is object)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer

        private System.ComponentModel.IContainer components;
        internal TextBox txtSectionId;
        internal NumericUpDown numLevel;
        internal NumericUpDown numModuleId;
        internal Label lblModuleId;
        internal RichTextBox txtJSON;
        internal TreeView treeResult;
        internal Label lblLevel;
        internal TabPage TabPage1;
        internal GroupBox GroupBox1;
        internal TabControl TabControl1;
        internal TabPage TabPage2;
        internal Label lblSectionId;
        internal Label lblSectionDescription;
        internal Button btnGetAll;
        internal Label lblParameters;
        internal Label lblDescription;
        internal Label lblTitle;
        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            txtSectionId = new TextBox();
            numLevel = new NumericUpDown();
            numModuleId = new NumericUpDown();
            lblModuleId = new Label();
            txtJSON = new RichTextBox();
            treeResult = new TreeView();
            lblLevel = new Label();
            TabPage1 = new TabPage();
            GroupBox1 = new GroupBox();
            TabControl1 = new TabControl();
            TabPage2 = new TabPage();
            lblSectionId = new Label();
            lblSectionDescription = new Label();
            btnGetAll = new Button();
            lblParameters = new Label();
            lblDescription = new Label();
            lblTitle = new Label();
            ((System.ComponentModel.ISupportInitialize)numLevel).BeginInit();
            ((System.ComponentModel.ISupportInitialize)numModuleId).BeginInit();
            TabPage1.SuspendLayout();
            GroupBox1.SuspendLayout();
            TabControl1.SuspendLayout();
            TabPage2.SuspendLayout();
            SuspendLayout();
            // 
            // txtSectionId
            // 
            txtSectionId.Enabled = false;
            txtSectionId.Location = new System.Drawing.Point(108, 151);
            txtSectionId.Name = "txtSectionId";
            txtSectionId.Size = new System.Drawing.Size(161, 20);
            txtSectionId.TabIndex = 25;
            // 
            // numLevel
            // 
            numLevel.Enabled = false;
            numLevel.Location = new System.Drawing.Point(335, 151);
            numLevel.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numLevel.Name = "numLevel";
            numLevel.Size = new System.Drawing.Size(71, 20);
            numLevel.TabIndex = 26;
            numLevel.TextAlign = HorizontalAlignment.Center;
            numLevel.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // numModuleId
            // 
            numModuleId.Location = new System.Drawing.Point(108, 93);
            numModuleId.Maximum = new decimal(new int[] { 100000, 0, 0, 0 });
            numModuleId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            numModuleId.Name = "numModuleId";
            numModuleId.Size = new System.Drawing.Size(71, 20);
            numModuleId.TabIndex = 24;
            numModuleId.TextAlign = HorizontalAlignment.Center;
            numModuleId.Value = new decimal(new int[] { 191, 0, 0, 0 });
            // 
            // lblModuleId
            // 
            lblModuleId.AutoSize = true;
            lblModuleId.Location = new System.Drawing.Point(27, 95);
            lblModuleId.Name = "lblModuleId";
            lblModuleId.Size = new System.Drawing.Size(54, 13);
            lblModuleId.TabIndex = 34;
            lblModuleId.Text = "Module Id";
            // 
            // txtJSON
            // 
            txtJSON.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            txtJSON.BorderStyle = BorderStyle.None;
            txtJSON.Location = new System.Drawing.Point(6, 6);
            txtJSON.Name = "txtJSON";
            txtJSON.ReadOnly = true;
            txtJSON.Size = new System.Drawing.Size(534, 221);
            txtJSON.TabIndex = 1;
            txtJSON.Text = "";
            // 
            // treeResult
            // 
            treeResult.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            treeResult.Location = new System.Drawing.Point(6, 6);
            treeResult.Name = "treeResult";
            treeResult.Size = new System.Drawing.Size(534, 221);
            treeResult.TabIndex = 0;
            treeResult.BeforeExpand += treeResult_BeforeExpand;
            // 
            // lblLevel
            // 
            lblLevel.AutoSize = true;
            lblLevel.Location = new System.Drawing.Point(284, 155);
            lblLevel.Name = "lblLevel";
            lblLevel.Size = new System.Drawing.Size(33, 13);
            lblLevel.TabIndex = 35;
            lblLevel.Text = "Level";
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(treeResult);
            TabPage1.Location = new System.Drawing.Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new Padding(3);
            TabPage1.Size = new System.Drawing.Size(546, 233);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "Tree";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            GroupBox1.Controls.Add(TabControl1);
            GroupBox1.Location = new System.Drawing.Point(3, 181);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(566, 284);
            GroupBox1.TabIndex = 28;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Results";
            // 
            // TabControl1
            // 
            TabControl1.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Location = new System.Drawing.Point(6, 19);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new System.Drawing.Size(554, 259);
            TabControl1.TabIndex = 5;
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(txtJSON);
            TabPage2.Location = new System.Drawing.Point(4, 22);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new Padding(3);
            TabPage2.Size = new System.Drawing.Size(546, 233);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "JSON";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // lblSectionId
            // 
            lblSectionId.AutoSize = true;
            lblSectionId.Location = new System.Drawing.Point(27, 155);
            lblSectionId.Name = "lblSectionId";
            lblSectionId.Size = new System.Drawing.Size(55, 13);
            lblSectionId.TabIndex = 32;
            lblSectionId.Text = "Section Id";
            // 
            // lblSectionDescription
            // 
            lblSectionDescription.AutoSize = true;
            lblSectionDescription.Enabled = false;
            lblSectionDescription.Location = new System.Drawing.Point(27, 126);
            lblSectionDescription.Name = "lblSectionDescription";
            lblSectionDescription.Size = new System.Drawing.Size(287, 13);
            lblSectionDescription.TabIndex = 33;
            lblSectionDescription.Text = "(Section Id and Level are used only for Document Modules)";
            // 
            // btnGetAll
            // 
            btnGetAll.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Right);
            btnGetAll.Location = new System.Drawing.Point(482, 152);
            btnGetAll.Name = "btnGetAll";
            btnGetAll.Size = new System.Drawing.Size(75, 23);
            btnGetAll.TabIndex = 27;
            btnGetAll.Text = "Get All";
            btnGetAll.UseVisualStyleBackColor = true;
            btnGetAll.Click += btnGetAll_Click;
            // 
            // lblParameters
            // 
            lblParameters.AutoSize = true;
            lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblParameters.Location = new System.Drawing.Point(27, 68);
            lblParameters.Name = "lblParameters";
            lblParameters.Size = new System.Drawing.Size(70, 13);
            lblParameters.TabIndex = 31;
            lblParameters.Text = "Parameters";
            // 
            // lblDescription
            // 
            lblDescription.AutoSize = true;
            lblDescription.Location = new System.Drawing.Point(27, 37);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new System.Drawing.Size(154, 13);
            lblDescription.TabIndex = 30;
            lblDescription.Text = "Get tree structure for all objects";
            // 
            // lblTitle
            // 
            lblTitle.AutoSize = true;
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new System.Drawing.Point(27, 14);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(106, 13);
            lblTitle.TabIndex = 29;
            lblTitle.Text = "Objects Structure";
            // 
            // ctrObjectStructure
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(txtSectionId);
            Controls.Add(numLevel);
            Controls.Add(numModuleId);
            Controls.Add(lblModuleId);
            Controls.Add(lblLevel);
            Controls.Add(GroupBox1);
            Controls.Add(lblSectionId);
            Controls.Add(lblSectionDescription);
            Controls.Add(btnGetAll);
            Controls.Add(lblParameters);
            Controls.Add(lblDescription);
            Controls.Add(lblTitle);
            Name = "ctrObjectStructure";
            Size = new System.Drawing.Size(572, 478);
            ((System.ComponentModel.ISupportInitialize)numLevel).EndInit();
            ((System.ComponentModel.ISupportInitialize)numModuleId).EndInit();
            TabPage1.ResumeLayout(false);
            GroupBox1.ResumeLayout(false);
            TabControl1.ResumeLayout(false);
            TabPage2.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
