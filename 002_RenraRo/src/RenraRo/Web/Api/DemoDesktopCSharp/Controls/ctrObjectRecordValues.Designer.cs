namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
  partial class ctrObjectRecordValues
  {
    /// <summary> 
    /// Required designer variable.
    /// </summary>
    private System.ComponentModel.IContainer components = null;

    /// <summary> 
    /// Clean up any resources being used.
    /// </summary>
    /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    protected override void Dispose(bool disposing)
    {
      if (disposing && (components != null))
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Component Designer generated code

    /// <summary> 
    /// Required method for Designer support - do not modify 
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent()
    {
      components = new System.ComponentModel.Container();
      lblDisplayRichText = new System.Windows.Forms.Label();
      numRecordId = new System.Windows.Forms.NumericUpDown();
      lblRecordId = new System.Windows.Forms.Label();
      numObjectId = new System.Windows.Forms.NumericUpDown();
      lblObjectId = new System.Windows.Forms.Label();
      btnExecute = new System.Windows.Forms.Button();
      lblParameters = new System.Windows.Forms.Label();
      lblDescription = new System.Windows.Forms.Label();
      lblTitle = new System.Windows.Forms.Label();
      TabPage4 = new System.Windows.Forms.TabPage();
      txtJSON = new System.Windows.Forms.RichTextBox();
      cmbDisplayRichText = new System.Windows.Forms.ComboBox();
      TabModule1 = new System.Windows.Forms.TabControl();
      TabPage3 = new System.Windows.Forms.TabPage();
      splObjGr1 = new System.Windows.Forms.SplitContainer();
      grvObjects = new System.Windows.Forms.DataGridView();
      Panel1 = new System.Windows.Forms.Panel();
      lblTotal = new System.Windows.Forms.Label();
      grvProperties = new System.Windows.Forms.DataGridView();
      ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
      menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
      GroupBoxModule1 = new System.Windows.Forms.GroupBox();
      Label3 = new System.Windows.Forms.Label();
      ((System.ComponentModel.ISupportInitialize)numRecordId).BeginInit();
      ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
      TabPage4.SuspendLayout();
      TabModule1.SuspendLayout();
      TabPage3.SuspendLayout();
      ((System.ComponentModel.ISupportInitialize)splObjGr1).BeginInit();
      splObjGr1.Panel1.SuspendLayout();
      splObjGr1.Panel2.SuspendLayout();
      splObjGr1.SuspendLayout();
      ((System.ComponentModel.ISupportInitialize)grvObjects).BeginInit();
      Panel1.SuspendLayout();
      ((System.ComponentModel.ISupportInitialize)grvProperties).BeginInit();
      ContextMenuStrip1.SuspendLayout();
      GroupBoxModule1.SuspendLayout();
      SuspendLayout();
      // 
      // lblDisplayRichText
      // 
      lblDisplayRichText.AutoSize = true;
      lblDisplayRichText.Location = new System.Drawing.Point(38, 137);
      lblDisplayRichText.Name = "lblDisplayRichText";
      lblDisplayRichText.Size = new System.Drawing.Size(90, 13);
      lblDisplayRichText.TabIndex = 78;
      lblDisplayRichText.Text = "Display Rich Text";
      // 
      // numRecordId
      // 
      numRecordId.Location = new System.Drawing.Point(357, 101);
      numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
      numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
      numRecordId.Name = "numRecordId";
      numRecordId.Size = new System.Drawing.Size(91, 20);
      numRecordId.TabIndex = 68;
      numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
      numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
      // 
      // lblRecordId
      // 
      lblRecordId.AutoSize = true;
      lblRecordId.Location = new System.Drawing.Point(267, 103);
      lblRecordId.Name = "lblRecordId";
      lblRecordId.Size = new System.Drawing.Size(54, 13);
      lblRecordId.TabIndex = 77;
      lblRecordId.Text = "Record Id";
      // 
      // numObjectId
      // 
      numObjectId.Location = new System.Drawing.Point(152, 101);
      numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
      numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
      numObjectId.Name = "numObjectId";
      numObjectId.Size = new System.Drawing.Size(56, 20);
      numObjectId.TabIndex = 67;
      numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
      numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
      // 
      // lblObjectId
      // 
      lblObjectId.AutoSize = true;
      lblObjectId.Location = new System.Drawing.Point(38, 103);
      lblObjectId.Name = "lblObjectId";
      lblObjectId.Size = new System.Drawing.Size(50, 13);
      lblObjectId.TabIndex = 75;
      lblObjectId.Text = "Object Id";
      // 
      // btnExecute
      // 
      btnExecute.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
      btnExecute.Location = new System.Drawing.Point(481, 137);
      btnExecute.Name = "btnExecute";
      btnExecute.Size = new System.Drawing.Size(75, 23);
      btnExecute.TabIndex = 70;
      btnExecute.Text = "Execute";
      btnExecute.UseVisualStyleBackColor = true;
      btnExecute.Click += btnExecute_Click;
      // 
      // lblParameters
      // 
      lblParameters.AutoSize = true;
      lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
      lblParameters.Location = new System.Drawing.Point(27, 78);
      lblParameters.Name = "lblParameters";
      lblParameters.Size = new System.Drawing.Size(70, 13);
      lblParameters.TabIndex = 74;
      lblParameters.Text = "Parameters";
      // 
      // lblDescription
      // 
      lblDescription.AutoSize = true;
      lblDescription.Location = new System.Drawing.Point(27, 37);
      lblDescription.Name = "lblDescription";
      lblDescription.Size = new System.Drawing.Size(156, 13);
      lblDescription.TabIndex = 73;
      lblDescription.Text = "Get all fields for specific records";
      // 
      // lblTitle
      // 
      lblTitle.AutoSize = true;
      lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
      lblTitle.Location = new System.Drawing.Point(27, 14);
      lblTitle.Name = "lblTitle";
      lblTitle.Size = new System.Drawing.Size(131, 13);
      lblTitle.TabIndex = 72;
      lblTitle.Text = "Object Record Values";
      // 
      // TabPage4
      // 
      TabPage4.Controls.Add(txtJSON);
      TabPage4.Location = new System.Drawing.Point(4, 22);
      TabPage4.Name = "TabPage4";
      TabPage4.Padding = new System.Windows.Forms.Padding(3);
      TabPage4.Size = new System.Drawing.Size(519, 372);
      TabPage4.TabIndex = 1;
      TabPage4.Text = "JSON";
      TabPage4.UseVisualStyleBackColor = true;
      // 
      // txtJSON
      // 
      txtJSON.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
      txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None;
      txtJSON.Location = new System.Drawing.Point(6, 6);
      txtJSON.Name = "txtJSON";
      txtJSON.ReadOnly = true;
      txtJSON.Size = new System.Drawing.Size(507, 360);
      txtJSON.TabIndex = 0;
      txtJSON.Text = "";
      // 
      // cmbDisplayRichText
      // 
      cmbDisplayRichText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      cmbDisplayRichText.FormattingEnabled = true;
      cmbDisplayRichText.Location = new System.Drawing.Point(152, 134);
      cmbDisplayRichText.Name = "cmbDisplayRichText";
      cmbDisplayRichText.Size = new System.Drawing.Size(56, 21);
      cmbDisplayRichText.TabIndex = 69;
      // 
      // TabModule1
      // 
      TabModule1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
      TabModule1.Controls.Add(TabPage3);
      TabModule1.Controls.Add(TabPage4);
      TabModule1.Location = new System.Drawing.Point(6, 19);
      TabModule1.Name = "TabModule1";
      TabModule1.SelectedIndex = 0;
      TabModule1.Size = new System.Drawing.Size(527, 398);
      TabModule1.TabIndex = 5;
      // 
      // TabPage3
      // 
      TabPage3.Controls.Add(splObjGr1);
      TabPage3.Location = new System.Drawing.Point(4, 22);
      TabPage3.Name = "TabPage3";
      TabPage3.Padding = new System.Windows.Forms.Padding(3);
      TabPage3.Size = new System.Drawing.Size(519, 372);
      TabPage3.TabIndex = 0;
      TabPage3.Text = "Grid";
      TabPage3.UseVisualStyleBackColor = true;
      // 
      // splObjGr1
      // 
      splObjGr1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
      splObjGr1.Location = new System.Drawing.Point(6, 6);
      splObjGr1.Name = "splObjGr1";
      // 
      // splObjGr1.Panel1
      // 
      splObjGr1.Panel1.Controls.Add(grvObjects);
      splObjGr1.Panel1.Controls.Add(Panel1);
      // 
      // splObjGr1.Panel2
      // 
      splObjGr1.Panel2.Controls.Add(grvProperties);
      splObjGr1.Size = new System.Drawing.Size(507, 360);
      splObjGr1.SplitterDistance = 212;
      splObjGr1.TabIndex = 25;
      // 
      // grvObjects
      // 
      grvObjects.AllowUserToAddRows = false;
      grvObjects.AllowUserToDeleteRows = false;
      grvObjects.AllowUserToResizeRows = false;
      grvObjects.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells;
      grvObjects.BorderStyle = System.Windows.Forms.BorderStyle.None;
      grvObjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
      grvObjects.Dock = System.Windows.Forms.DockStyle.Fill;
      grvObjects.Location = new System.Drawing.Point(0, 0);
      grvObjects.MultiSelect = false;
      grvObjects.Name = "grvObjects";
      grvObjects.ReadOnly = true;
      grvObjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
      grvObjects.Size = new System.Drawing.Size(212, 339);
      grvObjects.TabIndex = 25;
      grvObjects.CellMouseDown += grvObjects_CellMouseDown;
      grvObjects.Click += grvObjects_Click;
      // 
      // Panel1
      // 
      Panel1.Controls.Add(lblTotal);
      Panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
      Panel1.Location = new System.Drawing.Point(0, 339);
      Panel1.Name = "Panel1";
      Panel1.Size = new System.Drawing.Size(212, 21);
      Panel1.TabIndex = 41;
      // 
      // lblTotal
      // 
      lblTotal.AutoSize = true;
      lblTotal.Enabled = false;
      lblTotal.Location = new System.Drawing.Point(0, 4);
      lblTotal.Name = "lblTotal";
      lblTotal.Size = new System.Drawing.Size(61, 13);
      lblTotal.TabIndex = 42;
      lblTotal.Text = "Total items:";
      // 
      // grvProperties
      // 
      grvProperties.AllowUserToAddRows = false;
      grvProperties.AllowUserToDeleteRows = false;
      grvProperties.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells;
      grvProperties.BorderStyle = System.Windows.Forms.BorderStyle.None;
      grvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
      grvProperties.Dock = System.Windows.Forms.DockStyle.Fill;
      grvProperties.Location = new System.Drawing.Point(0, 0);
      grvProperties.MultiSelect = false;
      grvProperties.Name = "grvProperties";
      grvProperties.ReadOnly = true;
      grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
      grvProperties.Size = new System.Drawing.Size(291, 360);
      grvProperties.TabIndex = 26;
      // 
      // ContextMenuStrip1
      // 
      ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
      ContextMenuStrip1.Name = "ContextMenuStrip1";
      ContextMenuStrip1.Size = new System.Drawing.Size(181, 48);
      ContextMenuStrip1.Click += ContextMenuStrip1_Click;
      // 
      // menuCopySelectedValue1
      // 
      menuCopySelectedValue1.Name = "menuCopySelectedValue1";
      menuCopySelectedValue1.Size = new System.Drawing.Size(180, 22);
      menuCopySelectedValue1.Text = "Copy cell value";
      // 
      // GroupBoxModule1
      // 
      GroupBoxModule1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
      GroupBoxModule1.Controls.Add(TabModule1);
      GroupBoxModule1.Location = new System.Drawing.Point(17, 166);
      GroupBoxModule1.Name = "GroupBoxModule1";
      GroupBoxModule1.Size = new System.Drawing.Size(539, 423);
      GroupBoxModule1.TabIndex = 71;
      GroupBoxModule1.TabStop = false;
      GroupBoxModule1.Text = "Results";
      // 
      // Label3
      // 
      Label3.AutoSize = true;
      Label3.Enabled = false;
      Label3.Location = new System.Drawing.Point(177, 231);
      Label3.Name = "Label3";
      Label3.Size = new System.Drawing.Size(0, 13);
      Label3.TabIndex = 76;
      // 
      // ctrObjectRecordValues
      // 
      AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
      AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      Controls.Add(lblDisplayRichText);
      Controls.Add(numRecordId);
      Controls.Add(lblRecordId);
      Controls.Add(numObjectId);
      Controls.Add(lblObjectId);
      Controls.Add(btnExecute);
      Controls.Add(lblParameters);
      Controls.Add(lblDescription);
      Controls.Add(lblTitle);
      Controls.Add(cmbDisplayRichText);
      Controls.Add(GroupBoxModule1);
      Controls.Add(Label3);
      Name = "ctrObjectRecordValues";
      Size = new System.Drawing.Size(572, 602);
      Load += ctrObjectRecordValues_Load;
      ((System.ComponentModel.ISupportInitialize)numRecordId).EndInit();
      ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
      TabPage4.ResumeLayout(false);
      TabModule1.ResumeLayout(false);
      TabPage3.ResumeLayout(false);
      splObjGr1.Panel1.ResumeLayout(false);
      splObjGr1.Panel2.ResumeLayout(false);
      ((System.ComponentModel.ISupportInitialize)splObjGr1).EndInit();
      splObjGr1.ResumeLayout(false);
      ((System.ComponentModel.ISupportInitialize)grvObjects).EndInit();
      Panel1.ResumeLayout(false);
      Panel1.PerformLayout();
      ((System.ComponentModel.ISupportInitialize)grvProperties).EndInit();
      ContextMenuStrip1.ResumeLayout(false);
      GroupBoxModule1.ResumeLayout(false);
      ResumeLayout(false);
      PerformLayout();
    }

    internal System.Windows.Forms.Label lblDisplayRichText;
    internal System.Windows.Forms.NumericUpDown numRecordId;
    internal System.Windows.Forms.Label lblRecordId;
    internal System.Windows.Forms.NumericUpDown numObjectId;
    internal System.Windows.Forms.Label lblObjectId;
    internal System.Windows.Forms.Button btnExecute;
    internal System.Windows.Forms.Label lblParameters;
    internal System.Windows.Forms.Label lblDescription;
    internal System.Windows.Forms.Label lblTitle;
    internal System.Windows.Forms.TabPage TabPage4;
    internal System.Windows.Forms.RichTextBox txtJSON;
    internal System.Windows.Forms.ComboBox cmbDisplayRichText;
    internal System.Windows.Forms.TabControl TabModule1;
    internal System.Windows.Forms.TabPage TabPage3;
    internal System.Windows.Forms.SplitContainer splObjGr1;
    internal System.Windows.Forms.DataGridView grvObjects;
    internal System.Windows.Forms.Panel Panel1;
    internal System.Windows.Forms.Label lblTotal;
    internal System.Windows.Forms.DataGridView grvProperties;
    internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
    internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
    internal System.Windows.Forms.GroupBox GroupBoxModule1;
    internal System.Windows.Forms.Label Label3;

    #endregion
  }
}
