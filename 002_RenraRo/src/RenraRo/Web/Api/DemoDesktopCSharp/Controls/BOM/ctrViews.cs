/*
 * Lets the user fetch the views for one config id and shows the JSON reply reindented in a
 * read-only box. Clicking Execute clears the box and checks for a login token. It then sends a GET
 * with configId and displays the body, or reports an empty reply, a missing token or any exception
 * in a message box.
 */
using System;
using System.Windows.Forms;
using static RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrViews : UserControl
    {
        public ctrViews()
        {
            InitializeComponent();
        }

        private readonly Helpers Helpers = new Helpers();

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Done before the token check, so even a refused click wipes the last result.
            this.txtJSON.Clear();

            try
            {
                var loginToken = global::Helpers.UToken;

                if (!string.IsNullOrEmpty(loginToken))
                {
                    var parameters = new
                    {
                        configId = this.numConfigId.Value
                    };

                    // configId is taken from numConfigId, whose designer range is 1 to 1,000,000.
                    var response = await this.Helpers.GetResponse<object>(parameters, relativeAddress: "BOM/Views?", method: "Get", isToken: false);

                    if (!string.IsNullOrEmpty(response.Body) && !string.IsNullOrWhiteSpace(response.Body))
                    {
                        this.txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                    }
                    else
                    {
                        // Reached only when the body has no non-whitespace character; the message
                        // comes from the response.
                        MessageBox.Show(this.Helpers.GetErrorMessage(response), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                {
                    MessageBox.Show(g_strYouMustProvideAValidToken, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception exception)
            {
                // Catches failures from the request and from JSON parsing alike, so neither
                // escapes the async void handler.
                MessageBox.Show(exception.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
