/*
 * Queries the PropertyCard/Sections endpoint for one object id. The returned list of sections
 * appears as indented JSON and as a table. Clicking Execute sends the request and fills both tabs.
 * Pressing a grid cell saves its text, and a click on the context menu puts that saved text on the
 * clipboard.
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

public partial class ctrSections : UserControl
{
    /// <summary>
    /// Inside this class the name Helpers refers to this field, not to the statically imported
    /// global type.
    /// </summary>
    private readonly Helpers Helpers = new();
    /// <summary>
    /// Text of the last pressed cell; an empty string means nothing has been selected for copying.
    /// </summary>
    private string m_strSelectedCell = "";

    public ctrSections() => InitializeComponent();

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
                // Only the object id is sent. Its spin box sets no minimum, so any value from 0 to
                // 1,000,000 can go out.
                var parameters = new
                {
                    objectId = numObjectId.Value,
                };
                var response =
                    await Helpers.GetResponse<object>(parameters, "PropertyCard/Sections?", "Get", false);
                if (response.Body != null)
                {
                    // Parsing comes first, so a body that is not JSON throws into the catch below
                    // before any model conversion.
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                    // The body is read as a list of section models; a JSON null body gives a null
                    // list and leads to the error message.
                    var myResponseObject =
                        JsonConvert.DeserializeObject<List<PropertyCardSectionModel>>(response.Body);
                    if (myResponseObject != null)
                    {
                        if (myResponseObject.Capacity > 0)
                            grdResult.DataSource = ConvertToDataTable(myResponseObject, "Sections");
                    }
                    else
                        MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                {
                    // Failures here show a message the helper builds from the response rather than
                    // a fixed text.
                    MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile,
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
            // Exceptions from the request, parsing or binding become a warning dialog instead of
            // leaving the async void handler.
            MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }
    }

    private void ctrSections_Load(object sender, EventArgs e)
    {
        // Detaching before attaching leaves a single subscription even if Load is raised again.
        grdResult.CellMouseDown -= grdResult_CellMouseDown;
        grdResult.CellMouseDown += grdResult_CellMouseDown;
    }

    private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
    {
        // The menu click handler reads this stored value later.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
    }

    private void ContextMenuStrip1_Click(object sender, EventArgs e)
    {
        // Nothing reaches the clipboard until a pressed cell has produced non-empty text.
        if (!string.IsNullOrEmpty(m_strSelectedCell))
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
    }
}
