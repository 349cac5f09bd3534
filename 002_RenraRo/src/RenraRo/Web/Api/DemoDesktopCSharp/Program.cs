using System;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp
{
    /// <summary>
    /// The application starts on the login window; closing that window ends the message loop.
    /// </summary>
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            // This must run before any window is created or Windows Forms throws.
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new frmLogin());
        }
    }
}
