/*
 * Looks up one object by its numeric id through the web API and shows the reply twice, as indented
 * JSON text and as a one-row grid. Execute reads the token from Helpers, sends the id and fills
 * both views; a missing token, an empty body or any thrown error ends in a message box. A mouse
 * down on a grid cell stores what Helpers.GetCopyCellGrid returns, and the context menu click
 * copies that stored text to the clipboard.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectById
    {
        public ctrObjectById()
        {
            InitializeComponent();
        }
        Helpers Helpers = new Helpers();
        string m_strSelectedCell = "";

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Both views are cleared before the request, so every failure path leaves them empty
            // rather than showing the previous object's data.
            txtJSON.Clear();
            grdResult.Columns.Clear();

            try
            {
                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    // numObjectId is limited to 1 to 1000000 by the designer, so object_id is always in
                    // that range.
                    var parameters = new
                    {
                        object_id = numObjectId.Value
                    };

                    var Response = await Helpers.GetResponse<object>(parameters, "Objects/ObjectById?");
                    if (Response.Body != null)
                    {
                        // A body that is not valid JSON makes JToken.Parse throw, and the catch
                        // below reports it as a warning before the grid is filled.
                        txtJSON.Text = JToken.Parse(Response.Body).ToString(Formatting.Indented);
                        var record = JsonConvert.DeserializeObject<ObjectByIdModel>(Response.Body);
                        if (record != null)
                        {
                            // The single record is wrapped in a list so it can go through
                            // Helpers.ConvertToDataTable, giving a grid with one row.
                            var list = new List<ObjectByIdModel>() { record };
                            grdResult.DataSource = Helpers.ConvertToDataTable(list, "ObjectById?");
                        }
                    }
                    else
                    {
                        MessageBox.Show(modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        return;
                    }
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void ctrObjectById_Load(object sender, EventArgs e)
        {
            // Removing before adding keeps one handler attached, so the subscription made in
            // InitializeComponent is not doubled.
            grdResult.CellMouseDown -= grdResult_CellMouseDown;
            grdResult.CellMouseDown += grdResult_CellMouseDown;
        }

        private void grdResult_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // Clipboard.SetText throws on null or empty text, so nothing is copied until a cell
            // value has been captured.
            if (!string.IsNullOrEmpty(m_strSelectedCell))
                Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
        }
    }
}
