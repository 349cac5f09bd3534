/*
 * Lets the user fetch the versions of one BOM, given an object id and a record id, and shows the
 * JSON reply reindented in a read-only box. The Execute click handler checks for a login token and
 * sends a GET with both ids. It then shows the body, or a message box for an empty reply or any
 * exception.
 */
using System;
using System.Windows.Forms;
using static RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrVersions : UserControl
    {
        public ctrVersions()
        {
            InitializeComponent();
        }

        private readonly Helpers Helpers = new Helpers();

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Emptied before the request, so after any failure the box stays blank.
            this.txtJSON.Clear();

            try
            {
                var loginToken = global::Helpers.UToken;

                if (!string.IsNullOrEmpty(loginToken))
                {
                    var parameters = new
                    {
                        objectId = this.numObjectId.Value,
                        recordId = this.numRecordId.Value
                    };

                    // Both values are decimals, and each is held to 1 through 1,000,000 by its
                    // numeric box.
                    var response = await this.Helpers.GetResponse<object>(parameters, relativeAddress: "BOM/Versions?", method: "Get", isToken: false);

                    if (!string.IsNullOrEmpty(response.Body) && !string.IsNullOrWhiteSpace(response.Body))
                    {
                        // Parsing and re-serialising only changes the layout, for example turning
                        // {"a":1} into indented lines; a non-JSON body throws instead.
                        this.txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                    }
                    else
                    {
                        MessageBox.Show(this.Helpers.GetErrorMessage(response), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                {
                    // No request is sent while the shared token is null or empty.
                    MessageBox.Show(g_strYouMustProvideAValidToken, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception exception)
            {
                MessageBox.Show(exception.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
