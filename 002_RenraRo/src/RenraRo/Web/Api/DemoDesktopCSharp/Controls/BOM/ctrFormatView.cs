/*
 * On Execute, checks that a stored token is present, requests BOM/FormatView? without parameters,
 * and shows the reply as indented JSON; a blank reply, a missing token or an exception each end in
 * a message box.
 */
using System;
using System.Windows.Forms;
using g = RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;
using Newtonsoft.Json.Linq;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrFormatView
    {

        private readonly Helpers Helpers = new Helpers();

        public ctrFormatView()
        {
            InitializeComponent();
        }

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Cleared first so an earlier result never remains after a failed run.
            txtJSON.Clear();

            try
            {
                string token = global::Helpers.UToken;

                if (!string.IsNullOrEmpty(token))
                {
                    // Null is passed as the parameters because this request reads nothing from the
                    // form.
                    var response = await Helpers.GetResponse<object>(null, "BOM/FormatView?", "Get", false);

                    // A blank or whitespace-only body is treated as an error and its text comes
                    // from GetErrorMessage.
                    if (!string.IsNullOrEmpty(response.Body) && !string.IsNullOrWhiteSpace(response.Body))
                    {
                        // If the response is blank, there was an error. Otherwise the body of response is the result.
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                    }
                    else
                        MessageBox.Show(Helpers.GetErrorMessage(response), g.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                {
                    MessageBox.Show(g.g_strYouMustProvideAValidToken, g.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception ex)
            {
                // Catches errors from the awaited request and from parsing a body that is not
                // valid JSON.
                MessageBox.Show(ex.Message, g.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
