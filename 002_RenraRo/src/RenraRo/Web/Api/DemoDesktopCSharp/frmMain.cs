/*
 * Runs a demo window with two panes: a tree on the left lists API methods grouped under category
 * roots, and a group box on the right shows a user control for the chosen method. On load the tree
 * is filled from InterfaceMethods members, with each child node's text set to that member's
 * description string, and the tree is then collapsed. Selecting a child passes its text through a
 * long chain of comparisons. The first time an entry is chosen, its control is created, docked to
 * fill grpControls, brought to the front and kept in a field for reuse. Selecting a root, choosing
 * Collapse from the shared context menu, or passing text that matches no branch hides every
 * created control instead. Node text is the only link between the tree and the dispatch, so a new
 * tree entry also needs a branch in Methods_Click that compares against the same description.
 */
using System;
using System.Windows.Forms;
using Api.DemoDesktopCSharp.Shared;
using RenraRo.Web.Api.DemoDesktopCSharp.Controls;
using RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM;
using RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared.Enumeration;
using ctrCreateLinkedRecords = Api.DemoDesktopCSharp.Controls.Objects.ctrCreateLinkedRecords;
using ctrAddReferences = Api.DemoDesktopCSharp.Controls.Objects.ctrAddReferences;
using ctrAddRelatedFiles = Api.DemoDesktopCSharp.Controls.Objects.ctrAddRelatedFiles;
using ctrProjectsDeliverables = Api.DemoDesktopCSharp.Controls.Projects.ctrProjectsDeliverables;
using ctrAddUser = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrAddUser;
using ctrUpdateUser = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrUpdateUser;
using ctrDeleteUsers = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrDeleteUsers;
using ctrEnalbleDisableUsers = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrEnalbleDisableUsers;
using ctrRemoveUsersFromGroup = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrRemoveUsersFromGroup;
using ctrResetUserPassword = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrResetUserPassword;
using ctrGetUsersInGroup = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrGetUsersInGroup;
using ctrGetUserAndGroups = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrGetUserAndGroups;
using ctrAddUserToGroup = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrAddUserToGroup;
using ctrAddGroup = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrAddGroup;
using ctrDeleteGroup = Api.DemoDesktopCSharp.Controls.UsersAndGroups.ctrDeleteGroup;
using ctrObjects = RenraRo.Web.Api.DemoDesktopCSharp.Controls.ctrObjects;
using ctrObjectRecordsAdvancedSearch = RenraRo.Web.Api.DemoDesktopCSharp.Controls.ctrObjectRecordsAdvancedSearch;
using ctrObjectsRecords = RenraRo.Web.Api.DemoDesktopCSharp.Controls.ctrObjectsRecords;
using ctrTree = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Tasks.ctrTree;
using ctrTaskRecords = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Tasks.ctrTaskRecords;
using ctrFsRelatedFiles = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrExportRelatedFilesSpecific;
using ctrAllRelatedFiles = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrExportRelatedFilesAll;
using ctrFiles = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrExportFilesWithTemplate;
using ctrTemplates = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrExportTemplates;
using ctrPrimaryFile = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrPrimaryFile;
using ctrFileVersion = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrFileVersion;
using ctrFilePath = RenraRo.Web.Api.DemoDesktopCSharp.Controls.Files.ctrFilePath;
using ctrProjects = Api.DemoDesktopCSharp.Controls.Projects.ctrProjects;
using ctrProcesses = Api.DemoDesktopCSharp.Controls.Projects.ctrProcesses;
using ctrProcessesItems = RenraRo.Web.Api.DemoDesktopCSharp.Controls.ctrProcessesItems;
using ctrProjectStages = Api.DemoDesktopCSharp.Controls.Projects.ctrProjectStages;
using ctrProjectTemplates = Api.DemoDesktopCSharp.Controls.Projects.ctrProjectTemplates;
using ctrPerformCheckOutBatch = Api.DemoDesktopCSharp.Controls.PropertyCard.ctrPerformCheckOutBatch;
using ctrPerformCheckInBatch = Api.DemoDesktopCSharp.Controls.PropertyCard.ctrPerformCheckInBatch;
using ctrPerformCheckIn = Api.DemoDesktopCSharp.Controls.PropertyCard.ctrPerformCheckIn;
using ctrPerformCheckOut = Api.DemoDesktopCSharp.Controls.PropertyCard.ctrPerformCheckOut;
using ctrFieldInfo = Api.DemoDesktopCSharp.Controls.PropertyCard.ctrFieldInfo;
using ctrObjectRecordValues = RenraRo.Web.Api.DemoDesktopCSharp.Controls.ctrObjectRecordValues;
using ctrFileInfo = RenraRo.Web.Api.DemoDesktopCSharp.Controls.PropertyCard.ctrFileInfo;
using ctrFormatView = RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM.ctrFormatView;
using ctrWhereUsed = RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM.ctrWhereUsedTopLevels;
using ctrWhereUsedFromParentKey = RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM.ctrWhereUsedSingleLevel;
using ctrUpdateBomVariant = Api.DemoDesktopCSharp.Controls.BOM.ctrUpdateBomVariant;
using ctrBomChangeQuatity = Api.DemoDesktopCSharp.Controls.BOM.ctrBomChangeQuatity;
using ctrBomChangeMarkers = Api.DemoDesktopCSharp.Controls.BOM.ctrBomChangeMarkers;
using ctrBomAddTextLine = Api.DemoDesktopCSharp.Controls.BOM.ctrBomAddTextLine;
using ctrBomAddItems = Api.DemoDesktopCSharp.Controls.BOM.ctrBomAddItems;
using ctrBomRemoveItems = Api.DemoDesktopCSharp.Controls.BOM.ctrBomRemoveItems;
using ctrBomSave = RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM.ctrBomSave;
using ctrVariants = RenraRo.Web.Api.DemoDesktopCSharp.Controls.BOM.ctrVariants;

namespace RenraRo.Web.Api.DemoDesktopCSharp
{
    public partial class frmMain : Form
    {

        #region | - REMOVE CONTROL INSTANCE -

        /// <summary>
        /// Each field holds the control for one tree entry. It stays null until that entry is first
        /// selected; from then on Methods_Click reuses the same instance and HideAll skips fields
        /// that are still null. Many of the short type names are resolved through the alias using
        /// directives above, so one naming style covers controls from several namespaces.
        /// </summary>
        private ctrObjects ctrObjects;
        private ctrModules ctrModules;
        private ctrObjectById ctrObjectById;
        private ctrObjectBySystemName ctrObjectBySystemName;
        private ctrObjectsRecords ctrObjectsRecords;
        private ctrObjectRecordsAdvancedSearch ctrObjectRecordsAdvancedSearch;
        /// <summary>
        /// Bound to the ObjectStructure entry in Methods_Click. The plural field name differs from
        /// both its type and the entry name.
        /// </summary>
        private ctrObjectStructure ctrObjectsStructure;
        /// <summary>
        /// Holds a ctrObjectTree and is shown for the ObjectTree entry, whatever its name suggests.
        /// </summary>
        private ctrObjectTree ctrObjectsStructureById;
        /// <summary>
        /// These three field-group fields back the ObjectFieldGroupsByObjectId,
        /// ObjectFieldGroupByIds and ObjectFieldGroups entries, in that order.
        /// </summary>
        private ctrObjectFieldGroupsByObjectId ctrObjectGroupsByObjectId;
        private ctrObjectFieldGroupsByIds ctrObjectGroupsByIds;
        private ctrObjectFieldGroups ctrObjectGroups;
        /// <summary>
        /// Shown for the GroupsAndFieldsById entry under the PropertyCard root; the next field
        /// backs GroupsAndFieldsSettings.
        /// </summary>
        private ctrPropertyCardStructureByID ctrPrCardGroupsAndFieldsById;
        private ctrPropertyCardStructureSettings ctrPrCardGroupsAndFieldsByParams;
        private ctrRecordInfo ctrRecordInfo;
        private ctrConfigurations ctrConfigurations;
        private ctrVersions ctrVersions;
        private ctrViews ctrViews;
        /// <summary>
        /// Holds a ctrVariants, aliased from the BOM controls namespace, and answers the Variants
        /// entry; the field name does not match its type.
        /// </summary>
        private ctrVariants ctrTabs;
        private ctrSections ctrSections;
        private ctrSpecialObjectSections ctrSpecialObjects;
        private ctrFields ctrFields;
        private ctrSimpleSearchFields ctrSimpleFieldSearch;
        private ctrRecent ctrRecents;
        private ctrShortcuts ctrShortcuts;
        private ctrRecords ctrRecords;
        /// <summary>
        /// ctrTree is the alias for the Tasks namespace control and backs the Tree entry under the
        /// Tasks root.
        /// </summary>
        private ctrTree ctrTasksTree;
        private ctrTaskRecords ctrTaskRecords;
        private ctrReferenceFolder ctrReferenceFolder;
        private ctrReferenceRecords ctrReferenceRecords;
        private ctrRelatedFiles ctrRelatedFiles;
        private ctrPrimaryFile ctrPrimaryFile;
        /// <summary>
        /// ctrTemplates and ctrFiles are aliases for ctrExportTemplates and
        /// ctrExportFilesWithTemplate and back the ExportTemplates and ExportFilesWithTemplate
        /// entries.
        /// </summary>
        private ctrTemplates ctrTemplates;
        private ctrFiles ctrFiles;
        /// <summary>
        /// ctrFsRelatedFiles and ctrAllRelatedFiles alias the export controls for specific and all
        /// related files. The field spelling here is ctrFSRelatedFiles, with a capital S, unlike
        /// its type.
        /// </summary>
        private ctrFsRelatedFiles ctrFSRelatedFiles;
        private ctrAllRelatedFiles ctrAllRelatedFiles;
        /// <summary>
        /// Backs the FilePath entry under the Files root.
        /// </summary>
        private ctrFilePath ctrFilesPath;
        private ctrObjectRecordValues ctrObjectRecordValues;
        private ctrFileInfo ctrFileInfo;
        private ctrFormatView ctrFormatView;
        /// <summary>
        /// ctrWhereUsed aliases ctrWhereUsedTopLevels, and ctrWhereUsedFromParentKey aliases
        /// ctrWhereUsedSingleLevel; they back the two where-used BOM entries.
        /// </summary>
        private ctrWhereUsed ctrWhereUsed;
        private ctrFileVersion ctrFileVersion;
        private ctrWhereUsedFromParentKey ctrWhereUsedFromParentKey;
        /// <summary>
        /// The six save fields and the six update fields below each map one-to-one to a child of
        /// the Save or Update root.
        /// </summary>
        private ctrRecordSave ctrRecordSave;
        private ctrDocumentSave ctrDocumentSave;
        private ctrProjectSave ctrProjectSave;
        private ctrProcessSave ctrProcessSave;
        private ctrCaseSave ctrCaseSave;
        private ctrCRMSave ctrCRMSave;
        private ctrRecordUpdate ctrRecordUpdate;
        private ctrDocumentUpdate ctrDocumentUpdate;
        private ctrProjectUpdate ctrProjectUpdate;
        private ctrProcessUpdate ctrProcessUpdate;
        private ctrCaseUpdate ctrCaseUpdate;
        private ctrCRMUpdate ctrCRMUpdate;
        /// <summary>
        /// One ctrProjects instance serves both AddResources and RemoveResources. Methods_Click
        /// rewrites IsForAddResource and the label on each selection, so the mode lives on this
        /// shared instance rather than in two controls.
        /// </summary>
        private ctrProjects ctrProjects;
        /// <summary>
        /// Shared by AddProcessItems and RemoveProcessItems and switched between them through
        /// IsForAddItems.
        /// </summary>
        private ctrProcesses ctrProcesses;
        /// <summary>
        /// Used only by the GetProcessItems entry.
        /// </summary>
        private ctrProcessesItems ctrProcessesItems;
        /// <summary>
        /// Shared by AddDeliverables and RemoveDeliverables, switched through IsForAddItems, with
        /// its inputs reset each time it is reused.
        /// </summary>
        private ctrProjectsDeliverables ctrProjectsDeliverables;
        /// <summary>
        /// These three back the AddRelatedFiles, AddReferences and CreateLinkedRecords entries
        /// under the Objects root, using types aliased from the Objects controls namespace.
        /// </summary>
        private ctrAddRelatedFiles ctrAddRelatedFiles;
        private ctrAddReferences ctrAddReferences;
        private ctrCreateLinkedRecords ctrCreateLinkedRecords;
        /// <summary>
        /// The BOM editing controls. ctrUpdateBomVariant backs the ChangeSourceConfiguration entry,
        /// not an entry named after its type.
        /// </summary>
        private ctrUpdateBomVariant ctrUpdateBomVariant;
        private ctrBomChangeQuatity ctrBomChangeQuatity;
        private ctrBomChangeMarkers ctrBomChangeMarkers;
        private ctrBomAddTextLine ctrBomAddTextLine;
        private ctrBomAddItems ctrBomAddItems;
        private ctrBomRemoveItems ctrBomRemoveItems;
        private ctrBomSave ctrBomSave;
        /// <summary>
        /// Backs GetProjectStages; ctrProjectTemplates below backs GetProjectTemplates.
        /// </summary>
        private ctrProjectStages ctrProjectStages;
        /// <summary>
        /// The batch and single check-out and check-in controls, all listed under the PropertyCard
        /// root.
        /// </summary>
        private ctrPerformCheckOutBatch ctrPerformCheckOutBatch;
        private ctrPerformCheckInBatch ctrPerformCheckInBatch;
        private ctrPerformCheckIn ctrPerformCheckIn;
        private ctrPerformCheckOut ctrPerformCheckOut;
        private ctrProjectTemplates ctrProjectTemplates;
        /// <summary>
        /// Backs the GetFiledInfo entry; the enum member and the type are spelled differently.
        /// </summary>
        private ctrFieldInfo ctrFieldInfo;
        /// <summary>
        /// The eleven user and group controls, each tied to one child of the UsersAndGroups root.
        /// </summary>
        private ctrAddUser ctrAddUser;
        private ctrUpdateUser ctrUpdateUser;
        private ctrGetUserAndGroups ctrGetUserAndGroups;
        private ctrAddUserToGroup ctrAddUserToGroup;
        private ctrAddGroup ctrAddGroup;
        private ctrDeleteGroup ctrDeleteGroup;
        private ctrDeleteUsers ctrDeleteUsers;
        /// <summary>
        /// Backs EnableDisableUsers; the type and field keep their own spelling, which differs from
        /// the enum member.
        /// </summary>
        private ctrEnalbleDisableUsers ctrEnalbleDisableUsers;
        private ctrRemoveUsersFromGroup ctrRemoveUsersFromGroup;
        private ctrResetUserPassword ctrResetUserPassword;
        private ctrGetUsersInGroup ctrGetUsersInGroup;

        #endregion | - REMOVE CONTROL INSTANCE -
        #region | - CONSTRUCTOR -

        /// <summary>
        /// InitializeComponent builds the split layout and wires the Load and AfterSelect handlers.
        /// The method tree stays empty until Load fires, and no demo control exists until a child
        /// node is selected.
        /// </summary>
        public frmMain()
        {
            InitializeComponent();
        }

        #endregion | - CONSTRUCTOR -
        #region | - METHODS -

        /// <summary>
        /// Adds one root node per API category and one child node per method under it, and attaches
        /// the Expand/Collapse menu. Roots get a key so they can be looked up right after they are
        /// added. Children get text only, and that text is what TreeView1_AfterSelect_1 later hands
        /// to Methods_Click. It expects an empty tree and is called once, from frmMain_Load. A
        /// second call would add duplicate roots, and because Nodes[key] returns the first node
        /// with that key, the new children would attach to the old roots.
        /// </summary>
        private void AddMethodsToTree()
        {
            // A single menu instance is shared by the tree itself and, further down, by each node,
            // so one pair of Click handlers serves all of them.
            ContextMenuStrip CtxMnu = new ContextMenuStrip();
            // CtxClick tests for the exact caption Expand and treats any other caption as
            // Collapse. Renaming Expand here alone would make both items collapse.
            CtxMnu.Items.Add("Expand");
            CtxMnu.Items.Add("Collapse");
            TreeView1.ContextMenuStrip = CtxMnu;
            // The foreach casts each item to ToolStripMenuItem, which relies on Items.Add(string)
            // on a ContextMenuStrip producing menu items. Each item gets the same CtxClick
            // handler.
            foreach (ToolStripMenuItem item in TreeView1.ContextMenuStrip.Items)
                item.Click += CtxClick;

            // The root key is the enum member's integer value as text; for example, a member whose
            // value is 4 gives the key "4". Keys must be unique across roots, because the string
            // indexer used on the next lines returns the first node whose key matches.
            var rootBOMKey = GetEnumIntToString(InterfaceMethods.BOM);
            // The root's display text is its description. Level-0 nodes never reach Methods_Click,
            // so this text only labels the group.
            TreeView1.Nodes.Add(rootBOMKey, InterfaceMethods.BOM.ToDescriptionString());
            // Child nodes carry no key. Their text alone, the description of the method's
            // InterfaceMethods member, is matched by Methods_Click, so it must equal the string
            // tested in the matching branch there.
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.Configurations.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.Versions.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.Views.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.Variants.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.FormatView.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.Fields.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.Records.ToDescriptionString());
            // The two where-used entries map to ctrWhereUsed and ctrWhereUsedFromParentKey, named
            // differently from their tree text.
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.WhereUsedTopLevels.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.WhereUsedSingleLevel.ToDescriptionString());
            // ChangeSourceConfiguration opens ctrUpdateBomVariant; from here to SaveBomItem, the
            // entries open the BOM editing controls.
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.ChangeSourceConfiguration.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.ChangeQuantity.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.ChangeMarkers.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.AddBomAddTextLines.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.AddBomItems.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.RemoveBomItems.ToDescriptionString());
            TreeView1.Nodes[rootBOMKey].Nodes.Add(InterfaceMethods.SaveBomItem.ToDescriptionString());

            // Files category: seven children, each opening one file control through its alias in
            // the using list.
            var rootFilesKey = GetEnumIntToString(InterfaceMethods.Files);
            TreeView1.Nodes.Add(rootFilesKey, InterfaceMethods.Files.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.FilePath.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.FileVersion.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.PrimaryFile.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.ExportTemplates.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.ExportFilesWithTemplate.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.ExportRelatedFilesAll.ToDescriptionString());
            TreeView1.Nodes[rootFilesKey].Nodes.Add(InterfaceMethods.ExportRelatedFilesSpecific.ToDescriptionString());

            // Objects_ supplies this root. The separate Objects member, without the underscore, is
            // one of its children and is the one Methods_Click matches for ctrObjects.
            var rootObjectKey = GetEnumIntToString(InterfaceMethods.Objects_);
            TreeView1.Nodes.Add(rootObjectKey, InterfaceMethods.Objects_.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.Modules.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.Objects.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectById.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectBySystemName.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectStructure.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectTree.ToDescriptionString());
            // ObjectRecords opens ctrObjectsRecords and ObjectRecordsAdvancedSearch opens
            // ctrObjectRecordsAdvancedSearch; both comparisons must stay distinct strings.
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectRecords.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectRecordsAdvancedSearch.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectRecordValues.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectFieldGroups.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectFieldGroupsByObjectId.ToDescriptionString());
            // ObjectFieldGroupByIds, with singular Group, is the member Methods_Click compares
            // against for ctrObjectGroupsByIds.
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ObjectFieldGroupByIds.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.SpecialObjectSections.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.SimpleSearchFields.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.Recent.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.Shortcuts.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ReferenceFolder.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.ReferenceRecords.ToDescriptionString());
            // RelatedFiles here is a read entry under Objects, separate from the Files root. The
            // three entries after it use the controls aliased from the Objects namespace.
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.RelatedFiles.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.AddRelatedFiles.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.AddReferences.ToDescriptionString());
            TreeView1.Nodes[rootObjectKey].Nodes.Add(InterfaceMethods.CreateLinkedRecords.ToDescriptionString());

            // PropertyCard category: structure, record and file info, check-in and check-out, and
            // field info entries.
            var rootPropertyCardKey = GetEnumIntToString(InterfaceMethods.PropertyCard);
            TreeView1.Nodes.Add(rootPropertyCardKey, InterfaceMethods.PropertyCard.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.GroupsAndFieldsById.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.GroupsAndFieldsSettings.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.RecordInfo.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.Sections.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.FileInfo.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.CheckOutBatch.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.CheckInBatch.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.CheckOut.ToDescriptionString());
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.CheckIn.ToDescriptionString());
            // GetFiledInfo keeps the enum member's spelling and opens ctrFieldInfo.
            TreeView1.Nodes[rootPropertyCardKey].Nodes.Add(InterfaceMethods.GetFiledInfo.ToDescriptionString());

            // Tasks category with two children, opening ctrTasksTree and ctrTaskRecords.
            var rootTasksKey = GetEnumIntToString(InterfaceMethods.Tasks);
            TreeView1.Nodes.Add(rootTasksKey, InterfaceMethods.Tasks.ToDescriptionString());
            TreeView1.Nodes[rootTasksKey].Nodes.Add(InterfaceMethods.Tree.ToDescriptionString());
            TreeView1.Nodes[rootTasksKey].Nodes.Add(InterfaceMethods.TaskRecords.ToDescriptionString());

            // Save category: six children, one per record kind, each opening its own save control.
            var rootSaveKey = GetEnumIntToString(InterfaceMethods.Save);
            TreeView1.Nodes.Add(rootSaveKey, InterfaceMethods.Save.ToDescriptionString());
            TreeView1.Nodes[rootSaveKey].Nodes.Add(InterfaceMethods.SaveRecord.ToDescriptionString());
            TreeView1.Nodes[rootSaveKey].Nodes.Add(InterfaceMethods.SaveDocument.ToDescriptionString());
            TreeView1.Nodes[rootSaveKey].Nodes.Add(InterfaceMethods.SaveProject.ToDescriptionString());
            TreeView1.Nodes[rootSaveKey].Nodes.Add(InterfaceMethods.SaveProcess.ToDescriptionString());
            TreeView1.Nodes[rootSaveKey].Nodes.Add(InterfaceMethods.SaveCase.ToDescriptionString());
            TreeView1.Nodes[rootSaveKey].Nodes.Add(InterfaceMethods.SaveCRM.ToDescriptionString());

            // Update category, mirroring Save with one update control per record kind.
            var rootUpdateKey = GetEnumIntToString(InterfaceMethods.Update);
            TreeView1.Nodes.Add(rootUpdateKey, InterfaceMethods.Update.ToDescriptionString());
            TreeView1.Nodes[rootUpdateKey].Nodes.Add(InterfaceMethods.UpdateRecord.ToDescriptionString());
            TreeView1.Nodes[rootUpdateKey].Nodes.Add(InterfaceMethods.UpdateDocument.ToDescriptionString());
            TreeView1.Nodes[rootUpdateKey].Nodes.Add(InterfaceMethods.UpdateProject.ToDescriptionString());
            TreeView1.Nodes[rootUpdateKey].Nodes.Add(InterfaceMethods.UpdateProcess.ToDescriptionString());
            TreeView1.Nodes[rootUpdateKey].Nodes.Add(InterfaceMethods.UpdateCase.ToDescriptionString());
            TreeView1.Nodes[rootUpdateKey].Nodes.Add(InterfaceMethods.UpdateCRM.ToDescriptionString());

            // Projects category. AddResources and RemoveResources share one control, as do
            // AddDeliverables and RemoveDeliverables; the order here only fixes the display order.
            var rootprojectsKey = GetEnumIntToString(InterfaceMethods.Projects);
            TreeView1.Nodes.Add(rootprojectsKey, InterfaceMethods.Projects.ToDescriptionString());
            TreeView1.Nodes[rootprojectsKey].Nodes.Add(InterfaceMethods.AddResources.ToDescriptionString());
            TreeView1.Nodes[rootprojectsKey].Nodes.Add(InterfaceMethods.RemoveResources.ToDescriptionString());
            TreeView1.Nodes[rootprojectsKey].Nodes.Add(InterfaceMethods.AddDeliverables.ToDescriptionString());
            TreeView1.Nodes[rootprojectsKey].Nodes.Add(InterfaceMethods.RemoveDeliverables.ToDescriptionString());
            TreeView1.Nodes[rootprojectsKey].Nodes.Add(InterfaceMethods.GetProjectStages.ToDescriptionString());
            TreeView1.Nodes[rootprojectsKey].Nodes.Add(InterfaceMethods.GetProjectTemplates.ToDescriptionString());

            // Processes category. The add and remove entries share ctrProcesses, and
            // GetProcessItems has its own control.
            var rootprocessesKey = GetEnumIntToString(InterfaceMethods.Processes);
            TreeView1.Nodes.Add(rootprocessesKey, InterfaceMethods.Processes.ToDescriptionString());
            TreeView1.Nodes[rootprocessesKey].Nodes.Add(InterfaceMethods.AddProcessItems.ToDescriptionString());
            TreeView1.Nodes[rootprocessesKey].Nodes.Add(InterfaceMethods.RemoveProcessItems.ToDescriptionString());
            TreeView1.Nodes[rootprocessesKey].Nodes.Add(InterfaceMethods.GetProcessItems.ToDescriptionString());

            // UsersAndGroups category with eleven children, each opening its own control.
            var rootusersandgroupsKey = GetEnumIntToString(InterfaceMethods.UsersAndGroups);
            TreeView1.Nodes.Add(rootusersandgroupsKey, InterfaceMethods.UsersAndGroups.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.AddUser.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.UpdateUser.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.DeleteUsers.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.ResetUserPassword.ToDescriptionString());
            // GetUserAndGrups is the enum member's spelling and must stay matched with the branch
            // in Methods_Click that opens ctrGetUserAndGroups.
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.GetUserAndGrups.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.GetUsersInGroup.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.AddUserToGroup.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.RemoveUsersFromGroup.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.AddGroup.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.DeleteGroup.ToDescriptionString());
            TreeView1.Nodes[rootusersandgroupsKey].Nodes.Add(InterfaceMethods.EnableDisableUsers.ToDescriptionString());

            // Assigns the shared menu to each root and to its direct children. The tree built
            // above has only two levels, so this covers all of its nodes.
            foreach(TreeNode nd in TreeView1.Nodes)
            {
                nd.ContextMenuStrip = CtxMnu;
                foreach (TreeNode chNd in nd.Nodes)
                    chNd.ContextMenuStrip = CtxMnu;
            }

            // Leaves the tree expanded, but frmMain_Load collapses it straight after, so the form
            // opens showing only the roots.
            TreeView1.ExpandAll();
        }

        /// <summary>
        /// Runs when the form first loads. It fills the tree, then collapses it so only the
        /// category roots are visible; no demo control is created here.
        /// </summary>
        private void frmMain_Load(object sender, EventArgs e)
        {
            AddMethodsToTree();
            TreeView1.CollapseAll();
        }

        /// <summary>
        /// Maps a child node's text to its control by comparing it, in turn, with the description
        /// of each InterfaceMethods member; the first match runs and returns. On an entry's first
        /// match the control is created, added to grpControls, docked to fill and brought to the
        /// front. Later matches reuse the stored instance, bring it to the front and set Visible,
        /// which undoes an earlier HideAll. Other controls are not hidden on a match; docked to
        /// fill the same panel, they sit under the front one.
        /// </summary>
        private void Methods_Click(string methodName)
        {
            // Modules entry under the Objects root. This branch shows the create-or-reuse pattern
            // that most branches below repeat.
            if (methodName == InterfaceMethods.Modules.ToDescriptionString())
            {
                // A null field means this entry has not been chosen yet in this form's lifetime,
                // so the control is built now. Afterwards the field stays set and the else path is
                // taken.
                if (ctrModules == null)
                {
                    ctrModules = new ctrModules();
                    // Adding the control makes grpControls its parent. A newly added child sits
                    // behind earlier children in the z-order, which is why BringToFront follows.
                    grpControls.Controls.Add(ctrModules);
                    // Fill docking makes it cover the whole group box, overlapping any control
                    // shown there before.
                    ctrModules.Dock = DockStyle.Fill;
                    ctrModules.BringToFront();
                }
                else
                {
                    // Reuse path: the same instance, with whatever was typed into it last time, is
                    // raised above the other filled controls.
                    ctrModules.BringToFront();
                    // Needed because HideAll, run when a root is selected or Collapse is clicked,
                    // may have set it invisible. Without this line the control would stay hidden
                    // even though it is in front.
                    ctrModules.Visible = true;
                }
                // Returning here skips the remaining comparisons and the HideAll at the end of the
                // method.
                return;
            }
            // Objects entry, the child listed under the Objects_ root. It creates ctrObjects, the
            // alias for the control in the Controls namespace.
            if (methodName == InterfaceMethods.Objects.ToDescriptionString())
            {
                if (ctrObjects == null)
                {
                    ctrObjects = new ctrObjects();
                    grpControls.Controls.Add(ctrObjects);
                    ctrObjects.Dock = DockStyle.Fill;
                    ctrObjects.BringToFront();
                }
                else
                {
                    ctrObjects.BringToFront();
                    ctrObjects.Visible = true;
                }
                return;
            }
            // ObjectById entry; the instance is kept in ctrObjectById for reuse.
            if (methodName == InterfaceMethods.ObjectById.ToDescriptionString())
            {
                if (ctrObjectById == null)
                {
                    ctrObjectById = new ctrObjectById();
                    grpControls.Controls.Add(ctrObjectById);
                    ctrObjectById.Dock = DockStyle.Fill;
                    ctrObjectById.BringToFront();
                }
                else
                {
                    ctrObjectById.BringToFront();
                    ctrObjectById.Visible = true;
                }
                return;
            }
            // ObjectBySystemName entry, same pattern, stored in ctrObjectBySystemName.
            if (methodName == InterfaceMethods.ObjectBySystemName.ToDescriptionString())
            {
                if (ctrObjectBySystemName == null)
                {
                    ctrObjectBySystemName = new ctrObjectBySystemName();
                    grpControls.Controls.Add(ctrObjectBySystemName);
                    ctrObjectBySystemName.Dock = DockStyle.Fill;
                    ctrObjectBySystemName.BringToFront();
                }
                else
                {
                    ctrObjectBySystemName.BringToFront();
                    ctrObjectBySystemName.Visible = true;
                }
                return;
            }
            // ObjectRecords entry. The field is ctrObjectsRecords, plural, and its alias type has
            // the same name.
            if (methodName == InterfaceMethods.ObjectRecords.ToDescriptionString())
            {
                if (ctrObjectsRecords == null)
                {
                    ctrObjectsRecords = new ctrObjectsRecords();
                    grpControls.Controls.Add(ctrObjectsRecords);
                    ctrObjectsRecords.Dock = DockStyle.Fill;
                    ctrObjectsRecords.BringToFront();
                }
                else
                {
                    ctrObjectsRecords.BringToFront();
                    ctrObjectsRecords.Visible = true;
                }
                return;
            }
            // ObjectRecordsAdvancedSearch entry, backed by the alias of the same name from the
            // Controls namespace.
            if (methodName == InterfaceMethods.ObjectRecordsAdvancedSearch.ToDescriptionString())
            {
                if (ctrObjectRecordsAdvancedSearch == null)
                {
                    ctrObjectRecordsAdvancedSearch = new ctrObjectRecordsAdvancedSearch();
                    grpControls.Controls.Add(ctrObjectRecordsAdvancedSearch);
                    ctrObjectRecordsAdvancedSearch.Dock = DockStyle.Fill;
                    ctrObjectRecordsAdvancedSearch.BringToFront();
                }
                else
                {
                    ctrObjectRecordsAdvancedSearch.BringToFront();
                    ctrObjectRecordsAdvancedSearch.Visible = true;
                }
                return;
            }
            // ObjectStructure entry; it fills the ctrObjectsStructure field with a
            // ctrObjectStructure.
            if (methodName == InterfaceMethods.ObjectStructure.ToDescriptionString())
            {
                if (ctrObjectsStructure == null)
                {
                    ctrObjectsStructure = new ctrObjectStructure();
                    grpControls.Controls.Add(ctrObjectsStructure);
                    ctrObjectsStructure.Dock = DockStyle.Fill;
                    ctrObjectsStructure.BringToFront();
                }
                else
                {
                    ctrObjectsStructure.BringToFront();
                    ctrObjectsStructure.Visible = true;
                }
                return;
            }
            // ObjectTree entry, stored in ctrObjectsStructureById, whose name does not reflect the
            // ctrObjectTree it holds.
            if (methodName == InterfaceMethods.ObjectTree.ToDescriptionString())
            {
                if (ctrObjectsStructureById == null)
                {
                    ctrObjectsStructureById = new ctrObjectTree();
                    grpControls.Controls.Add(ctrObjectsStructureById);
                    ctrObjectsStructureById.Dock = DockStyle.Fill;
                    ctrObjectsStructureById.BringToFront();
                }
                else
                {
                    ctrObjectsStructureById.BringToFront();
                    ctrObjectsStructureById.Visible = true;
                }
                return;
            }
            // ObjectFieldGroups entry; the field ctrObjectGroups drops "Field" from the type name.
            if (methodName == InterfaceMethods.ObjectFieldGroups.ToDescriptionString())
            {
                if (ctrObjectGroups == null)
                {
                    ctrObjectGroups = new ctrObjectFieldGroups();
                    grpControls.Controls.Add(ctrObjectGroups);
                    ctrObjectGroups.Dock = DockStyle.Fill;
                    ctrObjectGroups.BringToFront();
                }
                else
                {
                    ctrObjectGroups.BringToFront();
                    ctrObjectGroups.Visible = true;
                }
                return;
            }
            // ObjectFieldGroupsByObjectId entry, stored in ctrObjectGroupsByObjectId.
            if (methodName == InterfaceMethods.ObjectFieldGroupsByObjectId.ToDescriptionString())
            {
                if (ctrObjectGroupsByObjectId == null)
                {
                    ctrObjectGroupsByObjectId = new ctrObjectFieldGroupsByObjectId();
                    grpControls.Controls.Add(ctrObjectGroupsByObjectId);
                    ctrObjectGroupsByObjectId.Dock = DockStyle.Fill;
                    ctrObjectGroupsByObjectId.BringToFront();
                }
                else
                {
                    ctrObjectGroupsByObjectId.BringToFront();
                    ctrObjectGroupsByObjectId.Visible = true;
                }
                return;
            }
            // Matches ObjectFieldGroupByIds, singular Group, and builds a
            // ctrObjectFieldGroupsByIds, plural; the comparison uses the enum spelling.
            if (methodName == InterfaceMethods.ObjectFieldGroupByIds.ToDescriptionString())
            {
                if (ctrObjectGroupsByIds == null)
                {
                    ctrObjectGroupsByIds = new ctrObjectFieldGroupsByIds();
                    grpControls.Controls.Add(ctrObjectGroupsByIds);
                    ctrObjectGroupsByIds.Dock = DockStyle.Fill;
                    ctrObjectGroupsByIds.BringToFront();
                }
                else
                {
                    ctrObjectGroupsByIds.BringToFront();
                    ctrObjectGroupsByIds.Visible = true;
                }
                return;
            }
            // GroupsAndFieldsById entry under PropertyCard, building a
            // ctrPropertyCardStructureByID into ctrPrCardGroupsAndFieldsById.
            if (methodName == InterfaceMethods.GroupsAndFieldsById.ToDescriptionString())
            {
                if (ctrPrCardGroupsAndFieldsById == null)
                {
                    ctrPrCardGroupsAndFieldsById = new ctrPropertyCardStructureByID();
                    grpControls.Controls.Add(ctrPrCardGroupsAndFieldsById);
                    ctrPrCardGroupsAndFieldsById.Dock = DockStyle.Fill;
                    ctrPrCardGroupsAndFieldsById.BringToFront();
                }
                else
                {
                    ctrPrCardGroupsAndFieldsById.BringToFront();
                    ctrPrCardGroupsAndFieldsById.Visible = true;
                }
                return;
            }
            // GroupsAndFieldsSettings entry, building ctrPropertyCardStructureSettings into the
            // field named ByParams.
            if (methodName == InterfaceMethods.GroupsAndFieldsSettings.ToDescriptionString())
            {
                if (ctrPrCardGroupsAndFieldsByParams == null)
                {
                    ctrPrCardGroupsAndFieldsByParams = new ctrPropertyCardStructureSettings();
                    grpControls.Controls.Add(ctrPrCardGroupsAndFieldsByParams);
                    ctrPrCardGroupsAndFieldsByParams.Dock = DockStyle.Fill;
                    ctrPrCardGroupsAndFieldsByParams.BringToFront();
                }
                else
                {
                    ctrPrCardGroupsAndFieldsByParams.BringToFront();
                    ctrPrCardGroupsAndFieldsByParams.Visible = true;
                }
                return;
            }
            // RecordInfo entry under PropertyCard.
            if (methodName == InterfaceMethods.RecordInfo.ToDescriptionString())
            {
                if (ctrRecordInfo == null)
                {
                    ctrRecordInfo = new ctrRecordInfo();
                    grpControls.Controls.Add(ctrRecordInfo);
                    ctrRecordInfo.Dock = DockStyle.Fill;
                    ctrRecordInfo.BringToFront();
                }
                else
                {
                    ctrRecordInfo.BringToFront();
                    ctrRecordInfo.Visible = true;
                }
                return;
            }
            // Configurations, the first child of the BOM root, opens ctrConfigurations.
            if (methodName == InterfaceMethods.Configurations.ToDescriptionString())
            {
                if (ctrConfigurations == null)
                {
                    ctrConfigurations = new ctrConfigurations();
                    grpControls.Controls.Add(ctrConfigurations);
                    ctrConfigurations.Dock = DockStyle.Fill;
                    ctrConfigurations.BringToFront();
                }
                else
                {
                    ctrConfigurations.BringToFront();
                    ctrConfigurations.Visible = true;
                }
                return;
            }
            // Versions entry under BOM.
            if (methodName == InterfaceMethods.Versions.ToDescriptionString())
            {
                if (ctrVersions == null)
                {
                    ctrVersions = new ctrVersions();
                    grpControls.Controls.Add(ctrVersions);
                    ctrVersions.Dock = DockStyle.Fill;
                    ctrVersions.BringToFront();
                }
                else
                {
                    ctrVersions.BringToFront();
                    ctrVersions.Visible = true;
                }
                return;
            }
            // Views entry under BOM.
            if (methodName == InterfaceMethods.Views.ToDescriptionString())
            {
                if (ctrViews == null)
                {
                    ctrViews = new ctrViews();
                    grpControls.Controls.Add(ctrViews);
                    ctrViews.Dock = DockStyle.Fill;
                    ctrViews.BringToFront();
                }
                else
                {
                    ctrViews.BringToFront();
                    ctrViews.Visible = true;
                }
                return;
            }
            // Variants entry. The control is a ctrVariants from the BOM namespace, kept in the
            // field ctrTabs.
            if (methodName == InterfaceMethods.Variants.ToDescriptionString())
            {
                if (ctrTabs == null)
                {
                    ctrTabs = new ctrVariants();
                    grpControls.Controls.Add(ctrTabs);
                    ctrTabs.Dock = DockStyle.Fill;
                    ctrTabs.BringToFront();
                }
                else
                {
                    ctrTabs.BringToFront();
                    ctrTabs.Visible = true;
                }
                return;
            }
            // Sections entry, listed under PropertyCard rather than Objects.
            if (methodName == InterfaceMethods.Sections.ToDescriptionString())
            {
                if (ctrSections == null)
                {
                    ctrSections = new ctrSections();
                    grpControls.Controls.Add(ctrSections);
                    ctrSections.Dock = DockStyle.Fill;
                    ctrSections.BringToFront();
                }
                else
                {
                    ctrSections.BringToFront();
                    ctrSections.Visible = true;
                }
                return;
            }
            // SpecialObjectSections entry under Objects, stored in ctrSpecialObjects.
            if (methodName == InterfaceMethods.SpecialObjectSections.ToDescriptionString())
            {
                if (ctrSpecialObjects == null)
                {
                    ctrSpecialObjects = new ctrSpecialObjectSections();
                    grpControls.Controls.Add(ctrSpecialObjects);
                    ctrSpecialObjects.Dock = DockStyle.Fill;
                    ctrSpecialObjects.BringToFront();
                }
                else
                {
                    ctrSpecialObjects.BringToFront();
                    ctrSpecialObjects.Visible = true;
                }
                return;
            }
            // FormatView entry under BOM, using the alias for the BOM namespace control.
            if (methodName == InterfaceMethods.FormatView.ToDescriptionString())
            {
                if (ctrFormatView == null)
                {
                    ctrFormatView = new ctrFormatView();
                    grpControls.Controls.Add(ctrFormatView);
                    ctrFormatView.Dock = DockStyle.Fill;
                    ctrFormatView.BringToFront();
                }
                else
                {
                    ctrFormatView.BringToFront();
                    ctrFormatView.Visible = true;
                }
                return;
            }
            // Fields entry, listed under BOM in the tree.
            if (methodName == InterfaceMethods.Fields.ToDescriptionString())
            {
                if (ctrFields == null)
                {
                    ctrFields = new ctrFields();
                    grpControls.Controls.Add(ctrFields);
                    ctrFields.Dock = DockStyle.Fill;
                    ctrFields.BringToFront();
                }
                else
                {
                    ctrFields.BringToFront();
                    ctrFields.Visible = true;
                }
                return;
            }
            // SimpleSearchFields entry under Objects, kept in ctrSimpleFieldSearch.
            if (methodName == InterfaceMethods.SimpleSearchFields.ToDescriptionString())
            {
                if (ctrSimpleFieldSearch == null)
                {
                    ctrSimpleFieldSearch = new ctrSimpleSearchFields();
                    grpControls.Controls.Add(ctrSimpleFieldSearch);
                    ctrSimpleFieldSearch.Dock = DockStyle.Fill;
                    ctrSimpleFieldSearch.BringToFront();
                }
                else
                {
                    ctrSimpleFieldSearch.BringToFront();
                    ctrSimpleFieldSearch.Visible = true;
                }
                return;
            }
            // Recent entry; the type is ctrRecent and the field is ctrRecents.
            if (methodName == InterfaceMethods.Recent.ToDescriptionString())
            {
                if (ctrRecents == null)
                {
                    ctrRecents = new ctrRecent();
                    grpControls.Controls.Add(ctrRecents);
                    ctrRecents.Dock = DockStyle.Fill;
                    ctrRecents.BringToFront();
                }
                else
                {
                    ctrRecents.BringToFront();
                    ctrRecents.Visible = true;
                }
                return;
            }
            // Shortcuts entry under Objects.
            if (methodName == InterfaceMethods.Shortcuts.ToDescriptionString())
            {
                if (ctrShortcuts == null)
                {
                    ctrShortcuts = new ctrShortcuts();
                    grpControls.Controls.Add(ctrShortcuts);
                    ctrShortcuts.Dock = DockStyle.Fill;
                    ctrShortcuts.BringToFront();
                }
                else
                {
                    ctrShortcuts.BringToFront();
                    ctrShortcuts.Visible = true;
                }
                return;
            }
            // Records entry, listed under BOM.
            if (methodName == InterfaceMethods.Records.ToDescriptionString())
            {
                if (ctrRecords == null)
                {
                    ctrRecords = new ctrRecords();
                    grpControls.Controls.Add(ctrRecords);
                    ctrRecords.Dock = DockStyle.Fill;
                    ctrRecords.BringToFront();
                }
                else
                {
                    ctrRecords.BringToFront();
                    ctrRecords.Visible = true;
                }
                return;
            }
            // WhereUsedTopLevels entry, creating the aliased ctrWhereUsedTopLevels into
            // ctrWhereUsed.
            if (methodName == InterfaceMethods.WhereUsedTopLevels.ToDescriptionString())
            {
                if (ctrWhereUsed == null)
                {
                    ctrWhereUsed = new ctrWhereUsedTopLevels();
                    grpControls.Controls.Add(ctrWhereUsed);
                    ctrWhereUsed.Dock = DockStyle.Fill;
                    ctrWhereUsed.BringToFront();
                }
                else
                {
                    ctrWhereUsed.BringToFront();
                    ctrWhereUsed.Visible = true;
                }
                return;
            }
            // WhereUsedSingleLevel entry, creating ctrWhereUsedSingleLevel into
            // ctrWhereUsedFromParentKey.
            if (methodName == InterfaceMethods.WhereUsedSingleLevel.ToDescriptionString())
            {
                if (ctrWhereUsedFromParentKey == null)
                {
                    ctrWhereUsedFromParentKey = new ctrWhereUsedSingleLevel();
                    grpControls.Controls.Add(ctrWhereUsedFromParentKey);
                    ctrWhereUsedFromParentKey.Dock = DockStyle.Fill;
                    ctrWhereUsedFromParentKey.BringToFront();
                }
                else
                {
                    ctrWhereUsedFromParentKey.BringToFront();
                    ctrWhereUsedFromParentKey.Visible = true;
                }
                return;
            }
            // Tree entry under Tasks; ctrTree resolves to the Tasks namespace control through its
            // alias.
            if (methodName == InterfaceMethods.Tree.ToDescriptionString())
            {
                if (ctrTasksTree == null)
                {
                    ctrTasksTree = new ctrTree();
                    grpControls.Controls.Add(ctrTasksTree);
                    ctrTasksTree.Dock = DockStyle.Fill;
                    ctrTasksTree.BringToFront();
                }
                else
                {
                    ctrTasksTree.BringToFront();
                    ctrTasksTree.Visible = true;
                }
                return;
            }
            // TaskRecords entry under Tasks.
            if (methodName == InterfaceMethods.TaskRecords.ToDescriptionString())
            {
                if (ctrTaskRecords == null)
                {
                    ctrTaskRecords = new ctrTaskRecords();
                    grpControls.Controls.Add(ctrTaskRecords);
                    ctrTaskRecords.Dock = DockStyle.Fill;
                    ctrTaskRecords.BringToFront();
                }
                else
                {
                    ctrTaskRecords.BringToFront();
                    ctrTaskRecords.Visible = true;
                }
                return;
            }
            // ReferenceFolder entry under Objects.
            if (methodName == InterfaceMethods.ReferenceFolder.ToDescriptionString())
            {
                if (ctrReferenceFolder == null)
                {
                    ctrReferenceFolder = new ctrReferenceFolder();
                    grpControls.Controls.Add(ctrReferenceFolder);
                    ctrReferenceFolder.Dock = DockStyle.Fill;
                    ctrReferenceFolder.BringToFront();
                }
                else
                {
                    ctrReferenceFolder.BringToFront();
                    ctrReferenceFolder.Visible = true;
                }
                return;
            }
            // ReferenceRecords entry under Objects.
            if (methodName == InterfaceMethods.ReferenceRecords.ToDescriptionString())
            {
                if (ctrReferenceRecords == null)
                {
                    ctrReferenceRecords = new ctrReferenceRecords();
                    grpControls.Controls.Add(ctrReferenceRecords);
                    ctrReferenceRecords.Dock = DockStyle.Fill;
                    ctrReferenceRecords.BringToFront();
                }
                else
                {
                    ctrReferenceRecords.BringToFront();
                    ctrReferenceRecords.Visible = true;
                }
                return;
            }
            // RelatedFiles entry under Objects, separate from the export entries under Files.
            if (methodName == InterfaceMethods.RelatedFiles.ToDescriptionString())
            {
                if (ctrRelatedFiles == null)
                {
                    ctrRelatedFiles = new ctrRelatedFiles();
                    grpControls.Controls.Add(ctrRelatedFiles);
                    ctrRelatedFiles.Dock = DockStyle.Fill;
                    ctrRelatedFiles.BringToFront();
                }
                else
                {
                    ctrRelatedFiles.BringToFront();
                    ctrRelatedFiles.Visible = true;
                }
                return;
            }
            // FileVersion entry under Files.
            if (methodName == InterfaceMethods.FileVersion.ToDescriptionString())
            {
                if (ctrFileVersion == null)
                {
                    ctrFileVersion = new ctrFileVersion();
                    grpControls.Controls.Add(ctrFileVersion);
                    ctrFileVersion.Dock = DockStyle.Fill;
                    ctrFileVersion.BringToFront();
                }
                else
                {
                    ctrFileVersion.BringToFront();
                    ctrFileVersion.Visible = true;
                }
                return;
            }
            // PrimaryFile entry under Files.
            if (methodName == InterfaceMethods.PrimaryFile.ToDescriptionString())
            {
                if (ctrPrimaryFile == null)
                {
                    ctrPrimaryFile = new ctrPrimaryFile();
                    grpControls.Controls.Add(ctrPrimaryFile);
                    ctrPrimaryFile.Dock = DockStyle.Fill;
                    ctrPrimaryFile.BringToFront();
                }
                else
                {
                    ctrPrimaryFile.BringToFront();
                    ctrPrimaryFile.Visible = true;
                }
                return;
            }
            // ExportTemplates entry; ctrTemplates aliases ctrExportTemplates.
            if (methodName == InterfaceMethods.ExportTemplates.ToDescriptionString())
            {
                if (ctrTemplates == null)
                {
                    ctrTemplates = new ctrTemplates();
                    grpControls.Controls.Add(ctrTemplates);
                    ctrTemplates.Dock = DockStyle.Fill;
                    ctrTemplates.BringToFront();
                }
                else
                {
                    ctrTemplates.BringToFront();
                    ctrTemplates.Visible = true;
                }
                return;
            }
            // ExportFilesWithTemplate entry; ctrFiles aliases ctrExportFilesWithTemplate.
            if (methodName == InterfaceMethods.ExportFilesWithTemplate.ToDescriptionString())
            {
                if (ctrFiles == null)
                {
                    ctrFiles = new ctrFiles();
                    grpControls.Controls.Add(ctrFiles);
                    ctrFiles.Dock = DockStyle.Fill;
                    ctrFiles.BringToFront();
                }
                else
                {
                    ctrFiles.BringToFront();
                    ctrFiles.Visible = true;
                }
                return;
            }
            // ExportRelatedFilesAll entry; ctrAllRelatedFiles aliases ctrExportRelatedFilesAll.
            if (methodName == InterfaceMethods.ExportRelatedFilesAll.ToDescriptionString())
            {
                if (ctrAllRelatedFiles == null)
                {
                    ctrAllRelatedFiles = new ctrAllRelatedFiles();
                    grpControls.Controls.Add(ctrAllRelatedFiles);
                    ctrAllRelatedFiles.Dock = DockStyle.Fill;
                    ctrAllRelatedFiles.BringToFront();
                }
                else
                {
                    ctrAllRelatedFiles.BringToFront();
                    ctrAllRelatedFiles.Visible = true;
                }
                return;
            }
            // ExportRelatedFilesSpecific entry, creating the aliased type into ctrFSRelatedFiles.
            if (methodName == InterfaceMethods.ExportRelatedFilesSpecific.ToDescriptionString())
            {
                if (ctrFSRelatedFiles == null)
                {
                    ctrFSRelatedFiles = new ctrFsRelatedFiles();
                    grpControls.Controls.Add(ctrFSRelatedFiles);
                    ctrFSRelatedFiles.Dock = DockStyle.Fill;
                    ctrFSRelatedFiles.BringToFront();
                }
                else
                {
                    ctrFSRelatedFiles.BringToFront();
                    ctrFSRelatedFiles.Visible = true;
                }
                return;
            }
            // FilePath entry, kept in ctrFilesPath.
            if (methodName == InterfaceMethods.FilePath.ToDescriptionString())
            {
                if (ctrFilesPath == null)
                {
                    ctrFilesPath = new ctrFilePath();
                    grpControls.Controls.Add(ctrFilesPath);
                    ctrFilesPath.Dock = DockStyle.Fill;
                    ctrFilesPath.BringToFront();
                }
                else
                {
                    ctrFilesPath.BringToFront();
                    ctrFilesPath.Visible = true;
                }
                return;
            }
            // ObjectRecordValues entry under Objects.
            if (methodName == InterfaceMethods.ObjectRecordValues.ToDescriptionString())
            {
                if (ctrObjectRecordValues == null)
                {
                    ctrObjectRecordValues = new ctrObjectRecordValues();
                    grpControls.Controls.Add(ctrObjectRecordValues);
                    ctrObjectRecordValues.Dock = DockStyle.Fill;
                    ctrObjectRecordValues.BringToFront();
                }
                else
                {
                    ctrObjectRecordValues.BringToFront();
                    ctrObjectRecordValues.Visible = true;
                }
                return;
            }
            // FileInfo entry under PropertyCard; ctrFileInfo is the alias for the PropertyCard
            // namespace control.
            if (methodName == InterfaceMethods.FileInfo.ToDescriptionString())
            {
                if (ctrFileInfo == null)
                {
                    ctrFileInfo = new ctrFileInfo();
                    grpControls.Controls.Add(ctrFileInfo);
                    ctrFileInfo.Dock = DockStyle.Fill;
                    ctrFileInfo.BringToFront();
                }
                else
                {
                    ctrFileInfo.BringToFront();
                    ctrFileInfo.Visible = true;
                }
                return;
            }
            // Save and update branches are interleaved here while the tree groups them under two
            // roots; the order of the comparisons has no effect when the descriptions are
            // distinct.
            if (methodName == InterfaceMethods.SaveRecord.ToDescriptionString())
            {
                if (ctrRecordSave == null)
                {
                    ctrRecordSave = new ctrRecordSave();
                    grpControls.Controls.Add(ctrRecordSave);
                    ctrRecordSave.Dock = DockStyle.Fill;
                    ctrRecordSave.BringToFront();
                }
                else
                {
                    ctrRecordSave.BringToFront();
                    ctrRecordSave.Visible = true;
                }
                return;
            }
            // UpdateRecord entry, the update counterpart of SaveRecord, with its own separate
            // control.
            if (methodName == InterfaceMethods.UpdateRecord.ToDescriptionString())
            {
                if (ctrRecordUpdate == null)
                {
                    ctrRecordUpdate = new ctrRecordUpdate();
                    grpControls.Controls.Add(ctrRecordUpdate);
                    ctrRecordUpdate.Dock = DockStyle.Fill;
                    ctrRecordUpdate.BringToFront();
                }
                else
                {
                    ctrRecordUpdate.BringToFront();
                    ctrRecordUpdate.Visible = true;
                }
                return;
            }
            // SaveDocument entry.
            if (methodName == InterfaceMethods.SaveDocument.ToDescriptionString())
            {
                if (ctrDocumentSave == null)
                {
                    ctrDocumentSave = new ctrDocumentSave();
                    grpControls.Controls.Add(ctrDocumentSave);
                    ctrDocumentSave.Dock = DockStyle.Fill;
                    ctrDocumentSave.BringToFront();
                }
                else
                {
                    ctrDocumentSave.BringToFront();
                    ctrDocumentSave.Visible = true;
                }
                return;
            }
            // UpdateDocument entry.
            if (methodName == InterfaceMethods.UpdateDocument.ToDescriptionString())
            {
                if (ctrDocumentUpdate == null)
                {
                    ctrDocumentUpdate = new ctrDocumentUpdate();
                    grpControls.Controls.Add(ctrDocumentUpdate);
                    ctrDocumentUpdate.Dock = DockStyle.Fill;
                    ctrDocumentUpdate.BringToFront();
                }
                else
                {
                    ctrDocumentUpdate.BringToFront();
                    ctrDocumentUpdate.Visible = true;
                }
                return;
            }
            // SaveProject entry under Save, unrelated to the ctrProjects control used by the
            // Projects root.
            if (methodName == InterfaceMethods.SaveProject.ToDescriptionString())
            {
                if (ctrProjectSave == null)
                {
                    ctrProjectSave = new ctrProjectSave();
                    grpControls.Controls.Add(ctrProjectSave);
                    ctrProjectSave.Dock = DockStyle.Fill;
                    ctrProjectSave.BringToFront();
                }
                else
                {
                    ctrProjectSave.BringToFront();
                    ctrProjectSave.Visible = true;
                }
                return;
            }
            // UpdateProject entry.
            if (methodName == InterfaceMethods.UpdateProject.ToDescriptionString())
            {
                if (ctrProjectUpdate == null)
                {
                    ctrProjectUpdate = new ctrProjectUpdate();
                    grpControls.Controls.Add(ctrProjectUpdate);
                    ctrProjectUpdate.Dock = DockStyle.Fill;
                    ctrProjectUpdate.BringToFront();
                }
                else
                {
                    ctrProjectUpdate.BringToFront();
                    ctrProjectUpdate.Visible = true;
                }
                return;
            }
            // SaveProcess entry, separate from ctrProcesses under the Processes root.
            if (methodName == InterfaceMethods.SaveProcess.ToDescriptionString())
            {
                if (ctrProcessSave == null)
                {
                    ctrProcessSave = new ctrProcessSave();
                    grpControls.Controls.Add(ctrProcessSave);
                    ctrProcessSave.Dock = DockStyle.Fill;
                    ctrProcessSave.BringToFront();
                }
                else
                {
                    ctrProcessSave.BringToFront();
                    ctrProcessSave.Visible = true;
                }
                return;
            }
            // UpdateProcess entry.
            if (methodName == InterfaceMethods.UpdateProcess.ToDescriptionString())
            {
                if (ctrProcessUpdate == null)
                {
                    ctrProcessUpdate = new ctrProcessUpdate();
                    grpControls.Controls.Add(ctrProcessUpdate);
                    ctrProcessUpdate.Dock = DockStyle.Fill;
                    ctrProcessUpdate.BringToFront();
                }
                else
                {
                    ctrProcessUpdate.BringToFront();
                    ctrProcessUpdate.Visible = true;
                }
                return;
            }
            // SaveCase entry.
            if (methodName == InterfaceMethods.SaveCase.ToDescriptionString())
            {
                if (ctrCaseSave == null)
                {
                    ctrCaseSave = new ctrCaseSave();
                    grpControls.Controls.Add(ctrCaseSave);
                    ctrCaseSave.Dock = DockStyle.Fill;
                    ctrCaseSave.BringToFront();
                }
                else
                {
                    ctrCaseSave.BringToFront();
                    ctrCaseSave.Visible = true;
                }
                return;
            }
            // UpdateCase entry.
            if (methodName == InterfaceMethods.UpdateCase.ToDescriptionString())
            {
                if (ctrCaseUpdate == null)
                {
                    ctrCaseUpdate = new ctrCaseUpdate();
                    grpControls.Controls.Add(ctrCaseUpdate);
                    ctrCaseUpdate.Dock = DockStyle.Fill;
                    ctrCaseUpdate.BringToFront();
                }
                else
                {
                    ctrCaseUpdate.BringToFront();
                    ctrCaseUpdate.Visible = true;
                }
                return;
            }
            // SaveCRM entry.
            if (methodName == InterfaceMethods.SaveCRM.ToDescriptionString())
            {
                if (ctrCRMSave == null)
                {
                    ctrCRMSave = new ctrCRMSave();
                    grpControls.Controls.Add(ctrCRMSave);
                    ctrCRMSave.Dock = DockStyle.Fill;
                    ctrCRMSave.BringToFront();
                }
                else
                {
                    ctrCRMSave.BringToFront();
                    ctrCRMSave.Visible = true;
                }
                return;
            }
            // UpdateCRM, the last of the update entries.
            if (methodName == InterfaceMethods.UpdateCRM.ToDescriptionString())
            {
                if (ctrCRMUpdate == null)
                {
                    ctrCRMUpdate = new ctrCRMUpdate();
                    grpControls.Controls.Add(ctrCRMUpdate);
                    ctrCRMUpdate.Dock = DockStyle.Fill;
                    ctrCRMUpdate.BringToFront();
                }
                else
                {
                    ctrCRMUpdate.BringToFront();
                    ctrCRMUpdate.Visible = true;
                }
                return;
            }
            // AddResources entry. It shares ctrProjects with RemoveResources, so besides showing
            // the control it puts the instance into add mode each time.
            if (methodName == InterfaceMethods.AddResources.ToDescriptionString())
            {
                if (ctrProjects == null)
                {
                    ctrProjects = new ctrProjects();
                    // The mode flag and label are set before the control is added and shown.
                    ctrProjects.IsForAddResource = true;
                    ctrProjects.lblDescription.Text = "Add Resources in stages";
                    grpControls.Controls.Add(ctrProjects);
                    ctrProjects.Dock = DockStyle.Fill;
                    ctrProjects.BringToFront();
                }
                else
                {
                    ctrProjects.BringToFront();
                    ctrProjects.Visible = true;
                    // Re-applied on each selection because RemoveResources may have switched this
                    // shared instance to remove mode.
                    ctrProjects.IsForAddResource = true;
                    ctrProjects.lblDescription.Text = "Add Resources in stages";
                    // The inputs are reset to 1, 1 and an empty list so values entered under the
                    // other mode are not carried over. For example, object 7 and record 12 typed
                    // while removing would otherwise still be there after switching to add.
                    ctrProjects.numObjectId.Value = 1;
                    ctrProjects.numRecordId.Value = 1;
                    ctrProjects.txtUserIds.Text = "";
                }
                return;
            }
            // RemoveResources entry, using the same ctrProjects instance in remove mode.
            if (methodName == InterfaceMethods.RemoveResources.ToDescriptionString())
            {
                if (ctrProjects == null)
                {
                    ctrProjects = new ctrProjects();
                    ctrProjects.lblDescription.Text = "Remove Resources in stages";
                    grpControls.Controls.Add(ctrProjects);
                    ctrProjects.Dock = DockStyle.Fill;
                    // Here the flag is set after Add and Dock, unlike the add branch; both orders
                    // complete within this one handler call.
                    ctrProjects.IsForAddResource = false;
                    ctrProjects.BringToFront();
                }
                else
                {
                    ctrProjects.BringToFront();
                    ctrProjects.Visible = true;
                    // Switches the shared instance back to remove mode and clears the inputs the
                    // same way the add branch does.
                    ctrProjects.IsForAddResource = false;
                    ctrProjects.lblDescription.Text = "Remove Resources in stages";
                    ctrProjects.numObjectId.Value = 1;
                    ctrProjects.numRecordId.Value = 1;
                    ctrProjects.txtUserIds.Text = "";
                }
                return;
            }
            // AddProcessItems entry, using the ctrProcesses instance it shares with
            // RemoveProcessItems.
            if (methodName == InterfaceMethods.AddProcessItems.ToDescriptionString())
            {
                if (ctrProcesses == null)
                {
                    ctrProcesses = new ctrProcesses();
                    ctrProcesses.IsForAddItems = true;
                    ctrProcesses.lblDescription.Text = "Add affected item in processes";
                    grpControls.Controls.Add(ctrProcesses);
                    ctrProcesses.Dock = DockStyle.Fill;
                    ctrProcesses.BringToFront();
                }
                else
                {
                    ctrProcesses.BringToFront();
                    ctrProcesses.Visible = true;
                    // Only the mode and label are re-applied on reuse. Unlike ctrProjects, no
                    // input values are reset, so values entered under remove mode remain.
                    ctrProcesses.IsForAddItems = true;
                    ctrProcesses.lblDescription.Text = "Add affected item in processes";
                }
                return;
            }
            // RemoveProcessItems entry on the shared ctrProcesses.
            if (methodName == InterfaceMethods.RemoveProcessItems.ToDescriptionString())
            {
                if (ctrProcesses == null)
                {
                    ctrProcesses = new ctrProcesses();
                    ctrProcesses.lblDescription.Text = "Remove affected item in processes";
                    grpControls.Controls.Add(ctrProcesses);
                    ctrProcesses.Dock = DockStyle.Fill;
                    ctrProcesses.IsForAddItems = false;
                    ctrProcesses.BringToFront();
                }
                else
                {
                    ctrProcesses.BringToFront();
                    ctrProcesses.Visible = true;
                    // Sets remove mode and the label; as in the add branch, other inputs keep
                    // their values.
                    ctrProcesses.IsForAddItems = false;
                    ctrProcesses.lblDescription.Text = "Remove affected item in processes";
                }
                return;
            }
            // GetProcessItems entry, with its own ctrProcessesItems instance.
            if (methodName == InterfaceMethods.GetProcessItems.ToDescriptionString())
            {
                if (ctrProcessesItems == null)
                {
                    ctrProcessesItems = new ctrProcessesItems();
                    ctrProcessesItems.lblDescription.Text = "Get affected item in processes";
                    grpControls.Controls.Add(ctrProcessesItems);
                    ctrProcessesItems.Dock = DockStyle.Fill;
                    ctrProcessesItems.BringToFront();
                }
                else
                {
                    ctrProcessesItems.BringToFront();
                    ctrProcessesItems.Visible = true;
                    // The label text is the same as on creation, so this assignment leaves it
                    // unchanged.
                    ctrProcessesItems.lblDescription.Text = "Get affected item in processes";
                }
                return;
            }
            // AddDeliverables entry, on the ctrProjectsDeliverables instance it shares with
            // RemoveDeliverables.
            if (methodName == InterfaceMethods.AddDeliverables.ToDescriptionString())
            {
                if (ctrProjectsDeliverables == null)
                {
                    ctrProjectsDeliverables = new ctrProjectsDeliverables();
                    ctrProjectsDeliverables.IsForAddItems = true;
                    ctrProjectsDeliverables.lblDescription.Text = "Add deliverables item in project stage";
                    grpControls.Controls.Add(ctrProjectsDeliverables);
                    ctrProjectsDeliverables.Dock = DockStyle.Fill;
                    ctrProjectsDeliverables.BringToFront();
                }
                else
                {
                    ctrProjectsDeliverables.BringToFront();
                    ctrProjectsDeliverables.Visible = true;
                    // Restores add mode, which RemoveDeliverables may have cleared on this same
                    // instance.
                    ctrProjectsDeliverables.IsForAddItems = true;
                    ctrProjectsDeliverables.lblDescription.Text = "Add deliverables item in project stage";
                    // Resets all four numeric inputs to 1 and clears the record id list, so
                    // switching between add and remove starts from the same values.
                    ctrProjectsDeliverables.numChildObjectId.Value = 1;
                    ctrProjectsDeliverables.numObjectId.Value = 1;
                    ctrProjectsDeliverables.numRecordId.Value = 1;
                    ctrProjectsDeliverables.numStageId.Value = 1;
                    ctrProjectsDeliverables.txtRecordIds.Text = "";
                }
                return;
            }
            // RemoveDeliverables entry on the shared ctrProjectsDeliverables.
            if (methodName == InterfaceMethods.RemoveDeliverables.ToDescriptionString())
            {
                if (ctrProjectsDeliverables == null)
                {
                    ctrProjectsDeliverables = new ctrProjectsDeliverables();
                    ctrProjectsDeliverables.lblDescription.Text = "Remove deliverables item in project stage";
                    grpControls.Controls.Add(ctrProjectsDeliverables);
                    ctrProjectsDeliverables.Dock = DockStyle.Fill;
                    ctrProjectsDeliverables.IsForAddItems = false;
                    ctrProjectsDeliverables.BringToFront();
                }
                else
                {
                    ctrProjectsDeliverables.BringToFront();
                    ctrProjectsDeliverables.Visible = true;
                    // Sets remove mode and resets the same five inputs as the add branch.
                    ctrProjectsDeliverables.IsForAddItems = false;
                    ctrProjectsDeliverables.lblDescription.Text = "Remove deliverables item in project stage";
                    ctrProjectsDeliverables.numChildObjectId.Value = 1;
                    ctrProjectsDeliverables.numObjectId.Value = 1;
                    ctrProjectsDeliverables.numRecordId.Value = 1;
                    ctrProjectsDeliverables.numStageId.Value = 1;
                    ctrProjectsDeliverables.txtRecordIds.Text = "";
                }
                return;
            }
            // AddRelatedFiles entry under Objects, using the Objects namespace alias.
            if (methodName == InterfaceMethods.AddRelatedFiles.ToDescriptionString())
            {
                if (ctrAddRelatedFiles == null)
                {
                    ctrAddRelatedFiles = new ctrAddRelatedFiles();
                    grpControls.Controls.Add(ctrAddRelatedFiles);
                    ctrAddRelatedFiles.Dock = DockStyle.Fill;
                    ctrAddRelatedFiles.BringToFront();
                }
                else
                {
                    ctrAddRelatedFiles.BringToFront();
                    ctrAddRelatedFiles.Visible = true;
                }
                return;
            }
            // AddReferences entry under Objects.
            if (methodName == InterfaceMethods.AddReferences.ToDescriptionString())
            {
                if (ctrAddReferences == null)
                {
                    ctrAddReferences = new ctrAddReferences();
                    grpControls.Controls.Add(ctrAddReferences);
                    ctrAddReferences.Dock = DockStyle.Fill;
                    ctrAddReferences.BringToFront();
                }
                else
                {
                    ctrAddReferences.BringToFront();
                    ctrAddReferences.Visible = true;
                }
                return;
            }
            // CreateLinkedRecords entry under Objects.
            if (methodName == InterfaceMethods.CreateLinkedRecords.ToDescriptionString())
            {
                if (ctrCreateLinkedRecords == null)
                {
                    ctrCreateLinkedRecords = new ctrCreateLinkedRecords();
                    grpControls.Controls.Add(ctrCreateLinkedRecords);
                    ctrCreateLinkedRecords.Dock = DockStyle.Fill;
                    ctrCreateLinkedRecords.BringToFront();
                }
                else
                {
                    ctrCreateLinkedRecords.BringToFront();
                    ctrCreateLinkedRecords.Visible = true;
                }
                return;
            }
            // ChangeSourceConfiguration opens ctrUpdateBomVariant; the entry and control names
            // differ.
            if (methodName == InterfaceMethods.ChangeSourceConfiguration.ToDescriptionString())
            {
                if (ctrUpdateBomVariant == null)
                {
                    ctrUpdateBomVariant = new ctrUpdateBomVariant();
                    grpControls.Controls.Add(ctrUpdateBomVariant);
                    ctrUpdateBomVariant.Dock = DockStyle.Fill;
                    ctrUpdateBomVariant.BringToFront();
                }
                else
                {
                    ctrUpdateBomVariant.BringToFront();
                    ctrUpdateBomVariant.Visible = true;
                }
                return;
            }
            // ChangeQuantity entry; the type and field are spelled ctrBomChangeQuatity, as
            // declared.
            if (methodName == InterfaceMethods.ChangeQuantity.ToDescriptionString())
            {
                if (ctrBomChangeQuatity == null)
                {
                    ctrBomChangeQuatity = new ctrBomChangeQuatity();
                    grpControls.Controls.Add(ctrBomChangeQuatity);
                    ctrBomChangeQuatity.Dock = DockStyle.Fill;
                    ctrBomChangeQuatity.BringToFront();
                }
                else
                {
                    ctrBomChangeQuatity.BringToFront();
                    ctrBomChangeQuatity.Visible = true;
                }
                return;
            }
            // ChangeMarkers entry under BOM.
            if (methodName == InterfaceMethods.ChangeMarkers.ToDescriptionString())
            {
                if (ctrBomChangeMarkers == null)
                {
                    ctrBomChangeMarkers = new ctrBomChangeMarkers();
                    grpControls.Controls.Add(ctrBomChangeMarkers);
                    ctrBomChangeMarkers.Dock = DockStyle.Fill;
                    ctrBomChangeMarkers.BringToFront();
                }
                else
                {
                    ctrBomChangeMarkers.BringToFront();
                    ctrBomChangeMarkers.Visible = true;
                }
                return;
            }
            // AddBomAddTextLines entry, creating ctrBomAddTextLine.
            if (methodName == InterfaceMethods.AddBomAddTextLines.ToDescriptionString())
            {
                if (ctrBomAddTextLine == null)
                {
                    ctrBomAddTextLine = new ctrBomAddTextLine();
                    grpControls.Controls.Add(ctrBomAddTextLine);
                    ctrBomAddTextLine.Dock = DockStyle.Fill;
                    ctrBomAddTextLine.BringToFront();
                }
                else
                {
                    ctrBomAddTextLine.BringToFront();
                    ctrBomAddTextLine.Visible = true;
                }
                return;
            }
            // AddBomItems entry under BOM.
            if (methodName == InterfaceMethods.AddBomItems.ToDescriptionString())
            {
                if (ctrBomAddItems == null)
                {
                    ctrBomAddItems = new ctrBomAddItems();
                    grpControls.Controls.Add(ctrBomAddItems);
                    ctrBomAddItems.Dock = DockStyle.Fill;
                    ctrBomAddItems.BringToFront();
                }
                else
                {
                    ctrBomAddItems.BringToFront();
                    ctrBomAddItems.Visible = true;
                }
                return;
            }
            // RemoveBomItems entry under BOM.
            if (methodName == InterfaceMethods.RemoveBomItems.ToDescriptionString())
            {
                if (ctrBomRemoveItems == null)
                {
                    ctrBomRemoveItems = new ctrBomRemoveItems();
                    grpControls.Controls.Add(ctrBomRemoveItems);
                    ctrBomRemoveItems.Dock = DockStyle.Fill;
                    ctrBomRemoveItems.BringToFront();
                }
                else
                {
                    ctrBomRemoveItems.BringToFront();
                    ctrBomRemoveItems.Visible = true;
                }
                return;
            }
            // SaveBomItem entry, creating ctrBomSave from the RenraRo BOM namespace alias.
            if (methodName == InterfaceMethods.SaveBomItem.ToDescriptionString())
            {
                if (ctrBomSave == null)
                {
                    ctrBomSave = new ctrBomSave();
                    grpControls.Controls.Add(ctrBomSave);
                    ctrBomSave.Dock = DockStyle.Fill;
                    ctrBomSave.BringToFront();
                }
                else
                {
                    ctrBomSave.BringToFront();
                    ctrBomSave.Visible = true;
                }
                return;
            }
            // GetProjectStages entry under Projects.
            if (methodName == InterfaceMethods.GetProjectStages.ToDescriptionString())
            {
                if (ctrProjectStages == null)
                {
                    ctrProjectStages = new ctrProjectStages();
                    grpControls.Controls.Add(ctrProjectStages);
                    ctrProjectStages.Dock = DockStyle.Fill;
                    ctrProjectStages.BringToFront();
                }
                else
                {
                    ctrProjectStages.BringToFront();
                    ctrProjectStages.Visible = true;
                }
                return;
            }
            // GetProjectTemplates entry under Projects.
            if (methodName == InterfaceMethods.GetProjectTemplates.ToDescriptionString())
            {
                if (ctrProjectTemplates == null)
                {
                    ctrProjectTemplates = new ctrProjectTemplates();
                    grpControls.Controls.Add(ctrProjectTemplates);
                    ctrProjectTemplates.Dock = DockStyle.Fill;
                    ctrProjectTemplates.BringToFront();
                }
                else
                {
                    ctrProjectTemplates.BringToFront();
                    ctrProjectTemplates.Visible = true;
                }
                return;
            }
            // CheckOutBatch entry under PropertyCard.
            if (methodName == InterfaceMethods.CheckOutBatch.ToDescriptionString())
            {
                if (ctrPerformCheckOutBatch == null)
                {
                    ctrPerformCheckOutBatch = new ctrPerformCheckOutBatch();
                    grpControls.Controls.Add(ctrPerformCheckOutBatch);
                    ctrPerformCheckOutBatch.Dock = DockStyle.Fill;
                    ctrPerformCheckOutBatch.BringToFront();
                }
                else
                {
                    ctrPerformCheckOutBatch.BringToFront();
                    ctrPerformCheckOutBatch.Visible = true;
                }
                return;
            }
            // CheckInBatch entry.
            if (methodName == InterfaceMethods.CheckInBatch.ToDescriptionString())
            {
                if (ctrPerformCheckInBatch == null)
                {
                    ctrPerformCheckInBatch = new ctrPerformCheckInBatch();
                    grpControls.Controls.Add(ctrPerformCheckInBatch);
                    ctrPerformCheckInBatch.Dock = DockStyle.Fill;
                    ctrPerformCheckInBatch.BringToFront();
                }
                else
                {
                    ctrPerformCheckInBatch.BringToFront();
                    ctrPerformCheckInBatch.Visible = true;
                }
                return;
            }
            // CheckOut entry; single and batch forms have separate controls.
            if (methodName == InterfaceMethods.CheckOut.ToDescriptionString())
            {
                if (ctrPerformCheckOut == null)
                {
                    ctrPerformCheckOut = new ctrPerformCheckOut();
                    grpControls.Controls.Add(ctrPerformCheckOut);
                    ctrPerformCheckOut.Dock = DockStyle.Fill;
                    ctrPerformCheckOut.BringToFront();
                }
                else
                {
                    ctrPerformCheckOut.BringToFront();
                    ctrPerformCheckOut.Visible = true;
                }
                return;
            }
            // CheckIn entry.
            if (methodName == InterfaceMethods.CheckIn.ToDescriptionString())
            {
                if (ctrPerformCheckIn == null)
                {
                    ctrPerformCheckIn = new ctrPerformCheckIn();
                    grpControls.Controls.Add(ctrPerformCheckIn);
                    ctrPerformCheckIn.Dock = DockStyle.Fill;
                    ctrPerformCheckIn.BringToFront();
                }
                else
                {
                    ctrPerformCheckIn.BringToFront();
                    ctrPerformCheckIn.Visible = true;
                }
                return;
            }
            // GetFiledInfo entry, opening ctrFieldInfo.
            if (methodName == InterfaceMethods.GetFiledInfo.ToDescriptionString())
            {
                if (ctrFieldInfo == null)
                {
                    ctrFieldInfo = new ctrFieldInfo();
                    grpControls.Controls.Add(ctrFieldInfo);
                    ctrFieldInfo.Dock = DockStyle.Fill;
                    ctrFieldInfo.BringToFront();
                }
                else
                {
                    ctrFieldInfo.BringToFront();
                    ctrFieldInfo.Visible = true;
                }
                return;
            }
            // AddUser, the first of the UsersAndGroups entries; each has its own control and
            // follows the plain create-or-reuse pattern.
            if (methodName == InterfaceMethods.AddUser.ToDescriptionString())
            {
                if (ctrAddUser == null)
                {
                    ctrAddUser = new ctrAddUser();
                    grpControls.Controls.Add(ctrAddUser);
                    ctrAddUser.Dock = DockStyle.Fill;
                    ctrAddUser.BringToFront();
                }
                else
                {
                    ctrAddUser.BringToFront();
                    ctrAddUser.Visible = true;
                }
                return;
            }
            // UpdateUser entry.
            if (methodName == InterfaceMethods.UpdateUser.ToDescriptionString())
            {
                if (ctrUpdateUser == null)
                {
                    ctrUpdateUser = new ctrUpdateUser();
                    grpControls.Controls.Add(ctrUpdateUser);
                    ctrUpdateUser.Dock = DockStyle.Fill;
                    ctrUpdateUser.BringToFront();
                }
                else
                {
                    ctrUpdateUser.BringToFront();
                    ctrUpdateUser.Visible = true;
                }
                return;
            }
            // Matches the enum spelling GetUserAndGrups and opens ctrGetUserAndGroups.
            if (methodName == InterfaceMethods.GetUserAndGrups.ToDescriptionString())
            {
                if (ctrGetUserAndGroups == null)
                {
                    ctrGetUserAndGroups = new ctrGetUserAndGroups();
                    grpControls.Controls.Add(ctrGetUserAndGroups);
                    ctrGetUserAndGroups.Dock = DockStyle.Fill;
                    ctrGetUserAndGroups.BringToFront();
                }
                else
                {
                    ctrGetUserAndGroups.BringToFront();
                    ctrGetUserAndGroups.Visible = true;
                }
                return;
            }
            // AddUserToGroup entry.
            if (methodName == InterfaceMethods.AddUserToGroup.ToDescriptionString())
            {
                if (ctrAddUserToGroup == null)
                {
                    ctrAddUserToGroup = new ctrAddUserToGroup();
                    grpControls.Controls.Add(ctrAddUserToGroup);
                    ctrAddUserToGroup.Dock = DockStyle.Fill;
                    ctrAddUserToGroup.BringToFront();
                }
                else
                {
                    ctrAddUserToGroup.BringToFront();
                    ctrAddUserToGroup.Visible = true;
                }
                return;
            }
            // AddGroup entry.
            if (methodName == InterfaceMethods.AddGroup.ToDescriptionString())
            {
                if (ctrAddGroup == null)
                {
                    ctrAddGroup = new ctrAddGroup();
                    grpControls.Controls.Add(ctrAddGroup);
                    ctrAddGroup.Dock = DockStyle.Fill;
                    ctrAddGroup.BringToFront();
                }
                else
                {
                    ctrAddGroup.BringToFront();
                    ctrAddGroup.Visible = true;
                }
                return;
            }
            // DeleteGroup entry.
            if (methodName == InterfaceMethods.DeleteGroup.ToDescriptionString())
            {
                if (ctrDeleteGroup == null)
                {
                    ctrDeleteGroup = new ctrDeleteGroup();
                    grpControls.Controls.Add(ctrDeleteGroup);
                    ctrDeleteGroup.Dock = DockStyle.Fill;
                    ctrDeleteGroup.BringToFront();
                }
                else
                {
                    ctrDeleteGroup.BringToFront();
                    ctrDeleteGroup.Visible = true;
                }
                return;
            }
            // DeleteUsers entry.
            if (methodName == InterfaceMethods.DeleteUsers.ToDescriptionString())
            {
                if (ctrDeleteUsers == null)
                {
                    ctrDeleteUsers = new ctrDeleteUsers();
                    grpControls.Controls.Add(ctrDeleteUsers);
                    ctrDeleteUsers.Dock = DockStyle.Fill;
                    ctrDeleteUsers.BringToFront();
                }
                else
                {
                    ctrDeleteUsers.BringToFront();
                    ctrDeleteUsers.Visible = true;
                }
                return;
            }
            // EnableDisableUsers entry, backed by ctrEnalbleDisableUsers as spelled in its type.
            if (methodName == InterfaceMethods.EnableDisableUsers.ToDescriptionString())
            {
                if (ctrEnalbleDisableUsers == null)
                {
                    ctrEnalbleDisableUsers = new ctrEnalbleDisableUsers();
                    grpControls.Controls.Add(ctrEnalbleDisableUsers);
                    ctrEnalbleDisableUsers.Dock = DockStyle.Fill;
                    ctrEnalbleDisableUsers.BringToFront();
                }
                else
                {
                    ctrEnalbleDisableUsers.BringToFront();
                    ctrEnalbleDisableUsers.Visible = true;
                }
                return;
            }
            // RemoveUsersFromGroup entry.
            if (methodName == InterfaceMethods.RemoveUsersFromGroup.ToDescriptionString())
            {
                if (ctrRemoveUsersFromGroup == null)
                {
                    ctrRemoveUsersFromGroup = new ctrRemoveUsersFromGroup();
                    grpControls.Controls.Add(ctrRemoveUsersFromGroup);
                    ctrRemoveUsersFromGroup.Dock = DockStyle.Fill;
                    ctrRemoveUsersFromGroup.BringToFront();
                }
                else
                {
                    ctrRemoveUsersFromGroup.BringToFront();
                    ctrRemoveUsersFromGroup.Visible = true;
                }
                return;
            }
            // ResetUserPassword entry.
            if (methodName == InterfaceMethods.ResetUserPassword.ToDescriptionString())
            {
                if (ctrResetUserPassword == null)
                {
                    ctrResetUserPassword= new ctrResetUserPassword();
                    grpControls.Controls.Add(ctrResetUserPassword);
                    ctrResetUserPassword.Dock = DockStyle.Fill;
                    ctrResetUserPassword.BringToFront();
                }
                else
                {
                    ctrResetUserPassword.BringToFront();
                    ctrResetUserPassword.Visible = true;
                }
                return;
            }
            // GetUsersInGroup, the last comparison before the fallback.
            if (methodName == InterfaceMethods.GetUsersInGroup.ToDescriptionString())
            {
                if (ctrGetUsersInGroup== null)
                {
                    ctrGetUsersInGroup = new ctrGetUsersInGroup();
                    grpControls.Controls.Add(ctrGetUsersInGroup);
                    ctrGetUsersInGroup.Dock = DockStyle.Fill;
                    ctrGetUsersInGroup.BringToFront();
                }
                else
                {
                    ctrGetUsersInGroup.BringToFront();
                    ctrGetUsersInGroup.Visible = true;
                }
                return;
            }
            // Each child node added by AddMethodsToTree has a branch above, so this line runs only
            // when a node's text and a branch's description no longer agree. The panel then shows
            // no control.
            HideAll();
        }

        /// <summary>
        /// Hides each control that has been created. The controls stay in grpControls with their
        /// state, so Methods_Click can show them again later, and fields that are still null are
        /// skipped. It is called when a root node is selected, when Collapse is clicked and when
        /// Methods_Click finds no match.
        /// </summary>
        private void HideAll()
        {
            // Exceptions are caught and discarded, so the event handlers that call this get no
            // exception. A throw partway through leaves the controls after it in their current
            // state.
            try
            {
                // The first group checks Visible before clearing it, and the group from
                // ctrRecordSave on clears it directly. Either way, each created control ends up
                // invisible.
                if (ctrModules != null)
                {
                    if (ctrModules.Visible)
                        ctrModules.Visible = false;
                }
                if (ctrObjects != null)
                {
                    if (ctrObjects.Visible)
                        ctrObjects.Visible = false;
                }
                if (ctrObjectById != null)
                {
                    if (ctrObjectById.Visible)
                        ctrObjectById.Visible = false;
                }
                if (ctrObjectBySystemName != null)
                {
                    if (ctrObjectBySystemName.Visible)
                        ctrObjectBySystemName.Visible = false;
                }
                if (ctrObjectsStructure != null)
                {
                    if (ctrObjectsStructure.Visible)
                        ctrObjectsStructure.Visible = false;
                }
                if (ctrObjectsStructureById != null)
                {
                    if (ctrObjectsStructureById.Visible)
                        ctrObjectsStructureById.Visible = false;
                }
                if (ctrObjectsRecords != null)
                {
                    if (ctrObjectsRecords.Visible)
                        ctrObjectsRecords.Visible = false;
                }
                if (ctrObjectRecordsAdvancedSearch != null)
                {
                    if (ctrObjectRecordsAdvancedSearch.Visible)
                        ctrObjectRecordsAdvancedSearch.Visible = false;
                }
                if (ctrObjectGroupsByObjectId != null)
                {
                    if (ctrObjectGroupsByObjectId.Visible)
                        ctrObjectGroupsByObjectId.Visible = false;
                }
                if (ctrObjectGroupsByIds != null)
                {
                    if (ctrObjectGroupsByIds.Visible)
                        ctrObjectGroupsByIds.Visible = false;
                }
                if (ctrObjectGroups != null)
                {
                    if (ctrObjectGroups.Visible)
                        ctrObjectGroups.Visible = false;
                }
                if (ctrPrCardGroupsAndFieldsById != null)
                {
                    if (ctrPrCardGroupsAndFieldsById.Visible)
                        ctrPrCardGroupsAndFieldsById.Visible = false;
                }
                if (ctrPrCardGroupsAndFieldsByParams != null)
                {
                    if (ctrPrCardGroupsAndFieldsByParams.Visible)
                        ctrPrCardGroupsAndFieldsByParams.Visible = false;
                }
                if (ctrRecordInfo != null)
                {
                    if (ctrRecordInfo.Visible)
                        ctrRecordInfo.Visible = false;
                }
                if (ctrConfigurations != null)
                {
                    if (ctrConfigurations.Visible)
                        ctrConfigurations.Visible = false;
                }
                if (ctrVersions != null)
                {
                    if (ctrVersions.Visible)
                        ctrVersions.Visible = false;
                }
                if (ctrViews != null)
                {
                    if (ctrViews.Visible)
                        ctrViews.Visible = false;
                }
                // ctrTabs is the Variants control.
                if (ctrTabs != null)
                {
                    if (ctrTabs.Visible)
                        ctrTabs.Visible = false;
                }
                if (ctrSections != null)
                {
                    if (ctrSections.Visible)
                        ctrSections.Visible = false;
                }
                if (ctrSpecialObjects != null)
                {
                    if (ctrSpecialObjects.Visible)
                        ctrSpecialObjects.Visible = false;
                }
                if (ctrFormatView != null)
                {
                    if (ctrFormatView.Visible)
                        ctrFormatView.Visible = false;
                }
                if (ctrFields != null)
                {
                    if (ctrFields.Visible)
                        ctrFields.Visible = false;
                }
                if (ctrSimpleFieldSearch != null)
                {
                    if (ctrSimpleFieldSearch.Visible)
                        ctrSimpleFieldSearch.Visible = false;
                }
                if (ctrRecents != null)
                {
                    if (ctrRecents.Visible)
                        ctrRecents.Visible = false;
                }
                if (ctrShortcuts != null)
                {
                    if (ctrShortcuts.Visible)
                        ctrShortcuts.Visible = false;
                }
                if (ctrRecords != null)
                {
                    if (ctrRecords.Visible)
                        ctrRecords.Visible = false;
                }
                // The top-level and single-level where-used controls.
                if (ctrWhereUsed != null)
                {
                    if (ctrWhereUsed.Visible)
                        ctrWhereUsed.Visible = false;
                }
                if (ctrWhereUsedFromParentKey != null)
                {
                    if (ctrWhereUsedFromParentKey.Visible)
                        ctrWhereUsedFromParentKey.Visible = false;
                }
                if (ctrTasksTree != null)
                {
                    if (ctrTasksTree.Visible)
                        ctrTasksTree.Visible = false;
                }
                if (ctrTaskRecords != null)
                {
                    if (ctrTaskRecords.Visible)
                        ctrTaskRecords.Visible = false;
                }
                if (ctrReferenceFolder != null)
                {
                    if (ctrReferenceFolder.Visible)
                        ctrReferenceFolder.Visible = false;
                }
                if (ctrReferenceRecords != null)
                {
                    if (ctrReferenceRecords.Visible)
                        ctrReferenceRecords.Visible = false;
                }
                if (ctrRelatedFiles != null)
                {
                    if (ctrRelatedFiles.Visible)
                        ctrRelatedFiles.Visible = false;
                }
                if (ctrFileVersion != null)
                {
                    if (ctrFileVersion.Visible)
                        ctrFileVersion.Visible = false;
                }
                if (ctrPrimaryFile != null)
                {
                    if (ctrPrimaryFile.Visible)
                        ctrPrimaryFile.Visible = false;
                }
                if (ctrTemplates != null)
                {
                    if (ctrTemplates.Visible)
                        ctrTemplates.Visible = false;
                }
                if (ctrFiles != null)
                {
                    if (ctrFiles.Visible)
                        ctrFiles.Visible = false;
                }
                if (ctrFSRelatedFiles != null)
                {
                    if (ctrFSRelatedFiles.Visible)
                        ctrFSRelatedFiles.Visible = false;
                }
                if (ctrAllRelatedFiles != null)
                {
                    if (ctrAllRelatedFiles.Visible)
                        ctrAllRelatedFiles.Visible = false;
                }
                if (ctrFilesPath != null)
                {
                    if (ctrFilesPath.Visible)
                        ctrFilesPath.Visible = false;
                }
                if (ctrObjectRecordValues != null)
                {
                    if (ctrObjectRecordValues.Visible)
                        ctrObjectRecordValues.Visible = false;
                }
                if (ctrFileInfo != null)
                {
                    if (ctrFileInfo.Visible)
                        ctrFileInfo.Visible = false;
                }
                // From here each line hides one control without the Visible check. The null test
                // remains because controls never selected have no instance.
                if (ctrRecordSave != null) ctrRecordSave.Visible = false;
                if (ctrDocumentSave != null) ctrDocumentSave.Visible = false;
                if (ctrProjectSave != null) ctrProjectSave.Visible = false;
                if (ctrProcessSave != null) ctrProcessSave.Visible = false;
                if (ctrCaseSave != null) ctrCaseSave.Visible = false;
                if (ctrCRMSave != null) ctrCRMSave.Visible = false;
                if (ctrRecordUpdate != null) ctrRecordUpdate.Visible = false;
                if (ctrDocumentUpdate != null) ctrDocumentUpdate.Visible = false;
                if (ctrProjectUpdate != null) ctrProjectUpdate.Visible = false;
                if (ctrProcessUpdate != null) ctrProcessUpdate.Visible = false;
                if (ctrCaseUpdate != null) ctrCaseUpdate.Visible = false;
                if (ctrCRMUpdate != null) ctrCRMUpdate.Visible = false;
                // These three controls each back two entries, so hiding one clears both entries'
                // view. Their mode flags keep their last values until the next selection
                // re-applies them.
                if (ctrProjects != null) ctrProjects.Visible = false;
                if (ctrProcesses != null) ctrProcesses.Visible = false;
                if (ctrProcessesItems != null) ctrProcessesItems.Visible = false;
                if (ctrProjectsDeliverables != null) ctrProjectsDeliverables.Visible = false;
                if (ctrAddRelatedFiles != null) ctrAddRelatedFiles.Visible = false;
                if (ctrAddReferences != null) ctrAddReferences.Visible = false;
                if (ctrCreateLinkedRecords != null) ctrCreateLinkedRecords.Visible = false;
                // The BOM editing controls, starting with the one for ChangeSourceConfiguration.
                if (ctrUpdateBomVariant != null) ctrUpdateBomVariant.Visible = false;
                if (ctrBomChangeQuatity != null) ctrBomChangeQuatity.Visible = false;
                if (ctrBomChangeMarkers != null) ctrBomChangeMarkers.Visible = false;
                if (ctrBomAddTextLine != null) ctrBomAddTextLine.Visible = false;
                if (ctrBomAddItems != null) ctrBomAddItems.Visible = false;
                if (ctrBomRemoveItems != null) ctrBomRemoveItems.Visible = false;
                if (ctrBomSave != null) ctrBomSave.Visible = false;
                if (ctrProjectStages != null) ctrProjectStages.Visible = false;
                if (ctrProjectTemplates != null) ctrProjectTemplates.Visible = false;
                // Check-in and check-out controls, then the field info control.
                if (ctrPerformCheckOutBatch != null) ctrPerformCheckOutBatch.Visible = false;
                if (ctrPerformCheckInBatch != null) ctrPerformCheckInBatch.Visible = false;
                if (ctrPerformCheckIn != null) ctrPerformCheckIn.Visible = false;
                if (ctrPerformCheckOut != null) ctrPerformCheckOut.Visible = false;
                if (ctrFieldInfo != null) ctrFieldInfo.Visible = false;
                // The user and group controls, ending with the last field in the list.
                if (ctrAddUser != null) ctrAddUser.Visible = false;
                if (ctrUpdateUser != null) ctrUpdateUser.Visible = false;
                if (ctrGetUserAndGroups != null) ctrGetUserAndGroups.Visible = false;
                if (ctrAddUserToGroup != null) ctrAddUserToGroup.Visible = false;
                if (ctrAddGroup != null) ctrAddGroup.Visible = false;
                if (ctrDeleteGroup != null) ctrDeleteGroup.Visible = false;
                if (ctrDeleteUsers != null) ctrDeleteUsers.Visible = false;
                if (ctrEnalbleDisableUsers != null) ctrEnalbleDisableUsers.Visible = false;
                if (ctrRemoveUsersFromGroup != null) ctrRemoveUsersFromGroup.Visible = false;
                if (ctrResetUserPassword != null) ctrResetUserPassword.Visible = false;
                if (ctrGetUsersInGroup != null) ctrGetUsersInGroup.Visible = false;
            }
            catch(Exception)
            {

            }
        }

        #endregion | - METHODS -
        #region | - EVENTS -

        #region | - INTERNAL EVENTS -


        /// <summary>
        /// Turns an enum member into its underlying integer as text, used as a root node key; a
        /// member whose value is 9 becomes "9". Convert.ToInt32 works on the boxed value through
        /// IConvertible, so T must be an enum or another convertible type whose value fits in an
        /// int, otherwise it throws.
        /// </summary>
        private string GetEnumIntToString<T>(T enumVal)
        {
            return Convert.ToInt32(enumVal).ToString();
        }

        /// <summary>
        /// Handles both context menu items and tells them apart only by caption. Expand opens each
        /// node. Collapse closes each node and also hides all created controls, so the right-hand
        /// panel goes blank along with the tree.
        /// </summary>
        private void CtxClick(object sender, EventArgs e)
        {
            // The direct cast expects the sender to be one of the menu items wired in
            // AddMethodsToTree, the only place this handler is attached.
            ToolStripMenuItem toolstrip = (ToolStripMenuItem)sender;
            if(toolstrip.Text == "Expand")
                TreeView1.ExpandAll();
            else
            {
                TreeView1.CollapseAll();
                // After the collapse, the selected child is no longer shown in the tree, and
                // HideAll clears the panel too, so neither side shows a method.
                HideAll();
            }

        }
        /// <summary>
        /// Runs after a node is selected. Level 0 is a category root, which hides all controls and
        /// dispatches nothing. Level 1 is a method entry whose text goes to Methods_Click; the tree
        /// has no deeper levels.
        /// </summary>
        private void TreeView1_AfterSelect_1(object sender, TreeViewEventArgs e)
        {
            // SelectedNode refers to the node just selected when this handler runs.
            if (TreeView1.SelectedNode.Level == 0)
            {
                HideAll();
                return;
            }

            // The node text, not a key or tag, drives the dispatch; changing the text shown in the
            // tree changes which branch matches.
            var _nodeText = TreeView1.SelectedNode.Text;
            Methods_Click(_nodeText);
        }

        #endregion | - INTERNAL EVENTS -

        #endregion | - EVENTS -
    }
}
