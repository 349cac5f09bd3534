/*
 * Lets the user fetch the variants of one BOM by object id and shows the server's JSON reply,
 * reindented, in a read-only box. The Execute click handler checks for a login token, sends a GET
 * through this control's Helpers instance, then shows either the body or a message box.
 */
using System;
using System.Windows.Forms;
using static RenraRo.Web.Api.DemoDesktopCSharp.Shared.modGeneral;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM
{
    public partial class ctrVariants : UserControl
    {
        public ctrVariants()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Used only to send the request and build error text; the login token is read from the
        /// static global Helpers.UToken instead.
        /// </summary>
        private readonly Helpers Helpers = new Helpers();

        private async void btnExecute_Click(object sender, EventArgs e)
        {
            // Cleared first so that a refused or failed request leaves no earlier result on
            // screen.
            this.txtJSON.Clear();

            try
            {
                var loginToken = global::Helpers.UToken;

                if (!string.IsNullOrEmpty(loginToken))
                {
                    var parameters = new
                    {
                        objectId = this.numObjectId.Value
                    };

                    // objectId is the decimal from numObjectId, limited to 1 through 1,000,000 by
                    // the designer.
                    var response = await this.Helpers.GetResponse<object>(parameters, relativeAddress: "BOM/Variants?", method: "Get", isToken: false);

                    if (!string.IsNullOrEmpty(response.Body) && !string.IsNullOrWhiteSpace(response.Body))
                    {
                        // A body that is not JSON makes Parse throw, and the catch below shows it
                        // as a warning.
                        this.txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                    }
                    else
                    {
                        // A blank or whitespace-only body counts as a failure, and GetErrorMessage
                        // builds the text from the whole response.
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
                MessageBox.Show(exception.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
