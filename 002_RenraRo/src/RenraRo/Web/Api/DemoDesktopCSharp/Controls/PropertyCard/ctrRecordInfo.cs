/*
 * Queries the PropertyCard/RecordInfo endpoint for one object id and one record id. The reply
 * appears twice: as indented JSON on one tab and as a one-row table on the other. A button click
 * sends the request. Pressing a grid cell stores its text in a field, and a later click on the
 * context menu copies that text, so copying only works after a cell has been pressed.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Http.Headers;
using System.Windows.Forms;
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using static global::Helpers;
using Helpers = RenraRo.Web.Api.DemoDesktopCSharp.Shared.Helpers;
using WebRequest = AsyncMethods.WebRequest;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard;

public partial class ctrRecordInfo : UserControl
{
    /// <summary>
    /// Instance of the shared helper class. Inside this class the name Helpers refers to this
    /// field, not to the statically imported global type.
    /// </summary>
    private readonly Helpers Helpers = new();
    /// <summary>
    /// Text of the last grid cell that was pressed; an empty string means there is nothing to copy.
    /// </summary>
    private string m_strSelectedCell = "";

    public ctrRecordInfo() => InitializeComponent();

    private async void btnExecute_Click(object sender, EventArgs e)
    {
        //Clear TextBox and DataGridView:
        txtJSON.Text = "";
        grdResult.Columns.Clear();

        try
        {
            // With no token the click shows a message and sends no request.
            if (!string.IsNullOrEmpty(UToken))
            {
                // Both ids come from spin boxes that the designer limits to 1 through 1,000,000.
                // On first use this sends objectId 1 and recordId 1.
                var parameters = new
                {
                    objectId = numObjectId.Value,
                    recordId = numRecordId.Value
                };
                var response = await Helpers.GetResponse<object>(parameters, "PropertyCard/RecordInfo?", "", false);
                if (response.Body != null)
                {
                    // The body is parsed before the checks below, so a body that is not JSON
                    // throws and ends in the catch as a warning dialog.
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                    // A body holding the JSON literal null means no record was found.
                    if (response.Body == null || response.Body == "null")
                        MessageBox.Show(modGeneral.g_strNoRecordFoundPleaseTryAgain, modGeneral.g_ApplicationTile,
                            MessageBoxButtons.OK, MessageBoxIcon.Information);
                    else
                    {
                        var record = JsonConvert.DeserializeObject<RecordInfoModel>(response.Body);
                        // The grid is filled only when the record has a non-blank part_number;
                        // otherwise only the JSON tab shows data.
                        if (!string.IsNullOrWhiteSpace(record.part_number))
                        {
                            // The single record is wrapped in a list so that the shared table
                            // converter produces exactly one row.
                            var result = new List<RecordInfoModel>
                            {
                                record
                            };
                            grdResult.DataSource = ConvertToDataTable(result, "RecordInfo");
                        }
                    }
                }
                else
                {
                    // A missing body is reported as a general error and the handler returns early.
                    MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile,
                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                    return;
                }
            }
            else
            {
                MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile,
                    MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
        }
        catch (Exception ex)
        {
            // Any exception from the request, the parsing or the binding is shown here, so none
            // escapes this async void handler.
            MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }
    }

    private void ctrRecordInfo_Load(object sender, EventArgs e)
    {
        // Removing the handler before adding it means repeated Load events still leave a single
        // subscription.
        grdResult.CellMouseDown -= grdResult_CellMouseDown;
        grdResult.CellMouseDown += grdResult_CellMouseDown;
    }

    private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
    {
        // The helper also receives the context menu; the value it returns is what the menu click
        // below copies.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
    }

    private void ContextMenuStrip1_Click(object sender, EventArgs e)
    {
        // An empty stored value, including before any cell has been pressed, copies nothing.
        if (!string.IsNullOrEmpty(m_strSelectedCell))
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
    }
}
