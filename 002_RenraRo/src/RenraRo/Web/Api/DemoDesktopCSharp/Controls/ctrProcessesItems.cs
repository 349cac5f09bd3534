/*
 * Shows, in a WinForms control, the items a process affected for one object and record, fetched
 * from a web API and displayed as two grids and as indented JSON. Execute builds the query from
 * the two numeric inputs and the Show All combo, awaits Helpers.GetResponse, writes the indented
 * body to the JSON tab, deserializes it into AffectedItemsDataModel entries and binds a flattened
 * copy to grvProcessItems. Clicking a row of that grid lists the fields of the row's first
 * affected record in grvProperties. A mouse-down on a cell of either grid stores text from
 * Helpers.GetCopyCellGrid in m_strSelectedCell, and the context menu copies that text to the
 * clipboard.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
	public class ctrProcessesItems : System.Windows.Forms.UserControl
	{
		internal System.Windows.Forms.Label Label3;
		internal System.Windows.Forms.Button btnExecute;
		internal System.Windows.Forms.ToolStripMenuItem menuCopySelectedValue1;
		internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
		internal System.Windows.Forms.ComboBox cmbShowAll;
		internal System.Windows.Forms.Label lblShowAll;
		internal System.Windows.Forms.NumericUpDown numObjectId;
		internal System.Windows.Forms.Label lblObjectId;
		internal System.Windows.Forms.Label lblParameters;
		internal System.Windows.Forms.Label lblDescription;
		internal System.Windows.Forms.Label lblTitle;
		internal System.Windows.Forms.NumericUpDown numRecordId;
		internal System.Windows.Forms.Label LblRecordId;
		internal System.Windows.Forms.TabControl TabModule1;
		internal System.Windows.Forms.TabPage TabPage3;
		internal System.Windows.Forms.SplitContainer splObjGr1;
		internal System.Windows.Forms.DataGridView grvProcessItems;
		internal System.Windows.Forms.Panel Panel1;
		internal System.Windows.Forms.Label lblTotal;
		internal System.Windows.Forms.DataGridView grvProperties;
		internal System.Windows.Forms.TabPage TabPage4;
		internal System.Windows.Forms.RichTextBox txtJSON;
		internal System.Windows.Forms.GroupBox GroupBoxModule1;

		/// <summary>
		/// Grid column whose cells are DataGridViewRichTextBoxCell; the value column of
		/// grvProperties uses it so that RTF values appear as plain text.
		/// </summary>
		public class DataGridViewRichTextBoxColumn : DataGridViewColumn
		{
			public DataGridViewRichTextBoxColumn() : base(new DataGridViewRichTextBoxCell()) { }
		}
		public class DataGridViewRichTextBoxCell : DataGridViewTextBoxCell
		{
			protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex, DataGridViewElementStates cellState, object value, object formattedValue, string errorText, DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
			{
				// Passing null for value and formattedValue lets the base draw the background and
				// borders without drawing the raw string, so the text is not painted twice.
				base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, null, null, errorText, cellStyle, advancedBorderStyle, paintParts);
				var richTextBox = new RichTextBox();

				if (value != null)
				{
					// A value that begins with the RTF header is loaded through the Rtf property,
					// so the text drawn below has no RTF control words; any other value is drawn
					// as it is.
					if (value.ToString().StartsWith(@"{\rtf"))
						richTextBox.Rtf = value.ToString();
					else
						richTextBox.Text = value.ToString();
				}

				// The text is drawn in black at the top-left of the cell in the default font,
				// whatever the selection state. An empty or null value draws nothing, and the
				// temporary box is disposed on every paint.
				if (richTextBox.Text != string.Empty)
					graphics.DrawString(richTextBox.Text, Control.DefaultFont, System.Drawing.Brushes.Black, cellBounds.Left, cellBounds.Top);
				richTextBox.Dispose();
			}
		}

		private Helpers Helpers = new Helpers();
		/// <summary>
		/// Text of the last grid cell under a mouse-down; empty until the first one;
		/// ContextMenuStrip1_Click copies it.
		/// </summary>
		private string m_strSelectedCell = "";
		#region " Constructor, Dispose "

		//UserControl overrides dispose to clean up the component list.
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components = null;

		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
			Label3 = new System.Windows.Forms.Label();
			btnExecute = new System.Windows.Forms.Button();
			menuCopySelectedValue1 = new System.Windows.Forms.ToolStripMenuItem();
			ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
			cmbShowAll = new System.Windows.Forms.ComboBox();
			lblShowAll = new System.Windows.Forms.Label();
			numObjectId = new System.Windows.Forms.NumericUpDown();
			lblObjectId = new System.Windows.Forms.Label();
			lblParameters = new System.Windows.Forms.Label();
			lblDescription = new System.Windows.Forms.Label();
			lblTitle = new System.Windows.Forms.Label();
			numRecordId = new System.Windows.Forms.NumericUpDown();
			LblRecordId = new System.Windows.Forms.Label();
			TabModule1 = new System.Windows.Forms.TabControl();
			TabPage3 = new System.Windows.Forms.TabPage();
			splObjGr1 = new System.Windows.Forms.SplitContainer();
			grvProcessItems = new System.Windows.Forms.DataGridView();
			Panel1 = new System.Windows.Forms.Panel();
			lblTotal = new System.Windows.Forms.Label();
			grvProperties = new System.Windows.Forms.DataGridView();
			TabPage4 = new System.Windows.Forms.TabPage();
			txtJSON = new System.Windows.Forms.RichTextBox();
			GroupBoxModule1 = new System.Windows.Forms.GroupBox();
			ContextMenuStrip1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)numObjectId).BeginInit();
			((System.ComponentModel.ISupportInitialize)numRecordId).BeginInit();
			TabModule1.SuspendLayout();
			TabPage3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)splObjGr1).BeginInit();
			splObjGr1.Panel1.SuspendLayout();
			splObjGr1.Panel2.SuspendLayout();
			splObjGr1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)grvProcessItems).BeginInit();
			Panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)grvProperties).BeginInit();
			TabPage4.SuspendLayout();
			GroupBoxModule1.SuspendLayout();
			SuspendLayout();
			// 
			// Label3
			// 
			Label3.AutoSize = true;
			Label3.Enabled = false;
			Label3.Location = new System.Drawing.Point(181, 268);
			Label3.Name = "Label3";
			Label3.Size = new System.Drawing.Size(0, 13);
			Label3.TabIndex = 73;
			// 
			// btnExecute
			// 
			btnExecute.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
			btnExecute.Location = new System.Drawing.Point(467, 182);
			btnExecute.Name = "btnExecute";
			btnExecute.Size = new System.Drawing.Size(75, 23);
			btnExecute.TabIndex = 63;
			btnExecute.Text = "Execute";
			btnExecute.UseVisualStyleBackColor = true;
			btnExecute.Click += new System.EventHandler(btnExecute_Click);
			// 
			// menuCopySelectedValue1
			// 
			menuCopySelectedValue1.Name = "menuCopySelectedValue1";
			menuCopySelectedValue1.Size = new System.Drawing.Size(154, 22);
			menuCopySelectedValue1.Text = "Copy cell value";
			// 
			// ContextMenuStrip1
			// 
			ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { menuCopySelectedValue1 });
			ContextMenuStrip1.Name = "ContextMenuStrip1";
			ContextMenuStrip1.Size = new System.Drawing.Size(155, 26);
			ContextMenuStrip1.Click += new System.EventHandler(ContextMenuStrip1_Click);
			// 
			// cmbShowAll
			// 
			cmbShowAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			cmbShowAll.FormattingEnabled = true;
			cmbShowAll.Location = new System.Drawing.Point(152, 155);
			cmbShowAll.Name = "cmbShowAll";
			cmbShowAll.Size = new System.Drawing.Size(160, 21);
			cmbShowAll.TabIndex = 56;
			// 
			// lblShowAll
			// 
			lblShowAll.AutoSize = true;
			lblShowAll.Location = new System.Drawing.Point(38, 155);
			lblShowAll.Name = "lblShowAll";
			lblShowAll.Size = new System.Drawing.Size(48, 13);
			lblShowAll.TabIndex = 70;
			lblShowAll.Text = "Show All";
			// 
			// numObjectId
			// 
			numObjectId.Location = new System.Drawing.Point(152, 101);
			numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
			numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
			numObjectId.Name = "numObjectId";
			numObjectId.Size = new System.Drawing.Size(160, 20);
			numObjectId.TabIndex = 53;
			numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
			// 
			// lblObjectId
			// 
			lblObjectId.AutoSize = true;
			lblObjectId.Location = new System.Drawing.Point(38, 103);
			lblObjectId.Name = "lblObjectId";
			lblObjectId.Size = new System.Drawing.Size(50, 13);
			lblObjectId.TabIndex = 68;
			lblObjectId.Text = "Object Id";
			// 
			// lblParameters
			// 
			lblParameters.AutoSize = true;
			lblParameters.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
			lblParameters.Location = new System.Drawing.Point(27, 78);
			lblParameters.Name = "lblParameters";
			lblParameters.Size = new System.Drawing.Size(70, 13);
			lblParameters.TabIndex = 65;
			lblParameters.Text = "Parameters";
			// 
			// lblDescription
			// 
			lblDescription.AutoSize = true;
			lblDescription.Location = new System.Drawing.Point(27, 37);
			lblDescription.Name = "lblDescription";
			lblDescription.Size = new System.Drawing.Size(223, 13);
			lblDescription.TabIndex = 61;
			lblDescription.Text = "Retrieve all process items for a specific record";
			// 
			// lblTitle
			// 
			lblTitle.AutoSize = true;
			lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
			lblTitle.Location = new System.Drawing.Point(27, 14);
			lblTitle.Name = "lblTitle";
			lblTitle.Size = new System.Drawing.Size(110, 13);
			lblTitle.TabIndex = 59;
			lblTitle.Text = "Get Process Items";
			// 
			// numRecordId
			// 
			numRecordId.Location = new System.Drawing.Point(152, 129);
			numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
			numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
			numRecordId.Name = "numRecordId";
			numRecordId.Size = new System.Drawing.Size(160, 20);
			numRecordId.TabIndex = 74;
			numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
			// 
			// LblRecordId
			// 
			LblRecordId.AutoSize = true;
			LblRecordId.Location = new System.Drawing.Point(38, 129);
			LblRecordId.Name = "LblRecordId";
			LblRecordId.Size = new System.Drawing.Size(54, 13);
			LblRecordId.TabIndex = 75;
			LblRecordId.Text = "Record Id";
			// 
			// TabModule1
			// 
			TabModule1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			TabModule1.Controls.Add(TabPage3);
			TabModule1.Controls.Add(TabPage4);
			TabModule1.Location = new System.Drawing.Point(6, 19);
			TabModule1.Name = "TabModule1";
			TabModule1.SelectedIndex = 0;
			TabModule1.Size = new System.Drawing.Size(527, 318);
			TabModule1.TabIndex = 11;
			// 
			// TabPage3
			// 
			TabPage3.Controls.Add(splObjGr1);
			TabPage3.Location = new System.Drawing.Point(4, 22);
			TabPage3.Name = "TabPage3";
			TabPage3.Padding = new System.Windows.Forms.Padding(3);
			TabPage3.Size = new System.Drawing.Size(519, 292);
			TabPage3.TabIndex = 0;
			TabPage3.Text = "Grid";
			TabPage3.UseVisualStyleBackColor = true;
			// 
			// splObjGr1
			// 
			splObjGr1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			splObjGr1.Location = new System.Drawing.Point(6, 6);
			splObjGr1.Name = "splObjGr1";
			// 
			// splObjGr1.Panel1
			// 
			splObjGr1.Panel1.Controls.Add(grvProcessItems);
			splObjGr1.Panel1.Controls.Add(Panel1);
			// 
			// splObjGr1.Panel2
			// 
			splObjGr1.Panel2.Controls.Add(grvProperties);
			splObjGr1.Size = new System.Drawing.Size(507, 280);
			splObjGr1.SplitterDistance = 212;
			splObjGr1.TabIndex = 25;
			// 
			// grvProcessItems
			// 
			grvProcessItems.AllowUserToAddRows = false;
			grvProcessItems.AllowUserToDeleteRows = false;
			grvProcessItems.AllowUserToResizeRows = false;
			grvProcessItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells;
			grvProcessItems.BorderStyle = System.Windows.Forms.BorderStyle.None;
			grvProcessItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			grvProcessItems.Dock = System.Windows.Forms.DockStyle.Fill;
			grvProcessItems.Location = new System.Drawing.Point(0, 0);
			grvProcessItems.MultiSelect = false;
			grvProcessItems.Name = "grvProcessItems";
			grvProcessItems.ReadOnly = true;
			grvProcessItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
			grvProcessItems.Size = new System.Drawing.Size(212, 259);
			grvProcessItems.TabIndex = 25;
			grvProcessItems.Click += new System.EventHandler(grvProcessItems_Click);
			// 
			// Panel1
			// 
			Panel1.Controls.Add(lblTotal);
			Panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
			Panel1.Location = new System.Drawing.Point(0, 259);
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
			grvProperties.Size = new System.Drawing.Size(291, 280);
			grvProperties.TabIndex = 26;
			// 
			// TabPage4
			// 
			TabPage4.Controls.Add(txtJSON);
			TabPage4.Location = new System.Drawing.Point(4, 22);
			TabPage4.Name = "TabPage4";
			TabPage4.Padding = new System.Windows.Forms.Padding(3);
			TabPage4.Size = new System.Drawing.Size(519, 292);
			TabPage4.TabIndex = 1;
			TabPage4.Text = "JSON";
			TabPage4.UseVisualStyleBackColor = true;
			// 
			// txtJSON
			// 
			txtJSON.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None;
			txtJSON.Location = new System.Drawing.Point(6, 6);
			txtJSON.Name = "txtJSON";
			txtJSON.ReadOnly = true;
			txtJSON.Size = new System.Drawing.Size(507, 241);
			txtJSON.TabIndex = 0;
			txtJSON.Text = "";
			// 
			// GroupBoxModule1
			// 
			GroupBoxModule1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			GroupBoxModule1.Controls.Add(TabModule1);
			GroupBoxModule1.Location = new System.Drawing.Point(3, 222);
			GroupBoxModule1.Name = "GroupBoxModule1";
			GroupBoxModule1.Size = new System.Drawing.Size(539, 343);
			GroupBoxModule1.TabIndex = 76;
			GroupBoxModule1.TabStop = false;
			GroupBoxModule1.Text = "Results";
			// 
			// ctrProcessesItems
			// 
			AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			Controls.Add(GroupBoxModule1);
			Controls.Add(numRecordId);
			Controls.Add(LblRecordId);
			Controls.Add(Label3);
			Controls.Add(btnExecute);
			Controls.Add(cmbShowAll);
			Controls.Add(lblShowAll);
			Controls.Add(numObjectId);
			Controls.Add(lblObjectId);
			Controls.Add(lblParameters);
			Controls.Add(lblDescription);
			Controls.Add(lblTitle);
			Name = "ctrProcessesItems";
			Size = new System.Drawing.Size(572, 602);
			Load += new System.EventHandler(ctrObjectRecords_Load);
			ContextMenuStrip1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)numObjectId).EndInit();
			((System.ComponentModel.ISupportInitialize)numRecordId).EndInit();
			TabModule1.ResumeLayout(false);
			TabPage3.ResumeLayout(false);
			splObjGr1.Panel1.ResumeLayout(false);
			splObjGr1.Panel2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)splObjGr1).EndInit();
			splObjGr1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)grvProcessItems).EndInit();
			Panel1.ResumeLayout(false);
			Panel1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)grvProperties).EndInit();
			TabPage4.ResumeLayout(false);
			GroupBoxModule1.ResumeLayout(false);
			ResumeLayout(false);
			PerformLayout();
		}

		#endregion " Constructor, Dispose "

		public ctrProcessesItems()
		{
			InitializeComponent();
		}

		private async void btnExecute_Click(object sender, System.EventArgs e)
		{
			// Columns from the previous result are cleared first. The finally block re-enables the
			// button, hides the loading indicator and resumes layout on every path, including the
			// early return when there is no token.
			grvProcessItems.Columns.Clear();
			grvProperties.Columns.Clear();
			grvProcessItems.SuspendLayout();
			grvProperties.SuspendLayout();
			Helpers.ShowLoading(true, this);
			btnExecute.Enabled = false;

			try
			{
				string strToken = Helpers.UToken;

				if (!string.IsNullOrEmpty(strToken))
				{
					// Using the WebRequest class
					// The Nuget library AsyncMethods.WebRequest is required
					var showAll = Convert.ToBoolean(string.IsNullOrEmpty(cmbShowAll.Text) ? "false" : cmbShowAll.Text);

					{
						var parameters = new
						{
							object_id = numObjectId.Value,
							record_id = numRecordId.Value,
							show_all = showAll
						};

						// A response with a null Body is treated as a failure and reported through
						// Helpers.GetErrorMessage.
						AsyncMethods.WebRequest.Response response = await Helpers.GetResponse<object>(parameters, "Processes/GetAffectedItemsInProcess?", "", false);

						// Check if got results
						if (response.Body != null)
						{
							// just to show the JSON
							var JsonResponse = JToken.Parse(response.Body).ToString(Formatting.Indented);
							txtJSON.Text = JsonResponse;

							List<AffectedItemsDataModel> myResponseObject = JsonConvert.DeserializeObject<List<AffectedItemsDataModel>>(response.Body);

							if (myResponseObject != null)
							{
								// Each entry is copied with object_id, record_id and record_guid
								// taken from its first affected record, so these show as grid
								// columns. For example, affected items [A(object 5, record 9), B]
								// give a row with object 5, record 9 and the full list. An entry
								// with an empty list keeps only the list, and a null list throws
								// from FirstOrDefault into the catch.
								List<AffectedItemsDataModel> myResponseObjectTemp = new List<AffectedItemsDataModel>();
								foreach (AffectedItemsDataModel item in myResponseObject)
								{
									var firstItem = item.affected_items.FirstOrDefault();
									if (firstItem == null)
									{
										myResponseObjectTemp.Add(new AffectedItemsDataModel { affected_items = item.affected_items });
										continue;
									}
									myResponseObjectTemp.Add(new AffectedItemsDataModel
									{
										object_id = firstItem.object_id,
										record_id = firstItem.record_id,
										record_guid = firstItem.record_guid,
										affected_items = item.affected_items
									});
								}

								// Binding generates the grid columns from the model's public
								// properties.
								grvProcessItems.DataSource = myResponseObjectTemp;
							}
						}
						else
						{
							MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
						}
					}
				}
				else
				{
					MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
					return;
				}

				// With three bound rows this gives "Total items: 3".
				if (grvProcessItems != null)
					lblTotal.Text = "Total items: " + grvProcessItems.RowCount.ToString();
			}
			catch (Exception ex)
			{
				// Both grids lose their columns so that a failed run leaves no partial result on
				// screen.
				grvProcessItems.Columns.Clear();
				grvProperties.Columns.Clear();
				MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
			}
			finally
			{
				btnExecute.Enabled = true;
				Helpers.ShowLoading(false, this);
				grvProcessItems.ResumeLayout();
				grvProperties.ResumeLayout();
			}

		}

		private void ctrObjectRecords_Load(object sender, System.EventArgs e)
		{
			// Selecting index 0 makes Show All default to "True".
			var showAllItems = cmbShowAll.Items;
			showAllItems.Clear();
			showAllItems.Add("True");
			showAllItems.Add("False");
			cmbShowAll.SelectedIndex = 0;

			// Removing each handler before adding it keeps a single subscription per grid if Load
			// runs more than once.
			grvProcessItems.CellMouseDown -= grvObjects_CellMouseDown;
			grvProcessItems.CellMouseDown += grvObjects_CellMouseDown;

			grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
			grvProperties.CellMouseDown += grvObjects_CellMouseDown;
		}

		private void grvObjects_CellMouseDown(object sender, System.Windows.Forms.DataGridViewCellMouseEventArgs e)
		{
			m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
		}

		private void ContextMenuStrip1_Click(object sender, EventArgs e)
		{
			if (!string.IsNullOrEmpty(m_strSelectedCell))
				Clipboard.SetText(m_strSelectedCell, System.Windows.Forms.TextDataFormat.Text);
		}

		private void cmbDisplayRichText_SelectedValueChanged(object sender, EventArgs e)
		{
			grvProcessItems.Columns.Clear();
			grvProperties.Columns.Clear();
		}

		/// <summary>
		/// The grids disallow multi-select and select full rows, so the first selected row is the
		/// clicked one; with no selection the method returns before touching grvProperties.
		/// </summary>
		private void grvProcessItems_Click(object sender, EventArgs e)
		{
			try
			{
				DataGridViewSelectedRowCollection grvCollection = grvProcessItems.SelectedRows;
				DataGridViewRow gvrSelectedRow = new DataGridViewRow();
				if (grvCollection.Count > 0)
				{
					gvrSelectedRow = grvCollection[0];
				}
				else
				{
					return;
				}

				// Clear history
				grvProperties.Columns.Clear();
				grvProperties.SuspendLayout();

				if (grvProcessItems.RowCount > 0)
				{
					if (gvrSelectedRow != null)
					{
						if (gvrSelectedRow.DataBoundItem is AffectedItemsDataModel model)
						{
							// Get First Record
							List<RecordDataModel> affectedItemsList = model.affected_items;

							// Only the first record of affected_items is shown; a null list or
							// null record_fields throws, and the catch clears the grid and shows
							// the message.
							if (affectedItemsList.Any())
							{
								RecordDataModel recordItem = affectedItemsList.FirstOrDefault();

								grvProperties.Columns.Add(new DataGridViewTextBoxColumn()
								{
									HeaderText = "system_name",
									AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
								});

								grvProperties.Columns.Add(new DataGridViewTextBoxColumn()
								{
									HeaderText = "system_description",
									AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
								});

								// The value column is the rich-text column, so RTF field values
								// are painted as plain text.
								grvProperties.Columns.Add(new DataGridViewRichTextBoxColumn()
								{
									HeaderText = "value",
									AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
								});

								// Loop through all properties in the Properties array and add it to the grid
								foreach (ObjectRecordsResourceModel curProperty in recordItem.record_fields)
								{
									// One row is added per field, in the order of record_fields.
									grvProperties.Rows.Add(curProperty.system_name, curProperty.system_description, curProperty.value);
								}
							}
						}
					}
				}
			}
			catch (Exception ex)
			{
				grvProperties.Columns.Clear();
				MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
			}
			finally
			{
				grvProperties.ResumeLayout();
			}
		}
	}

}
