/*
 * A user control that fetches the task filter tree from the Tasks/Tree endpoint with no parameters
 * and shows the body as indented JSON. It deserializes the body into a list of FilterTasksModel
 * and stores it in treeViewItems. PopulateNode then rebuilds the TreeView from that list. A
 * missing token, a null body or a null list produces a message box, and those last two use
 * Helpers.GetErrorMessage.
 */
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls.Tasks
{
    public partial class ctrTree : UserControl
    {
        public ctrTree()
        {
            InitializeComponent();
        }


        private Helpers Helpers = new Helpers();
        /// <summary>
        /// Holds the last deserialized list; PopulateNode reads only this field, so it must be
        /// assigned before that call.
        /// </summary>
        List<FilterTasksModel> treeViewItems = new List<FilterTasksModel>();

        private async void btnExecute_Click(System.Object sender, System.EventArgs e)
        {
            try
            {

                string token = Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {
                    var response = await Helpers.GetResponse<object>(null, "Tasks/Tree?", "");

                    if (response.Body != null)
                    {

                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented);
                        var myResponseObject = Newtonsoft.Json.JsonConvert.DeserializeObject<List<FilterTasksModel>>(response.Body);

                        if (myResponseObject != null)
                        {
                            treeViewItems = myResponseObject;
                            PopulateNode();
                        }
                        else
                        {
                            MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                            return;
                        }

                    }
                    else
                    {
                        MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        return;
                    }
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }


            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }

        }

        private void PopulateNode()
        {
            // Clearing first stops repeated Execute clicks from stacking duplicate nodes.
            treeResult.Nodes.Clear();
            foreach (var lvi in treeViewItems)
            {

                // Each node's key is the filter id as text and its label is the filter name; for
                // example, id 5 named "Open" gives a root labelled "Open" keyed "5".
                var tn = treeResult.Nodes.Add(lvi.filter_id.ToString(), lvi.filter_name);
                // Only one child level is built: each task becomes a leaf, and its own task list
                // is not walked.
                foreach (var childLvi in lvi.task)
                {
                    tn.Nodes.Add(childLvi.filter_id.ToString(), childLvi.filter_name);
                }
            }
        }

    }
}
