/*
 * Loads an object hierarchy for a chosen module from the web API and shows it both as indented
 * JSON and as a tree. A click checks the token, asks the module list whether the module is the
 * documents module, then starts a load that rebuilds the tree from scratch. In document mode,
 * branch nodes get a blank placeholder child so they can be expanded, and expanding a node starts
 * a further load for that section that adds to the existing tree. The fields isDocuments and
 * treeViewItems carry state between the click, the expand handler and the tree-building methods.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
    public partial class ctrObjectStructure : UserControl
    {
        public ctrObjectStructure()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The field name shadows the Helpers type inside this class, which is why the token is
        /// read through global::Helpers.
        /// </summary>
        private readonly Helpers Helpers = new Helpers();
        /// <summary>
        /// Holds only the items from the most recent response; each load replaces it before the
        /// tree is built.
        /// </summary>
        private List<ObjectTreeModelList> treeViewItems = new List<ObjectTreeModelList>();
        /// <summary>
        /// Set on each click and read later by the expand handler and AddEmptyNode, so on-demand
        /// loading follows whichever module was last fetched.
        /// </summary>
        private bool isDocuments = false;

        private async void btnGetAll_Click(object sender, EventArgs e)
        {
            // Tracks whether a load was started, so the finally block does not hide the indicator
            // while that load is still running.
            bool populating = false;
            try
            {
                Helpers.ShowLoading(true, this);
                var token = global::Helpers.UToken;
                if (!string.IsNullOrEmpty(token))
                {

                    // Level is editable only for the documents module.
                    isDocuments = await CheckForDocuments((int)numModuleId.Value);
                    if (isDocuments)
                        numLevel.Enabled = true;
                    else
                        numLevel.Enabled = false;
                    // Runs without being awaited and clears the tree (onDemand false) before
                    // adding the new nodes.
                    PopulateNodeOnDemand((int)numModuleId.Value, txtSectionId.Text, (int)numLevel.Value, false);
                    // The load hides the loading indicator itself once its data has arrived.
                    populating = true;
                }
                else
                {
                    MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            finally
            {
                if (!populating)
                    Helpers.ShowLoading(false, this);

            }
        }

        private void treeResult_BeforeExpand(object sender, TreeViewCancelEventArgs e)
        {
            var treenode = e.Node;

            // Outside document mode, expanding does nothing extra because all nodes arrived in the
            // first load.
            var rootTreeId = numModuleId.Value;
            if (isDocuments)
            {
                var parentnodeid = treenode.Name;
                // TreeNode.Level is zero-based, so expanding a root node (Level 0) requests level
                // 1.
                var parentLevel = treenode.Level + 1;
                txtSectionId.Text = parentnodeid;
                numLevel.Enabled = false;
                numLevel.Value = parentLevel;
            // This load is not awaited, so the blank placeholder children below are removed
            // without waiting for the response to arrive.
            PopulateNodeOnDemand((int)rootTreeId, parentnodeid, parentLevel, true);
                foreach (TreeNode item in treenode.Nodes)
            {
                if (item is not null)
                {
                    if (item.Text == "")
                        item.Remove();
                }
            }
            }
        }

        private async void PopulateNodeOnDemand(int moduleId, string sectionId, int level, bool onDemand)
        {
            object parameters = new
            {
                module_id = moduleId,
                section_id = sectionId,
                level = level
            };
            try
            {
                var response = await Helpers.GetResponse<object>(parameters, "Objects/ObjectStructure?", "");

                if (response.Body is not null)
                {
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented);
                    var myResponseObject = JsonConvert.DeserializeObject<List<ObjectTreeModelList>>(response.Body);
                    if (myResponseObject is not null)
                    {
                        // On-demand loads keep the existing nodes and only add the new ones.
                        if (!onDemand)
                            treeResult.Nodes.Clear();
                        treeViewItems = myResponseObject;
                        PopulateNode();
                    }
                }
                else
                    MessageBox.Show(Helpers.GetErrorMessage(response), modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            finally
            {
                Helpers.ShowLoading(false, this);
            }
        }

        /// <summary>
        /// Items whose parent_id is null, "-1", "0" or "object-1" become roots; the rest are
        /// attached in passes. With A (root), C (parent B) and B (parent A): the first pass
        /// attaches B but not C, and the second pass attaches C. The loop stops when a pass
        /// attaches nothing, so items with no matching parent are left out.
        /// </summary>
        private void PopulateNode()
        {
            if (treeViewItems.Count > 0)
            {
                List<ObjectTreeModelList> remaingItems = new List<ObjectTreeModelList>();
                foreach (ObjectTreeModelList item in treeViewItems)
                {
                    var parentId = item.parent_id;
                    if (parentId is null || parentId == "-1" || parentId == "0" || parentId == "object-1")
                        treeResult.Nodes.Add(item.section_id, GetDescription(item));
                    else
                        remaingItems.Add(item);
                }
                if (remaingItems.Count > 0)
                    do
                    {
                        int pendingCount = remaingItems.Count;
                        remaingItems = AddChildren(remaingItems);
                        if (remaingItems.Count == pendingCount)
                            break;
                    }
            while (remaingItems.Count > 0);
            }
        }

        private List<ObjectTreeModelList> AddChildren(List<ObjectTreeModelList> remaingItems)
        {
            List<ObjectTreeModelList> stillInProcessItems = new List<ObjectTreeModelList>();
            foreach (ObjectTreeModelList item in remaingItems)
            {
                // Find with true searches every level of the tree, so a parent anywhere can be
                // matched; the first match is used.
                var Node = treeResult.Nodes.Find(item.parent_id, true).FirstOrDefault(); // first assumption is that it is sorted
                if (Node is not null)
                {
                    var key = item.section_id;
                    var childNode = Node.Nodes.Find(key, true).FirstOrDefault();
                    // A section_id already in the tree under this parent is not added again, which
                    // keeps repeated on-demand loads from duplicating nodes.
                    if (childNode is null)
                        Node.Nodes.Add(key, GetDescription(item));
                    AddEmptyNode(item, Node);
                }
                else
                    stillInProcessItems.Add(item);
            }
            return stillInProcessItems;
        }

        /// <summary>
        /// Falls back from description to section_name to section_id, so a node gets text even when
        /// the first fields are empty.
        /// </summary>
        private string GetDescription(ObjectTreeModelList ObjectTreeModel)
        {
            string description = ObjectTreeModel.description;
            if (string.IsNullOrEmpty(description))
                description = ObjectTreeModel.section_name;
            if (string.IsNullOrEmpty(description))
                description = ObjectTreeModel.section_id;
            return description;
        }

        /// <summary>
        /// Any null or empty response, or a module that is missing, gives false; exceptions reach
        /// the click handler's catch.
        /// </summary>
        private async Task<bool> CheckForDocuments(int moduleId)
        {
            // Clearing the section id makes a fresh load start from the top of the module.
            txtSectionId.Text = "";
            var response = await Helpers.GetResponse<object>(null, "Objects/Modules?", "");
            if (response.Body is not null)
            {
                List<ItemsModel> modules = JsonConvert.DeserializeObject<List<ItemsModel>>(response.Body); ;
                if (modules is not null)
                {
                    if (modules.Count > 0)
                    {
                        var documents = modules.Where(m => m.id == moduleId).FirstOrDefault();
                        if (documents is not null)
                        {
                            if (documents.key == "ModuleName-Documents")
                                return true;
                        }
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Only for documents below root level: a node flagged has_children with no children yet
        /// gets a blank-text child so it shows an expand glyph, which the expand handler later
        /// removes.
        /// </summary>
        private void AddEmptyNode(ObjectTreeModelList item, TreeNode parentnode)
        {
            if (isDocuments & parentnode.Level > 0)
            {
                var node = parentnode.Nodes.Find(item.section_id, true).FirstOrDefault();
                if (item.has_children & node.Nodes.Count == 0)
                {
                    TreeNode emptynode = new TreeNode("");
                    node.Nodes.Add(emptynode);
                }
            }
        }

    }
}
