/*
 * Lets a user load the field definitions for an object and group from the PropertyCard API, type
 * values into a grid, and send them with an optional thumbnail to create a case. Get Fields runs
 * LoadFields, which turns the returned properties into a DataTable, adds an editable Values column
 * and prefills it from default_value. Execute reads the rows whose Values are not blank, builds
 * the payload, posts it and shows the indented JSON reply and the server message. Until Get Fields
 * has filled the grid it has no rows, so Execute sends an empty field list. Right-clicking a grid
 * cell stores its text for the context menu's copy action.
 */
using System;
using System.IO;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Net.Http;
using System.Windows.Forms;
using AsyncMethods;
namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard
{
	public partial class ctrCaseSave: UserControl
	{

		/// <summary>
		/// One entry of the fields array in the create request: the field's system_name as key and
		/// the typed text as value.
		/// </summary>
		public class PropertyCardFieldsParameters
		{
			public string key { get; set; }
			public string value { get; set; }
		}
		/// <summary>
		/// Instance used for the HTTP calls, the list-to-DataTable conversion and the cell-copy
		/// helper; the token itself is read from the global-namespace Helpers.
		/// </summary>
		Helpers Helpers = new Helpers();

		public ctrCaseSave() : base()
		{

			//This call is required by the designer.
			InitializeComponent();
		}

		private async void btnExecute_Click(System.Object sender, System.EventArgs e)
		{
			// Cleared first so a failed request does not leave the previous reply on screen.
			txtJSON.Text = "";
			try
			{
				string token = global::Helpers.UToken;
				if (!string.IsNullOrEmpty(token))
				{
					List<PropertyCardFieldsParameters> dic = new List<PropertyCardFieldsParameters>();
					// Rows with a blank Values cell are skipped, so a field the user leaves empty
					// and that had no default is not sent.
					foreach (DataGridViewRow row in grdResult.Rows)
					{
						if (!string.IsNullOrWhiteSpace(row.Cells["Values"].Value.ToString()))
						{
							dic.Add(new PropertyCardFieldsParameters { key = row.Cells["system_name"].Value.ToString(), value = row.Cells["Values"].Value.ToString() });
						}
					}

					// Both ids come from the numeric boxes, whose range is 1 to 1000000. The
					// thumbnail path is read into bytes only now, so a file changed after browsing
					// is sent as it is at this moment.
					var parameters = new { objectId = numObjectId.Value, groupFieldId = numRecordId.Value, thumbnail = FileExtensions.ToFileBytes(tblThumbnail.Text), fields = dic };
					WebRequest.Response response = await Helpers.GetResponse<object>(parameters, "PropertyCard/CreateCase", "", true);
					// This path reads the reply from the HTTP content in ResultInsert; LoadFields
					// reads the Body string instead.
					if (response.ResultInsert != null)
					{
						HttpContent responseContent = response.ResultInsert.Content;
						string responseString = await responseContent.ReadAsStringAsync();
						if (!string.IsNullOrEmpty(responseString))
						{
							// A reply that is not JSON throws here and is shown by the catch
							// below.
							JToken jsonBody = JToken.Parse(responseString);
							txtJSON.Text = jsonBody.ToString(Formatting.Indented);
							ResponseMessageModel responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
							if (responseData != null)
							{
								// Any Success other than true, including a missing value, gets the
								// error icon.
								MessageBox.Show(responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success == true ? MessageBoxIcon.Information : MessageBoxIcon.Error);
							}
						}
						else
						{
							MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
						}
					}
					else
					{
						MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
					}
				}
				else
				{
					MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
			}
		}

		private void ctrRecordInfo_Load(System.Object sender, System.EventArgs e)
		{
			// Removing before adding keeps exactly one subscription if Load is raised again.
			this.grdResult.CellMouseDown -= grdResult_CellMouseDown;
			this.grdResult.CellMouseDown += grdResult_CellMouseDown;
		}

		private async void LoadFields()
		{
			try
			{
				string token = global::Helpers.UToken;
				if (!string.IsNullOrEmpty(token))
				{
					var parameters = new { objectId = numObjectId.Value, recordId = -1, groupFieldId = numRecordId.Value };
					WebRequest.Response response = await Helpers.GetResponse<object>(parameters, "PropertyCard/GroupsAndFieldsSettings?", "", false);
					if (response.Body != null && response.Body != "")
					{
						JToken jsonBody = JToken.Parse(response.Body);
						txtJSON.Text = jsonBody.ToString(Formatting.Indented);

						List<GroupsAndFieldsResourceModel> myResponseObject = JsonConvert.DeserializeObject<List<GroupsAndFieldsResourceModel>>(response.Body);
						List<PropertyFieldResourcesModel> lst = myResponseObject.SelectMany(x => x.properties).ToList();
						if (lst != null)
						{
							if (lst.Any())
							{
								// Properties with an empty system_name are dropped because Execute
								// uses system_name as the key; three properties with one blank
								// name give two rows.
								DataTable dt = Helpers.ConvertToDataTable((from x in lst
																		   where x.system_name != ""
																		   select x).ToList());
								// Added after conversion so the table has a column the user can
								// type into; Execute looks it up by this exact name.
								dt.Columns.Add("Values", typeof(string));
								grdResult.DataSource = dt;
								// The designer makes the grid read-only; it is opened here and
								// then every shown column except Values is locked again below.
								grdResult.ReadOnly = false;
								//First hide all columns available 
								foreach (DataGridViewColumn dc in grdResult.Columns)
								{
									// Everything is hidden first so that only the six columns set
									// below stay visible.
									dc.Visible = false;
								}
								//Values from the default value
								foreach (DataGridViewRow row in grdResult.Rows)
								{
									if (!string.IsNullOrWhiteSpace(row.Cells["default_value"].Value.ToString()))
									{
										// A row with a blank default keeps an empty Values cell
										// and is skipped by Execute unless the user types a value.
										row.Cells["Values"].Value = row.Cells["default_value"].Value;
									}
								}

								foreach (DataGridViewColumn dc in grdResult.Columns)
								{
									//remove the readonly from the field to edit the value
									grdResult.Columns["Values"].ReadOnly = false;
									grdResult.Columns["Values"].Visible = true;
									grdResult.Columns["type_id"].ReadOnly = true;
									grdResult.Columns["type_id"].Visible = true;
									grdResult.Columns["display_name"].ReadOnly = true;
									grdResult.Columns["display_name"].Visible = true;
									grdResult.Columns["system_name"].ReadOnly = true;
									grdResult.Columns["system_name"].Visible = true;
									grdResult.Columns["is_system"].ReadOnly = true;
									grdResult.Columns["is_system"].Visible = true;
									grdResult.Columns["required"].ReadOnly = true;
									grdResult.Columns["required"].Visible = true;
								}
							}

						}


					}
					else
					{
						MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
						return;
					}
				}
				else
					MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
			}
		}
		private void grdResult_CellMouseDown(System.Object sender, System.Windows.Forms.DataGridViewCellMouseEventArgs e)
		{
			// Keeps the clicked cell's text so the context menu can copy it later.
			m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
		}

		private void ContextMenuStrip1_Click(System.Object sender, System.EventArgs e)
		{
			// Nothing is put on the clipboard when no cell text was stored.
			if (!string.IsNullOrEmpty(m_strSelectedCell)) Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
		}

		String m_strSelectedCell = "";

		private async void BtnGetFields_Click(System.Object sender, System.EventArgs e)
		{
			// LoadFields is not awaited. It catches its own exceptions and shows them, and a failure
			// leaves the grid unchanged.
			LoadFields();
		}

        private void grdResult_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
        }

		/// <summary>
		/// Only the chosen path is stored; the file is read when Execute runs.
		/// </summary>
		private void btnBrowseThumbnail_Click(object sender, EventArgs e)
		{
			var f = new System.Windows.Forms.OpenFileDialog();
			f.InitialDirectory = "C:\\";
			f.Title = "Select an Image File";
			f.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*";
			f.CheckFileExists = true;
			f.CheckPathExists = true;
			f.RestoreDirectory = true;
			f.ReadOnlyChecked = true;
			f.ShowReadOnly = true;

			// Cancelling leaves any earlier path in the box unchanged.
			if (f.ShowDialog() == DialogResult.OK)
			{
				tblThumbnail.Text = f.FileName;
			}
		}
	}
}
