/*
 * Settings dialog for the service address. On load it shows the address cached in modGeneral; on
 * Save it posts the typed address to a settings endpoint under that same address, and it stores
 * the address in the registry only if the reply has a body. Each failure path shows a message and
 * leaves the dialog open, and Cancel just closes it.
 */
using Microsoft.Win32;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Windows.Forms;
using AsyncMethods.WebRequest;

namespace RenraRo.Web.Api.DemoDesktopCSharp
{
    public partial class frmSettings : Form
    {
        public frmSettings() => InitializeComponent();

        async private void btnSave_Click(System.Object sender, EventArgs e)
        {
            try
            {
                // Trimming before the empty check makes an entry of only spaces count as empty.
                string urlToInsert = txtAddress.Text.Trim();

                if (!String.IsNullOrEmpty(urlToInsert))
                {
                    var parameters = new { value = urlToInsert };
                    string endopint = "Settings/Settings?";
                    // The address is both the base and the query value, appended without encoding:
                    // for an address A the URL is A + "Settings/Settings?value=" + A, so A must
                    // end with a slash for the path to join.
                    string queryUrl = urlToInsert + endopint + "value=" + urlToInsert;
                    // No body is sent, and the check below tests only whether a body came back.
                    Response response = await modRequest.PostAsync(queryUrl, null);

                    // The registry is written only when the reply has a body.
                    if (response.Body != null)
                    {
                        // A failed write, such as one without access to the key, throws into the
                        // catch below and shows g_strAddressNotSaved.
                        Registry.SetValue(modGeneral.g_RegistryAddress, "Address", urlToInsert);
                        MessageBox.Show(modGeneral.g_strSavedSuccessfully, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                        // The dialog closes only after a successful save, so an invalid entry
                        // keeps it open for correction.
                        Close();
                    }
                    else
                    {
                        MessageBox.Show(modGeneral.g_strUrlIsNotValid + Environment.NewLine + Environment.NewLine + modGeneral.g_strExample, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strUrlIsNotValid + Environment.NewLine + Environment.NewLine + modGeneral.g_strExample, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            catch (Exception)
            {
                // Any exception, from the request or from the registry write, ends here with the
                // same message.
                MessageBox.Show(modGeneral.g_strAddressNotSaved + Environment.NewLine + Environment.NewLine + modGeneral.g_strExample, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
        }

        private void btnCancel_Click(System.Object sender, EventArgs e)
        {
            Close();
        }

        private void frmSettings_Load(System.Object sender, EventArgs e)
        {
            // Shows the address read at startup, which may be null or empty; assigning null to a
            // TextBox's Text leaves the box empty.
            txtAddress.Text = modGeneral.g_address;
        }
    }
}
