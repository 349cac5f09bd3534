using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard;

public partial class ctrRecordInfo : UserControl
{
    internal TabControl TabControl2;
    internal TabPage TabPage3;
    internal DataGridView grdResult;
    internal TabPage TabPage4;
    internal RichTextBox txtJSON;
    internal NumericUpDown numObjectId;
    internal Label lblObjectId;
    internal NumericUpDown numRecordId;
    internal Label lblRecordId;
    internal Button btnExecute;
    internal Label lblDescription;
    internal Label lblTitle;
    internal ContextMenuStrip ContextMenuStrip1;
    internal ToolStripMenuItem menuCopySelectedValue1;

    internal Label lblParameters;

    //UserControl overrides dispose to clean up the component list.
    [DebuggerNonUserCode]
    protected override void Dispose(bool disposing)
    {
        if (disposing && components != null) components.Dispose();
        base.Dispose(disposing);
    }

    //Required by the Windows Form Designer
    private IContainer components;

    //NOTE: The following procedure is required by the Windows Form Designer
    //It can be modified using the Windows Form Designer.  
    //Do not modify it using the code editor.
    [DebuggerStepThrough]
    private void InitializeComponent()
    {
        components = new Container();
        TabControl2 = new TabControl();
        TabPage3 = new TabPage();
        grdResult = new DataGridView();
        TabPage4 = new TabPage();
        txtJSON = new RichTextBox();
        numObjectId = new NumericUpDown();
        lblObjectId = new Label();
        numRecordId = new NumericUpDown();
        lblRecordId = new Label();
        btnExecute = new Button();
        lblDescription = new Label();
        lblTitle = new Label();
        ContextMenuStrip1 = new ContextMenuStrip(components);
        menuCopySelectedValue1 = new ToolStripMenuItem();
        lblParameters = new Label();
        TabControl2.SuspendLayout();
        TabPage3.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)grdResult).BeginInit();
        TabPage4.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
        ((System.ComponentModel.ISupportInitialize)numRecordId).BeginInit();
        ContextMenuStrip1.SuspendLayout();
        SuspendLayout();
        TabControl2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        TabControl2.Controls.Add(TabPage3);
        TabControl2.Controls.Add(TabPage4);
        TabControl2.Location = new System.Drawing.Point(3, 181);
        TabControl2.Name = "TabControl2";
        TabControl2.SelectedIndex = 0;
        TabControl2.Size = new System.Drawing.Size(579, 339);
        TabControl2.TabIndex = 93;
        TabPage3.Controls.Add(grdResult);
        TabPage3.Location = new System.Drawing.Point(4, 22);
        TabPage3.Name = "TabPage3";
        TabPage3.Padding = new Padding(3);
        TabPage3.Size = new System.Drawing.Size(571, 313);
        TabPage3.TabIndex = 0;
        TabPage3.Text = "Grid";
        TabPage3.UseVisualStyleBackColor = true;
        grdResult.AllowUserToAddRows = false;
        grdResult.AllowUserToDeleteRows = false;
        grdResult.AllowUserToOrderColumns = true;
        grdResult.AllowUserToResizeRows = false;
        grdResult.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        grdResult.BorderStyle = BorderStyle.None;
        grdResult.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
        grdResult.Location = new System.Drawing.Point(6, 6);
        grdResult.MultiSelect = false;
        grdResult.Name = "grdResult";
        grdResult.ReadOnly = true;
        grdResult.Size = new System.Drawing.Size(559, 301);
        grdResult.TabIndex = 0;
        TabPage4.Controls.Add(txtJSON);
        TabPage4.Location = new System.Drawing.Point(4, 22);
        TabPage4.Name = "TabPage4";
        TabPage4.Padding = new Padding(3);
        TabPage4.Size = new System.Drawing.Size(571, 313);
        TabPage4.TabIndex = 1;
        TabPage4.Text = "JSON";
        TabPage4.UseVisualStyleBackColor = true;
        txtJSON.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        txtJSON.Location = new System.Drawing.Point(6, 6);
        txtJSON.Name = "txtJSON";
        txtJSON.ReadOnly = true;
        txtJSON.Size = new System.Drawing.Size(559, 301);
        txtJSON.TabIndex = 0;
        txtJSON.Text = "";
        numObjectId.Location = new System.Drawing.Point(117, 101);
        numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
        numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
        numObjectId.Name = "numObjectId";
        numObjectId.Size = new System.Drawing.Size(93, 20);
        numObjectId.TabIndex = 90;
        numObjectId.TextAlign = HorizontalAlignment.Center;
        numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
        lblObjectId.AutoSize = true;
        lblObjectId.Location = new System.Drawing.Point(15, 103);
        lblObjectId.Name = "lblObjectId";
        lblObjectId.Size = new System.Drawing.Size(50, 13);
        lblObjectId.TabIndex = 97;
        lblObjectId.Text = "Object Id";
        numRecordId.Location = new System.Drawing.Point(117, 132);
        numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
        numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
        numRecordId.Name = "numRecordId";
        numRecordId.Size = new System.Drawing.Size(93, 20);
        numRecordId.TabIndex = 91;
        numRecordId.TextAlign = HorizontalAlignment.Center;
        numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
        lblRecordId.AutoSize = true;
        lblRecordId.Location = new System.Drawing.Point(15, 134);
        lblRecordId.Name = "lblRecordId";
        lblRecordId.Size = new System.Drawing.Size(54, 13);
        lblRecordId.TabIndex = 96;
        lblRecordId.Text = "Record Id";
        btnExecute.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnExecute.Location = new System.Drawing.Point(507, 152);
        btnExecute.Name = "btnExecute";
        btnExecute.Size = new System.Drawing.Size(75, 23);
        btnExecute.TabIndex = 92;
        btnExecute.Text = "Execute";
        btnExecute.UseVisualStyleBackColor = true;
        btnExecute.Click += btnExecute_Click;
        lblDescription.AutoSize = true;
        lblDescription.Location = new System.Drawing.Point(15, 34);
        lblDescription.Name = "lblDescription";
        lblDescription.Size = new System.Drawing.Size(82, 13);
        lblDescription.TabIndex = 95;
        lblDescription.Text = "Get records info";
        lblTitle.AutoSize = true;
        lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
        lblTitle.Location = new System.Drawing.Point(15, 10);
        lblTitle.Name = "lblTitle";
        lblTitle.Size = new System.Drawing.Size(84, 13);
        lblTitle.TabIndex = 94;
        lblTitle.Text = "Property Card";
        ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
        ContextMenuStrip1.Name = "ContextMenuStrip1";
        ContextMenuStrip1.Size = new System.Drawing.Size(181, 48);
        ContextMenuStrip1.Click += ContextMenuStrip1_Click;
        menuCopySelectedValue1.Name = "menuCopySelectedValue1";
        menuCopySelectedValue1.Size = new System.Drawing.Size(180, 22);
        menuCopySelectedValue1.Text = "Copy cell value";
        lblParameters.AutoSize = true;
        lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
        lblParameters.Location = new System.Drawing.Point(15, 77);
        lblParameters.Name = "lblParameters";
        lblParameters.Size = new System.Drawing.Size(70, 13);
        lblParameters.TabIndex = 98;
        lblParameters.Text = "Parameters";
        AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
        AutoScaleMode = AutoScaleMode.Font;
        Controls.Add(TabControl2);
        Controls.Add(numObjectId);
        Controls.Add(lblObjectId);
        Controls.Add(numRecordId);
        Controls.Add(lblRecordId);
        Controls.Add(btnExecute);
        Controls.Add(lblDescription);
        Controls.Add(lblTitle);
        Controls.Add(lblParameters);
        Name = "ctrRecordInfo";
        Size = new System.Drawing.Size(585, 531);
        Load += ctrRecordInfo_Load;
        TabControl2.ResumeLayout(false);
        TabPage3.ResumeLayout(false);
        ((System.ComponentModel.ISupportInitialize)grdResult).EndInit();
        TabPage4.ResumeLayout(false);
        ((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
        ((System.ComponentModel.ISupportInitialize)numRecordId).EndInit();
        ContextMenuStrip1.ResumeLayout(false);
        ResumeLayout(false);
        PerformLayout();
    }
}
