using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Newtonsoft.Json;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using Newtonsoft.Json.Linq;
namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
	public partial class ctrCaseSave
	{
		private System.ComponentModel.IContainer components = null;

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
			this.components = new System.ComponentModel.Container();
			this.TabControl2 = new System.Windows.Forms.TabControl();
			this.TabPage3 = new System.Windows.Forms.TabPage();
			this.grdResult = new System.Windows.Forms.DataGridView();
			this.TabPage4 = new System.Windows.Forms.TabPage();
			this.txtJSON = new System.Windows.Forms.RichTextBox();
			this.numObjectId = new System.Windows.Forms.NumericUpDown();
			this.lblObjectId = new System.Windows.Forms.Label();
			this.numRecordId = new System.Windows.Forms.NumericUpDown();
			this.lblRecordId = new System.Windows.Forms.Label();
			this.btnExecute = new System.Windows.Forms.Button();
			this.lblDescription = new System.Windows.Forms.Label();
			this.lblTitle = new System.Windows.Forms.Label();
			this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
			this.menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
			this.lblParameters = new System.Windows.Forms.Label();
			this.BtnGetFields = new System.Windows.Forms.Button();
			this.btnBrowseThumbnail = new System.Windows.Forms.Button();
			this.tblThumbnail = new System.Windows.Forms.TextBox();
			this.lblThumbnail = new System.Windows.Forms.Label();
			this.TabControl2.SuspendLayout();
			this.TabPage3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)this.grdResult).BeginInit();
			this.TabPage4.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)this.numObjectId).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.numRecordId).BeginInit();
			this.ContextMenuStrip1.SuspendLayout();
			this.SuspendLayout();
			//
			//TabControl2
			//
			this.TabControl2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
						| System.Windows.Forms.AnchorStyles.Left) 
						| System.Windows.Forms.AnchorStyles.Right));
			this.TabControl2.Controls.Add(this.TabPage3);
			this.TabControl2.Controls.Add(this.TabPage4);
			this.TabControl2.Location = new System.Drawing.Point(3, 181);
			this.TabControl2.Name = "TabControl2";
			this.TabControl2.SelectedIndex = 0;
			this.TabControl2.Size = new System.Drawing.Size(579, 339);
			this.TabControl2.TabIndex = 93;
			//
			//TabPage3
			//
			this.TabPage3.Controls.Add(this.grdResult);
			this.TabPage3.Location = new System.Drawing.Point(4, 22);
			this.TabPage3.Name = "TabPage3";
			this.TabPage3.Padding = new System.Windows.Forms.Padding(3);
			this.TabPage3.Size = new System.Drawing.Size(571, 313);
			this.TabPage3.TabIndex = 0;
			this.TabPage3.Text = "Grid";
			this.TabPage3.UseVisualStyleBackColor = true;
			//
			//grdResult
			//
			this.grdResult.AllowUserToAddRows = false;
			this.grdResult.AllowUserToDeleteRows = false;
			this.grdResult.AllowUserToOrderColumns = true;
			this.grdResult.AllowUserToResizeRows = false;
			this.grdResult.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
						| System.Windows.Forms.AnchorStyles.Left) 
						| System.Windows.Forms.AnchorStyles.Right));
			this.grdResult.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.grdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			this.grdResult.Location = new System.Drawing.Point(6, 6);
			this.grdResult.MultiSelect = false;
			this.grdResult.Name = "grdResult";
			this.grdResult.ReadOnly = true;
			this.grdResult.Size = new System.Drawing.Size(559, 301);
			this.grdResult.TabIndex = 0;
			this.grdResult.CellBeginEdit += new System.Windows.Forms.DataGridViewCellCancelEventHandler(this.grdResult_CellBeginEdit);
			//
			//TabPage4
			//
			this.TabPage4.Controls.Add(this.txtJSON);
			this.TabPage4.Location = new System.Drawing.Point(4, 22);
			this.TabPage4.Name = "TabPage4";
			this.TabPage4.Padding = new System.Windows.Forms.Padding(3);
			this.TabPage4.Size = new System.Drawing.Size(571, 313);
			this.TabPage4.TabIndex = 1;
			this.TabPage4.Text = "JSON";
			this.TabPage4.UseVisualStyleBackColor = true;
			//
			//txtJSON
			//
			this.txtJSON.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
						| System.Windows.Forms.AnchorStyles.Left) 
						| System.Windows.Forms.AnchorStyles.Right));
			this.txtJSON.Location = new System.Drawing.Point(6, 6);
			this.txtJSON.Name = "txtJSON";
			this.txtJSON.ReadOnly = true;
			this.txtJSON.Size = new System.Drawing.Size(559, 301);
			this.txtJSON.TabIndex = 0;
			this.txtJSON.Text = "";
			//
			//numObjectId
			//
			this.numObjectId.Location = new System.Drawing.Point(117, 80);
			this.numObjectId.Maximum = new decimal(new int[] {
				1000000,
				0,
				0,
				0});
			this.numObjectId.Minimum = new decimal(new int[] {
				1,
				0,
				0,
				0});
			this.numObjectId.Name = "numObjectId";
			this.numObjectId.Size = new System.Drawing.Size(93, 20);
			this.numObjectId.TabIndex = 90;
			this.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.numObjectId.Value = new decimal(new int[] {
				1,
				0,
				0,
				0});
			//
			//lblObjectId
			//
			this.lblObjectId.AutoSize = true;
			this.lblObjectId.Location = new System.Drawing.Point(15, 82);
			this.lblObjectId.Name = "lblObjectId";
			this.lblObjectId.Size = new System.Drawing.Size(50, 13);
			this.lblObjectId.TabIndex = 97;
			this.lblObjectId.Text = "Object Id";
			//
			//numRecordId
			//
			this.numRecordId.Location = new System.Drawing.Point(117, 111);
			this.numRecordId.Maximum = new decimal(new int[] {
				1000000,
				0,
				0,
				0});
			this.numRecordId.Minimum = new decimal(new int[] {
				1,
				0,
				0,
				0});
			this.numRecordId.Name = "numRecordId";
			this.numRecordId.Size = new System.Drawing.Size(93, 20);
			this.numRecordId.TabIndex = 91;
			this.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.numRecordId.Value = new decimal(new int[] {
				1,
				0,
				0,
				0});
			//
			//lblRecordId
			//
			this.lblRecordId.AutoSize = true;
			this.lblRecordId.Location = new System.Drawing.Point(15, 111);
			this.lblRecordId.Name = "lblRecordId";
			this.lblRecordId.Size = new System.Drawing.Size(67, 13);
			this.lblRecordId.TabIndex = 96;
			this.lblRecordId.Text = "GroupFieldId";
			//
			//btnExecute
			//
			this.btnExecute.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			this.btnExecute.Location = new System.Drawing.Point(497, 158);
			this.btnExecute.Name = "btnExecute";
			this.btnExecute.Size = new System.Drawing.Size(75, 23);
			this.btnExecute.TabIndex = 92;
			this.btnExecute.Text = "Execute";
			this.btnExecute.UseVisualStyleBackColor = true;
			this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
			//
			//lblDescription
			//
			this.lblDescription.AutoSize = true;
			this.lblDescription.Location = new System.Drawing.Point(15, 34);
			this.lblDescription.Name = "lblDescription";
			this.lblDescription.Size = new System.Drawing.Size(70, 13);
			this.lblDescription.TabIndex = 95;
			this.lblDescription.Text = "Create Cases";
			//
			//lblTitle
			//
			this.lblTitle.AutoSize = true;
			this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
			this.lblTitle.Location = new System.Drawing.Point(15, 10);
			this.lblTitle.Name = "lblTitle";
			this.lblTitle.Size = new System.Drawing.Size(84, 13);
			this.lblTitle.TabIndex = 94;
			this.lblTitle.Text = "Property Card";
			//
			//ContextMenuStrip1
			//
			this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
				this.menuCopySelectedValue1});
			this.ContextMenuStrip1.Name = "ContextMenuStrip1";
			this.ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
			this.ContextMenuStrip1.Click += new System.EventHandler(this.ContextMenuStrip1_Click);
			//
			//menuCopySelectedValue1
			//
			this.menuCopySelectedValue1.Name = "menuCopySelectedValue1";
			this.menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
			this.menuCopySelectedValue1.Text = "Copy cell value";
			//
			//lblParameters
			//
			this.lblParameters.AutoSize = true;
			this.lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
			this.lblParameters.Location = new System.Drawing.Point(15, 56);
			this.lblParameters.Name = "lblParameters";
			this.lblParameters.Size = new System.Drawing.Size(70, 13);
			this.lblParameters.TabIndex = 98;
			this.lblParameters.Text = "Parameters";
			//
			//BtnGetFields
			//
			this.BtnGetFields.Location = new System.Drawing.Point(117, 163);
			this.BtnGetFields.Name = "BtnGetFields";
			this.BtnGetFields.Size = new System.Drawing.Size(93, 23);
			this.BtnGetFields.TabIndex = 99;
			this.BtnGetFields.Text = "Get Fields";
			this.BtnGetFields.UseVisualStyleBackColor = true;
			this.BtnGetFields.Click += new System.EventHandler(this.BtnGetFields_Click);
			//
			//btnBrowseThumbnail
			//
			this.btnBrowseThumbnail.Location = new System.Drawing.Point(315, 137);
			this.btnBrowseThumbnail.Name = "btnBrowseThumbnail";
			this.btnBrowseThumbnail.Size = new System.Drawing.Size(96, 23);
			this.btnBrowseThumbnail.TabIndex = 103;
			this.btnBrowseThumbnail.Text = "Browse";
			this.btnBrowseThumbnail.UseVisualStyleBackColor = true;
			this.btnBrowseThumbnail.Click += new System.EventHandler(this.btnBrowseThumbnail_Click);
			//
			//tblThumbnail
			//
			this.tblThumbnail.Location = new System.Drawing.Point(117, 137);
			this.tblThumbnail.Name = "tblThumbnail";
			this.tblThumbnail.Size = new System.Drawing.Size(192, 20);
			this.tblThumbnail.TabIndex = 102;
			//
			//lblThumbnail
			//
			this.lblThumbnail.AutoSize = true;
			this.lblThumbnail.Location = new System.Drawing.Point(15, 142);
			this.lblThumbnail.Name = "lblThumbnail";
			this.lblThumbnail.Size = new System.Drawing.Size(56, 13);
			this.lblThumbnail.TabIndex = 104;
			this.lblThumbnail.Text = "Thumbnail";
			//
			//ctrCaseSave
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.lblThumbnail);
			this.Controls.Add(this.btnBrowseThumbnail);
			this.Controls.Add(this.tblThumbnail);
			this.Controls.Add(this.BtnGetFields);
			this.Controls.Add(this.TabControl2);
			this.Controls.Add(this.numObjectId);
			this.Controls.Add(this.lblObjectId);
			this.Controls.Add(this.numRecordId);
			this.Controls.Add(this.lblRecordId);
			this.Controls.Add(this.btnExecute);
			this.Controls.Add(this.lblDescription);
			this.Controls.Add(this.lblTitle);
			this.Controls.Add(this.lblParameters);
			this.Name = "ctrCaseSave";
			this.Size = new System.Drawing.Size(585, 531);
			this.Load += new System.EventHandler(this.ctrRecordInfo_Load);
			this.TabControl2.ResumeLayout(false);
			this.TabPage3.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)this.grdResult).EndInit();
			this.TabPage4.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)this.numObjectId).EndInit();
			((System.ComponentModel.ISupportInitialize)this.numRecordId).EndInit();
			this.ContextMenuStrip1.ResumeLayout(false);
			this.ResumeLayout(false);
			this.PerformLayout();
		}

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
		internal Button BtnGetFields;
		internal Button btnBrowseThumbnail;
		TextBox tblThumbnail;
		internal Label lblThumbnail;
	}

}
