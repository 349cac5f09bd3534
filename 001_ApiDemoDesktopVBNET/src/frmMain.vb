Imports Api.DemoDesktopVB.NET.Enumeration


''' <summary>
''' Main window. The tree on the left lists operations grouped by area. grpControls on the right
''' hosts one user control per operation, created the first time that operation is chosen and reused
''' afterwards.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' One field per operation panel, each Nothing until its first selection. Several field names
    ''' differ from their types: ctrTabs holds ctrVariants, ctrTasks holds ctrTree, ctrFiles holds
    ''' ctrExportFilesWithTemplate and ctrObjectsStructureById holds ctrObjectTree. ManageClick and
    ''' HideAll refer to the field names.
    ''' </summary>
    Private ctrModules As ctrModules
    ''' <summary>
    ''' Holds the panel for the Objects operation, a child node. The area node is built from the
    ''' separate member Objects_. Area nodes are sent to HideAll before ManageClick is reached, so
    ''' selecting the area never fills this field.
    ''' </summary>
    Private ctrObjects As ctrObjects
    ''' <summary>
    ''' Filled by the ObjectById Case. ManageClick and HideAll use this field without the Me.
    ''' prefix. No local variable shadows it, so ctrObjById and Me.ctrObjById name the same field,
    ''' and the mixed styles in this class change nothing.
    ''' </summary>
    Private ctrObjById As ctrObjectById
    Private ctrObjectBySName As ctrObjectBySystemName
    Private ctrObjectsStructure As ctrObjectStructure
    ''' <summary>
    ''' Filled only by the ObjectTree Case. It is a separate field from ctrObjectsStructure, which
    ''' the ObjectStructure Case fills, so the two operations keep separate panels with separate
    ''' inputs even though the field names are close.
    ''' </summary>
    Private ctrObjectsStructureById As ctrObjectTree
    Private ctrObjectRecords As ctrObjectRecords
    Private ctrObjectRecordsAdvancedSearch As ctrObjectRecordsAdvancedSearch
    Private ctrObjectGroupsByObjectId As ctrObjectFieldGroupsByObjectId
    Private ctrObjectGroupsByIds As ctrObjectFieldGroupsByIds
    Private ctrObjectGroups As ctrObjectFieldGroups
    ''' <summary>
    ''' Filled by the GroupsAndFieldsById Case. The next field is filled by GroupsAndFieldsSettings,
    ''' and the two property card panels are created and kept independently.
    ''' </summary>
    Private ctrPrCardGroupsAndFieldsById As ctrPropertyCardStructureByID
    Private ctrPrCardGroupsAndFieldsByParams As ctrPropertyCardStructureSettings
    Private ctrRecordInfo As ctrRecordInfo
    Private ctrConfigurations As ctrConfigurations
    Private ctrVersions As ctrVersions
    Private ctrViews As ctrViews
    Private ctrTabs As ctrVariants
    Private ctrSections As ctrSections
    Private ctrSpecialObjects As ctrSpecialObjects
    Private ctrFields As ctrFields
    Private ctrSimpleFieldSearch As ctrSimpleFieldSearch
    ''' <summary>
    ''' Filled by the Recent Case. The field name is plural and the type singular; ManageClick and
    ''' HideAll both use the field name.
    ''' </summary>
    Private ctrRecents As ctrRecent
    Private ctrShortcuts As ctrShortcuts
    Private ctrRecords As ctrRecords
    Private ctrTasks As ctrTree
    Private ctrTaskRecords As ctrTaskRecords
    Private ctrReferenceFolder As ctrReferenceFolder
    Private ctrReferenceRecords As ctrReferenceRecords
    Private ctrRelatedFiles As ctrRelatedFiles
    Private ctrPrimaryFile As ctrPrimaryFile
    Private ctrTemplates As ctrExportTemplates
    Private ctrFiles As ctrExportFilesWithTemplate
    Private ctrFSRelatedFiles As ctrExportRelatedFilesSpecific
    Private ctrAllRelatedFiles As ctrExportRelatedFilesAll
    ''' <summary>
    ''' Filled by the FilePath Case. In ManageClick that Case is the last one in the Related Files
    ''' region, while in the tree FilePath is the first child of the Files area, so Case order and
    ''' tree order need not match.
    ''' </summary>
    Private ctrFilesPath As ctrFilePath
    ''' <summary>
    ''' Filled by the ObjectRecordValues Case. That Case sits outside every #Region, between the
    ''' Related Files region and the second PropertyCard region, while the tree lists the operation
    ''' under the Objects_ area.
    ''' </summary>
    Private ctrObjectRecordValues As ctrObjectRecordValues
    Private ctrFileInfo As ctrFileInfo
    Private ctrFormatView As ctrFormatView
    Private ctrWhereUsedTopLevels As ctrWhereUsedTopLevels
    Private ctrFileVersion As ctrFileVersion
    Private ctrWhereUsedSingleLevel As ctrWhereUsedSingleLevel
    ''' <summary>
    ''' The twelve fields from here to ctrCRMUpdate come in pairs per kind: record, document,
    ''' project, process, case and CRM. Save and Update of one kind are held in different fields, so
    ''' their panels never share typed values.
    ''' </summary>
    Private ctrRecordSave As ctrRecordSave
    Private ctrDocumentSave As ctrDocumentSave
    Private ctrProjectSave As ctrProjectSave
    Private ctrProcessSave As ctrProcessSave
    Private ctrCaseSave As ctrCaseSave
    Private ctrCRMSave As ctrCRMSave
    Private ctrRecordUpdate As ctrRecordUpdate
    Private ctrDocumentUpdate As ctrDocumentUpdate
    Private ctrProjectUpdate As ctrProjectUpdate
    Private ctrProcessUpdate As ctrProcessUpdate
    Private ctrCaseUpdate As ctrCaseUpdate
    Private ctrCRMUpdate As ctrCRMUpdate
    ''' <summary>
    ''' This one field serves two tree operations, AddResources and RemoveResources. The
    ''' IsForAddResource property, set on every selection of either operation in ManageClick,
    ''' decides which of the two the panel performs.
    ''' </summary>
    Private ctrProjects As ctrProjects
    ''' <summary>
    ''' Shared by AddProcessItems and RemoveProcessItems. ManageClick sets IsForAddItems and the
    ''' description label each time either one is selected.
    ''' </summary>
    Private ctrProcesses As ctrProcesses
    ''' <summary>
    ''' Kept apart from ctrProcesses, so GetProcessItems does not change the add/remove mode or the
    ''' inputs of that shared panel.
    ''' </summary>
    Private ctrProcessesItems As ctrProcessesItems
    ''' <summary>
    ''' Shared by AddDeliverables and RemoveDeliverables. IsForAddItems picks the mode, and
    ''' reselection in ManageClick resets the panel's ids.
    ''' </summary>
    Private ctrProjectsDeliverables As ctrProjectsDeliverables
    Private ctrAddRelatedFiles As ctrAddRelatedFiles
    Private ctrAddReferences As ctrAddReferences
    Private ctrCreateLinkedRecords As ctrCreateLinkedRecords
    ''' <summary>
    ''' Filled by the ChangeSourceConfiguration Case, not by a Case named after the field or its
    ''' type.
    ''' </summary>
    Private ctrUpdateBomVariant As ctrUpdateBomVariant
    ''' <summary>
    ''' The field and its type are both spelled ctrBomChangeQuatity. The ChangeQuantity Case fills
    ''' it, and any new reference must use this spelling or it will not compile.
    ''' </summary>
    Private ctrBomChangeQuatity As ctrBomChangeQuatity
    Private ctrBomChangeMarkers As ctrBomChangeMarkers
    Private ctrBomAddTextLine As ctrBomAddTextLine
    Private ctrBomAddItems As ctrBomAddItems
    Private ctrBomRemoveItems As ctrBomRemoveItems
    Private ctrBomSave As ctrBomSave
    ''' <summary>
    ''' Filled by the GetProjectStages Case. It is a separate panel from ctrProjects, so showing
    ''' stages leaves the resource panel's mode and inputs untouched.
    ''' </summary>
    Private ctrProjectStages As ctrProjectStages
    Private ctrPerformCheckOutBatch As ctrPerformCheckOutBatch
    Private ctrPerformCheckInBatch As ctrPerformCheckInBatch
    Private ctrPerformCheckIn As ctrPerformCheckIn
    Private ctrPerformCheckOut As ctrPerformCheckOut
    ''' <summary>
    ''' The field name is singular and its type ctrProjectTemplates plural. The GetProjectTemplates
    ''' Case fills it.
    ''' </summary>
    Private ctrProjectTemplate As ctrProjectTemplates
    ''' <summary>
    ''' Filled by the Case for InterfaceMethods.GetFiledInfo. The enum member is spelled that way,
    ''' and ManageClick and AddMethodsToTree must both use that exact member.
    ''' </summary>
    Private ctrFieldInfo As ctrFieldInfo
    Private ctrAddUser As ctrAddUser
    Private ctrUpdateUser As ctrUpdateUser
    Private ctrGetUserAndGroups As ctrGetUserAndGroups
    Private ctrAddUserToGroup As ctrAddUserToGroup
    Private ctrAddGroup As ctrAddGroup
    Private ctrDeleteGroup As ctrDeleteGroup
    Private ctrDeleteUsers As ctrDeleteUsers
    ''' <summary>
    ''' The field and type are spelled ctrEnalbleDisableUsers, while the enum member that selects it
    ''' is EnableDisableUsers. Searching for one spelling will not find the other.
    ''' </summary>
    Private ctrEnalbleDisableUsers As ctrEnalbleDisableUsers
    Private ctrRemoveUsersFromGroup As ctrRemoveUsersFromGroup
    Private ctrResetUserPassword As ctrResetUserPassword
    Private ctrGetUsersInGroup As ctrGetUsersInGroup
#Region "Form events"

    ''' <summary>
    ''' The handler leaves e.Cancel as it is, so nothing here holds the window open. The exit
    ''' follows whatever closing was already under way.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Application.Exit ends the application, closing every open form and not only this one.
        ' Closing the main window is therefore the single shutdown point.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Builds the two-level operation tree and its context menu. It is called once, from Load. A
    ''' second call would add another copy of every area with the same keys, and because the key
    ''' lookup returns the first match, all the new children would go under the original copies.
    ''' </summary>
    Private Sub AddMethodsToTree()
        'Add ctx menu
        Dim cm As System.Windows.Forms.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip
        ' These two texts are also the values CtxClick tests. "Expand" must be spelled the same in
        ' both places; any other text takes the collapse branch.
        cm.Items.Add("Expand")
        ' The menu shows Expand above Collapse in the order they are added here. Only the text
        ' matters to CtxClick, not the position.
        cm.Items.Add("Collapse")
        ' A single menu instance is shared by the tree and, further down, by every area and
        ' operation node. The one pair of Click handlers therefore serves them all.
        TreeView1.ContextMenuStrip = cm

        'Add handler
        For Each item As ToolStripMenuItem In TreeView1.ContextMenuStrip.Items
            ' The loop casts every menu item to ToolStripMenuItem. Items.Add with a string creates
            ' that type, but a separator or other item type added to cm would make the cast throw.
            ' Both items share one handler and are told apart by their text.
            AddHandler item.Click, New EventHandler(AddressOf CtxClick)
        Next

        ' Area nodes are keyed by the enum's integer value as a string; a member with value 3 gets
        ' key "3". The key is used only on the lines that follow, to find the area again and add
        ' its children. Children get no key and are later found only by their text. Two areas with
        ' the same integer value would share a key, and the string indexer returns the first node
        ' with that key, so the second area's children would land under the first.
        Dim key_InterfaceMethods_BOM As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.BOM)
        ' Nodes.Add(key, text) sets the node's Name to the key and its Text to the description.
        ' Areas appear in the order of these blocks: BOM, Files, Objects_, PropertyCard, Tasks,
        ' Save, Update, Projects, Processes, UsersAndGroups. Reordering the blocks reorders the
        ' tree without changing what a node opens, because ManageClick matches text and not
        ' position.
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_BOM, InterfaceMethods.BOM.ToDescriptionString)
        ' Each child line finds its area again through the string indexer. The child text is what
        ' ManageClick compares later, so two children with the same description, even in different
        ' areas, would open the same panel: the one from the first matching Case.
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.Configurations.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.Versions.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.Views.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.Variants.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.FormatView.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.Fields.ToDescriptionString)
        ' Records is listed under BOM, but its Case sits in the Records region of ManageClick,
        ' next to Recent and Shortcuts, which the tree lists under Objects_.
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.Records.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.WhereUsedTopLevels.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.WhereUsedSingleLevel.ToDescriptionString)
        ' The BOM edit operations from here down to SaveBomItem have Case blocks near the end of
        ' ManageClick, outside any region. Their panels are separate from those of the other BOM
        ' children.
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.ChangeSourceConfiguration.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.ChangeQuantity.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.ChangeMarkers.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.AddBomAddTextLines.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.AddBomItems.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.RemoveBomItems.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_BOM).Nodes.Add(InterfaceMethods.SaveBomItem.ToDescriptionString)

        ' Every child of the Files area is dispatched from the Related Files region of
        ' ManageClick. Each has its own field, so the three export operations keep separate
        ' inputs.
        Dim key_InterfaceMethods_Files As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Files)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Files, InterfaceMethods.Files.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.FilePath.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.FileVersion.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.PrimaryFile.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.ExportTemplates.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.ExportFilesWithTemplate.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.ExportRelatedFilesAll.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Files).Nodes.Add(InterfaceMethods.ExportRelatedFilesSpecific.ToDescriptionString)

        ' Objects_ and the child Objects below are different members with their own descriptions.
        ' Level 0 nodes go to HideAll in TreeView1_AfterSelect, so an area's text is not passed to
        ' ManageClick by selection. An area whose text equalled an operation's would still not
        ' open that panel.
        Dim key_InterfaceMethods_Objects_ As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Objects_)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Objects_, InterfaceMethods.Objects_.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.Modules.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.Objects.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectById.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectBySystemName.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectStructure.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectTree.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectRecords.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectRecordsAdvancedSearch.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectRecordValues.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectFieldGroups.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectFieldGroupsByObjectId.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ObjectFieldGroupByIds.ToDescriptionString)
        ' SpecialObjectSections and SimpleSearchFields sit under Objects_ in the tree. Their Cases
        ' are in the BOM Methods and Fields regions, filling ctrSpecialObjects and
        ' ctrSimpleFieldSearch.
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.SpecialObjectSections.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.SimpleSearchFields.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.Recent.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.Shortcuts.ToDescriptionString)
        ' ReferenceFolder and ReferenceRecords are dispatched from the Tasks region of
        ' ManageClick, although the tree shows them here.
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ReferenceFolder.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.ReferenceRecords.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.RelatedFiles.ToDescriptionString)
        ' AddRelatedFiles, AddReferences and CreateLinkedRecords have Cases after the Project
        ' region, outside any region. Each creates its own panel.
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.AddRelatedFiles.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.AddReferences.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Objects_).Nodes.Add(InterfaceMethods.CreateLinkedRecords.ToDescriptionString)

        ' The PropertyCard area gathers operations whose Cases are spread over ManageClick.
        ' Sections is in BOM Methods, FileInfo is in a second PropertyCard region, and the
        ' check-in, check-out and GetFiledInfo Cases sit outside any region.
        Dim key_InterfaceMethods_PropertyCard As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.PropertyCard)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_PropertyCard, InterfaceMethods.PropertyCard.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.GroupsAndFieldsById.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.GroupsAndFieldsSettings.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.RecordInfo.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.Sections.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.FileInfo.ToDescriptionString)
        ' The four check-out and check-in children each have their own field, from
        ' ctrPerformCheckOutBatch to ctrPerformCheckIn. A batch panel and a single-item panel
        ' never share inputs.
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.CheckOutBatch.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.CheckInBatch.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.CheckOut.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.CheckIn.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_PropertyCard).Nodes.Add(InterfaceMethods.GetFiledInfo.ToDescriptionString)

        ' The Tasks area has two children. Tree's panel is stored in ctrTasks and TaskRecords in
        ' ctrTaskRecords.
        Dim key_InterfaceMethods_Tasks As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Tasks)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Tasks, InterfaceMethods.Tasks.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Tasks).Nodes.Add(InterfaceMethods.Tree.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Tasks).Nodes.Add(InterfaceMethods.TaskRecords.ToDescriptionString)

        ' The Save area's six children each map to a Save field that is distinct from the matching
        ' Update field under the next area. Moving between Save Record and Update Record shows two
        ' different panels.
        Dim key_InterfaceMethods_Save As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Save)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Save, InterfaceMethods.Save.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Save).Nodes.Add(InterfaceMethods.SaveRecord.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Save).Nodes.Add(InterfaceMethods.SaveDocument.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Save).Nodes.Add(InterfaceMethods.SaveProject.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Save).Nodes.Add(InterfaceMethods.SaveProcess.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Save).Nodes.Add(InterfaceMethods.SaveCase.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Save).Nodes.Add(InterfaceMethods.SaveCRM.ToDescriptionString)

        ' Same six kinds as the Save area, each backed by its own Update field.
        Dim key_InterfaceMethods_Update As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Update)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Update, InterfaceMethods.Update.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Update).Nodes.Add(InterfaceMethods.UpdateRecord.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Update).Nodes.Add(InterfaceMethods.UpdateDocument.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Update).Nodes.Add(InterfaceMethods.UpdateProject.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Update).Nodes.Add(InterfaceMethods.UpdateProcess.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Update).Nodes.Add(InterfaceMethods.UpdateCase.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Update).Nodes.Add(InterfaceMethods.UpdateCRM.ToDescriptionString)

        ' Six children but at most four panels. AddResources and RemoveResources share
        ' ctrProjects, AddDeliverables and RemoveDeliverables share ctrProjectsDeliverables, and
        ' stages and templates each have their own.
        Dim key_InterfaceMethods_Projects As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Projects)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Projects, InterfaceMethods.Projects.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Projects).Nodes.Add(InterfaceMethods.AddResources.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Projects).Nodes.Add(InterfaceMethods.RemoveResources.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Projects).Nodes.Add(InterfaceMethods.AddDeliverables.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Projects).Nodes.Add(InterfaceMethods.RemoveDeliverables.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Projects).Nodes.Add(InterfaceMethods.GetProjectStages.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Projects).Nodes.Add(InterfaceMethods.GetProjectTemplates.ToDescriptionString)

        ' Three children but two panels. Add and Remove Process Items share ctrProcesses, switched
        ' by IsForAddItems, and Get Process Items uses ctrProcessesItems.
        Dim key_InterfaceMethods_Processes As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.Processes)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_Processes, InterfaceMethods.Processes.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Processes).Nodes.Add(InterfaceMethods.AddProcessItems.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Processes).Nodes.Add(InterfaceMethods.RemoveProcessItems.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_Processes).Nodes.Add(InterfaceMethods.GetProcessItems.ToDescriptionString)

        ' The eleven children of this area each map to a separate field in the Users and groups
        ' region of ManageClick. No two of them share a panel.
        Dim key_InterfaceMethods_UsersAndGroups As String = GetEnumIntToString(Of InterfaceMethods)(InterfaceMethods.UsersAndGroups)
        Me.TreeView1.Nodes.Add(key_InterfaceMethods_UsersAndGroups, InterfaceMethods.UsersAndGroups.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.AddUser.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.UpdateUser.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.DeleteUsers.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.ResetUserPassword.ToDescriptionString)
        ' The member is spelled GetUserAndGrups, and the Case in ManageClick uses the same member,
        ' so the texts match. The panel field is ctrGetUserAndGroups.
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.GetUserAndGrups.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.GetUsersInGroup.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.AddUserToGroup.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.RemoveUsersFromGroup.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.AddGroup.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.DeleteGroup.ToDescriptionString)
        Me.TreeView1.Nodes(key_InterfaceMethods_UsersAndGroups).Nodes.Add(InterfaceMethods.EnableDisableUsers.ToDescriptionString)


        'Add ctx menu to children
        For Each node As TreeNode In TreeView1.Nodes
            ' Only the area nodes and their direct children are walked, which covers every node
            ' the tree has.
            node.ContextMenuStrip = cm
            ' Every node gets the same cm instance. Whichever node is right-clicked, the click
            ' reaches CtxClick, which expands or collapses the whole tree rather than the node
            ' under the pointer.
            For Each childNode As TreeNode In node.Nodes
                childNode.ContextMenuStrip = cm
            Next
        Next

        ' The tree is fully expanded here, and Load collapses it right after. The net effect at
        ' startup is a collapsed tree.
        TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' The tree is filled here rather than in the constructor, so it is complete before the form is
    ''' first shown.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Show methods tree
        AddMethodsToTree()

        ' The tree starts collapsed; the Expand menu item opens it again.
        TreeView1.CollapseAll()
    End Sub

#End Region

    ''' <summary>
    ''' AfterSelect is raised for keyboard moves as well as mouse clicks. Arrowing through an area
    ''' therefore creates and shows each operation's panel in turn. Selecting the node that is
    ''' already selected raises no event.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Level 0 holds the area nodes and Level 1 the operations; AddMethodsToTree builds no
        ' deeper levels. Picking an area hides the panels rather than dispatching.
        If TreeView1.SelectedNode.Level = 0 Then
            ' Example: selecting the BOM area node hides whatever panel was showing and leaves the
            ' right side empty. Selecting its child Versions afterwards goes through ManageClick
            ' and shows that panel again, with the values typed earlier.
            HideAll()
        Else
            ' An operation node's Text is its description string, which is exactly the value
            ' ManageClick matches.
            Dim methodName As String = TreeView1.SelectedNode.Text
            ' Example: selecting the Versions child passes its description text here. ManageClick
            ' runs down the Cases until InterfaceMethods.Versions.ToDescriptionString equals it,
            ' then creates ctrVersions or shows the existing one.
            ManageClick(methodName)
        End If
    End Sub

    ''' <summary>
    ''' The node text is the only link between the tree and this dispatcher. Each Case compares
    ''' methodName with the same ToDescriptionString value that AddMethodsToTree used as the child's
    ''' text. Adding an operation therefore takes a child node there, a field above and a Case block
    ''' here. A child with no matching Case falls through to Case Else and hides the panels instead
    ''' of showing one.
    ''' </summary>
    Private Sub ManageClick(ByVal methodName As String)

        ' The Case values are not constants: they are evaluated at run time, top to bottom,
        ' calling ToDescriptionString for each until one equals methodName. Select Case stops at
        ' the first match, so if two InterfaceMethods members ever share a description, only the
        ' earlier block is reachable. The #Region names only fold code in the editor and need not
        ' match the tree's areas. Sections, for example, is handled in the BOM region but listed
        ' under PropertyCard in the tree.
        Select Case methodName

#Region "Objects"

            Case InterfaceMethods.Modules.ToDescriptionString
                ' This block is the pattern every Case below repeats. A panel is created on its
                ' first selection only and then stays in grpControls for the life of the form, so
                ' values typed into it survive switching away and back. A newly created control
                ' starts visible, so the first branch needs no Visible line. Choosing another
                ' operation does not hide the current panel; the newly chosen one covers it
                ' because it fills grpControls and is brought to the front. The second branch
                ' needs Visible = True because HideAll may have hidden the panel in the meantime,
                ' and BringToFront because another panel may now lie on top of it.
                If Me.ctrModules Is Nothing Then
                    Me.ctrModules = New ctrModules
                    ' Adding the panel to grpControls makes the group box its parent. No line in
                    ' this class removes a panel from that collection, so it stays until the form
                    ' itself goes away.
                    Me.grpControls.Controls.Add(Me.ctrModules)
                    ' Every panel is docked to Fill in the same group box, so created panels lie
                    ' exactly on top of each other. Z-order and Visible alone decide which one the
                    ' user sees.
                    Me.ctrModules.Dock = DockStyle.Fill
                    ' Controls.Add appends the panel at the end of the collection, which is the
                    ' back of the z-order. Without BringToFront a new panel would sit behind the
                    ' panel already showing.
                    Me.ctrModules.BringToFront()
                Else
                    ' A panel can be reached here while hidden, after HideAll. BringToFront and
                    ' then Visible = True, or the reverse, both end with it shown on top.
                    Me.ctrModules.BringToFront()
                    Me.ctrModules.Visible = True
                End If

            ' The Objects child, not the Objects_ area. Only this Case fills ctrObjects.
            Case InterfaceMethods.Objects.ToDescriptionString
                If Me.ctrObjects Is Nothing Then
                    Me.ctrObjects = New ctrObjects
                    Me.grpControls.Controls.Add(Me.ctrObjects)
                    Me.ctrObjects.Dock = DockStyle.Fill
                    Me.ctrObjects.BringToFront()
                Else
                    Me.ctrObjects.BringToFront()
                    Me.ctrObjects.Visible = True
                End If

            ' This block uses the field without Me., which refers to the same field as
            ' Me.ctrObjById.
            Case InterfaceMethods.ObjectById.ToDescriptionString
                If ctrObjById Is Nothing Then
                    ctrObjById = New ctrObjectById
                    Me.grpControls.Controls.Add(ctrObjById)
                    ctrObjById.Dock = DockStyle.Fill
                    ctrObjById.BringToFront()
                Else
                    ctrObjById.BringToFront()
                    ctrObjById.Visible = True
                End If

            Case InterfaceMethods.ObjectBySystemName.ToDescriptionString
                If ctrObjectBySName Is Nothing Then
                    ctrObjectBySName = New ctrObjectBySystemName
                    Me.grpControls.Controls.Add(ctrObjectBySName)
                    ctrObjectBySName.Dock = DockStyle.Fill
                    ctrObjectBySName.BringToFront()
                Else
                    ctrObjectBySName.BringToFront()
                    ctrObjectBySName.Visible = True
                End If

            Case InterfaceMethods.ObjectStructure.ToDescriptionString
                If ctrObjectsStructure Is Nothing Then
                    ctrObjectsStructure = New ctrObjectStructure
                    Me.grpControls.Controls.Add(ctrObjectsStructure)
                    ctrObjectsStructure.Dock = DockStyle.Fill
                    ctrObjectsStructure.BringToFront()
                Else
                    ctrObjectsStructure.BringToFront()
                    ctrObjectsStructure.Visible = True
                End If

            ' Selecting Object Tree fills ctrObjectsStructureById, not ctrObjectsStructure.
            ' Example: after Object Structure and then Object Tree, grpControls holds two panels,
            ' with Object Tree in front.
            Case InterfaceMethods.ObjectTree.ToDescriptionString
                If ctrObjectsStructureById Is Nothing Then
                    ctrObjectsStructureById = New ctrObjectTree
                    Me.grpControls.Controls.Add(ctrObjectsStructureById)
                    ctrObjectsStructureById.Dock = DockStyle.Fill
                    ctrObjectsStructureById.BringToFront()
                Else
                    ctrObjectsStructureById.BringToFront()
                    ctrObjectsStructureById.Visible = True
                End If

            Case InterfaceMethods.ObjectRecords.ToDescriptionString
                If Me.ctrObjectRecords Is Nothing Then
                    Me.ctrObjectRecords = New ctrObjectRecords
                    Me.grpControls.Controls.Add(Me.ctrObjectRecords)
                    Me.ctrObjectRecords.Dock = DockStyle.Fill
                    Me.ctrObjectRecords.BringToFront()
                Else
                    Me.ctrObjectRecords.BringToFront()
                    Me.ctrObjectRecords.Visible = True
                End If

            Case InterfaceMethods.ObjectRecordsAdvancedSearch.ToDescriptionString
                If Me.ctrObjectRecordsAdvancedSearch Is Nothing Then
                    Me.ctrObjectRecordsAdvancedSearch = New ctrObjectRecordsAdvancedSearch
                    Me.grpControls.Controls.Add(Me.ctrObjectRecordsAdvancedSearch)
                    Me.ctrObjectRecordsAdvancedSearch.Dock = DockStyle.Fill
                    Me.ctrObjectRecordsAdvancedSearch.BringToFront()
                Else
                    Me.ctrObjectRecordsAdvancedSearch.BringToFront()
                    Me.ctrObjectRecordsAdvancedSearch.Visible = True
                End If

            Case InterfaceMethods.ObjectFieldGroups.ToDescriptionString
                If ctrObjectGroups Is Nothing Then
                    ctrObjectGroups = New ctrObjectFieldGroups
                    Me.grpControls.Controls.Add(ctrObjectGroups)
                    ctrObjectGroups.Dock = DockStyle.Fill
                    ctrObjectGroups.BringToFront()
                Else
                    ctrObjectGroups.BringToFront()
                    ctrObjectGroups.Visible = True
                End If

            Case InterfaceMethods.ObjectFieldGroupsByObjectId.ToDescriptionString
                If ctrObjectGroupsByObjectId Is Nothing Then
                    ctrObjectGroupsByObjectId = New ctrObjectFieldGroupsByObjectId
                    Me.grpControls.Controls.Add(ctrObjectGroupsByObjectId)
                    ctrObjectGroupsByObjectId.Dock = DockStyle.Fill
                    ctrObjectGroupsByObjectId.BringToFront()
                Else
                    ctrObjectGroupsByObjectId.BringToFront()
                    ctrObjectGroupsByObjectId.Visible = True
                End If

            ' ObjectFieldGroupByIds, with a singular Group, fills ctrObjectGroupsByIds, whose type
            ' is ctrObjectFieldGroupsByIds.
            Case InterfaceMethods.ObjectFieldGroupByIds.ToDescriptionString
                If ctrObjectGroupsByIds Is Nothing Then
                    ctrObjectGroupsByIds = New ctrObjectFieldGroupsByIds
                    Me.grpControls.Controls.Add(ctrObjectGroupsByIds)
                    ctrObjectGroupsByIds.Dock = DockStyle.Fill
                    ctrObjectGroupsByIds.BringToFront()
                Else
                    ctrObjectGroupsByIds.BringToFront()
                    ctrObjectGroupsByIds.Visible = True
                End If
#End Region

#Region "PropertyCard"

            ' This Case and the next fill two different property card fields,
            ' ctrPrCardGroupsAndFieldsById and ctrPrCardGroupsAndFieldsByParams, whose types are
            ' the ById and Settings panels.
            Case InterfaceMethods.GroupsAndFieldsById.ToDescriptionString
                If ctrPrCardGroupsAndFieldsById Is Nothing Then
                    ctrPrCardGroupsAndFieldsById = New ctrPropertyCardStructureByID
                    Me.grpControls.Controls.Add(ctrPrCardGroupsAndFieldsById)
                    ctrPrCardGroupsAndFieldsById.Dock = DockStyle.Fill
                    ctrPrCardGroupsAndFieldsById.BringToFront()
                Else
                    ctrPrCardGroupsAndFieldsById.BringToFront()
                    ctrPrCardGroupsAndFieldsById.Visible = True
                End If

            Case InterfaceMethods.GroupsAndFieldsSettings.ToDescriptionString
                If ctrPrCardGroupsAndFieldsByParams Is Nothing Then
                    ctrPrCardGroupsAndFieldsByParams = New ctrPropertyCardStructureSettings
                    Me.grpControls.Controls.Add(ctrPrCardGroupsAndFieldsByParams)
                    ctrPrCardGroupsAndFieldsByParams.Dock = DockStyle.Fill
                    ctrPrCardGroupsAndFieldsByParams.BringToFront()
                Else
                    ctrPrCardGroupsAndFieldsByParams.BringToFront()
                    ctrPrCardGroupsAndFieldsByParams.Visible = True
                End If

            ' RecordInfo is the last Case in the first PropertyCard region. FileInfo, from the
            ' same tree area, is handled much further down.
            Case InterfaceMethods.RecordInfo.ToDescriptionString
                If Me.ctrRecordInfo Is Nothing Then
                    Me.ctrRecordInfo = New ctrRecordInfo
                    Me.grpControls.Controls.Add(Me.ctrRecordInfo)
                    Me.ctrRecordInfo.Dock = DockStyle.Fill
                    Me.ctrRecordInfo.BringToFront()
                Else
                    Me.ctrRecordInfo.BringToFront()
                    Me.ctrRecordInfo.Visible = True
                End If

#End Region

#Region "BOM Methods"

            ' The BOM Methods region covers Configurations, Versions, Views and Variants, along
            ' with Sections and SpecialObjectSections from other tree areas. Region boundaries
            ' change nothing about which Case matches.
            Case InterfaceMethods.Configurations.ToDescriptionString
                If Me.ctrConfigurations Is Nothing Then
                    Me.ctrConfigurations = New ctrConfigurations
                    Me.grpControls.Controls.Add(Me.ctrConfigurations)
                    Me.ctrConfigurations.Dock = DockStyle.Fill
                    Me.ctrConfigurations.BringToFront()
                Else
                    Me.ctrConfigurations.BringToFront()
                    Me.ctrConfigurations.Visible = True
                End If

            Case InterfaceMethods.Versions.ToDescriptionString
                If Me.ctrVersions Is Nothing Then
                    Me.ctrVersions = New ctrVersions
                    Me.grpControls.Controls.Add(Me.ctrVersions)
                    Me.ctrVersions.Dock = DockStyle.Fill
                    Me.ctrVersions.BringToFront()
                Else
                    Me.ctrVersions.BringToFront()
                    Me.ctrVersions.Visible = True
                End If

            Case InterfaceMethods.Views.ToDescriptionString
                If Me.ctrViews Is Nothing Then
                    Me.ctrViews = New ctrViews
                    Me.grpControls.Controls.Add(Me.ctrViews)
                    Me.ctrViews.Dock = DockStyle.Fill
                    Me.ctrViews.BringToFront()
                Else
                    Me.ctrViews.BringToFront()
                    Me.ctrViews.Visible = True
                End If

            ' The Variants operation stores its ctrVariants panel in ctrTabs. HideAll hides it
            ' through that name.
            Case InterfaceMethods.Variants.ToDescriptionString
                If ctrTabs Is Nothing Then
                    ctrTabs = New ctrVariants
                    Me.grpControls.Controls.Add(ctrTabs)
                    ctrTabs.Dock = DockStyle.Fill
                    ctrTabs.BringToFront()
                Else
                    ctrTabs.BringToFront()
                    ctrTabs.Visible = True
                End If

            Case InterfaceMethods.Sections.ToDescriptionString
                If Me.ctrSections Is Nothing Then
                    Me.ctrSections = New ctrSections
                    Me.grpControls.Controls.Add(Me.ctrSections)
                    Me.ctrSections.Dock = DockStyle.Fill
                    Me.ctrSections.BringToFront()
                Else
                    Me.ctrSections.BringToFront()
                    Me.ctrSections.Visible = True
                End If

            ' SpecialObjectSections fills ctrSpecialObjects. The tree lists it under Objects_ even
            ' though the Case is in this region.
            Case InterfaceMethods.SpecialObjectSections.ToDescriptionString
                If Me.ctrSpecialObjects Is Nothing Then
                    Me.ctrSpecialObjects = New ctrSpecialObjects
                    Me.grpControls.Controls.Add(Me.ctrSpecialObjects)
                    Me.ctrSpecialObjects.Dock = DockStyle.Fill
                    Me.ctrSpecialObjects.BringToFront()
                Else
                    Me.ctrSpecialObjects.BringToFront()
                    Me.ctrSpecialObjects.Visible = True
                End If

            ' FormatView closes the BOM Methods region. Its panel is hidden in HideAll next to the
            ' other BOM panels.
            Case InterfaceMethods.FormatView.ToDescriptionString
                If Me.ctrFormatView Is Nothing Then
                    Me.ctrFormatView = New ctrFormatView
                    Me.grpControls.Controls.Add(Me.ctrFormatView)
                    Me.ctrFormatView.Dock = DockStyle.Fill
                    Me.ctrFormatView.BringToFront()
                Else
                    Me.ctrFormatView.BringToFront()
                    Me.ctrFormatView.Visible = True
                End If

#End Region

#Region "Fields"

            ' The Fields region holds Fields, which the tree lists under BOM, and
            ' SimpleSearchFields, which it lists under Objects_.
            Case InterfaceMethods.Fields.ToDescriptionString
                If Me.ctrFields Is Nothing Then
                    Me.ctrFields = New ctrFields
                    Me.grpControls.Controls.Add(Me.ctrFields)
                    Me.ctrFields.Dock = DockStyle.Fill
                    Me.ctrFields.BringToFront()
                Else
                    Me.ctrFields.BringToFront()
                    Me.ctrFields.Visible = True
                End If

            Case InterfaceMethods.SimpleSearchFields.ToDescriptionString
                If Me.ctrSimpleFieldSearch Is Nothing Then
                    Me.ctrSimpleFieldSearch = New ctrSimpleFieldSearch
                    Me.grpControls.Controls.Add(Me.ctrSimpleFieldSearch)
                    Me.ctrSimpleFieldSearch.Dock = DockStyle.Fill
                    Me.ctrSimpleFieldSearch.BringToFront()
                Else
                    Me.ctrSimpleFieldSearch.BringToFront()
                    Me.ctrSimpleFieldSearch.Visible = True
                End If

#End Region

#Region "Records"

            ' Recent fills ctrRecents, whose type is ctrRecent.
            Case InterfaceMethods.Recent.ToDescriptionString
                If ctrRecents Is Nothing Then
                    ctrRecents = New ctrRecent
                    Me.grpControls.Controls.Add(ctrRecents)
                    ctrRecents.Dock = DockStyle.Fill
                    ctrRecents.BringToFront()
                Else
                    ctrRecents.BringToFront()
                    ctrRecents.Visible = True
                End If

            Case InterfaceMethods.Shortcuts.ToDescriptionString
                If Me.ctrShortcuts Is Nothing Then
                    Me.ctrShortcuts = New ctrShortcuts
                    Me.grpControls.Controls.Add(Me.ctrShortcuts)
                    Me.ctrShortcuts.Dock = DockStyle.Fill
                    Me.ctrShortcuts.BringToFront()
                Else
                    Me.ctrShortcuts.BringToFront()
                    Me.ctrShortcuts.Visible = True
                End If

            Case InterfaceMethods.Records.ToDescriptionString
                If Me.ctrRecords Is Nothing Then
                    Me.ctrRecords = New ctrRecords
                    Me.grpControls.Controls.Add(Me.ctrRecords)
                    Me.ctrRecords.Dock = DockStyle.Fill
                    Me.ctrRecords.BringToFront()
                Else
                    Me.ctrRecords.BringToFront()
                    Me.ctrRecords.Visible = True
                End If

#End Region

#Region "BOM Where used"

            ' The two where-used operations have separate panels, so top-level and single-level
            ' lookups keep their own inputs.
            Case InterfaceMethods.WhereUsedTopLevels.ToDescriptionString
                If Me.ctrWhereUsedTopLevels Is Nothing Then
                    Me.ctrWhereUsedTopLevels = New ctrWhereUsedTopLevels
                    Me.grpControls.Controls.Add(Me.ctrWhereUsedTopLevels)
                    Me.ctrWhereUsedTopLevels.Dock = DockStyle.Fill
                    Me.ctrWhereUsedTopLevels.BringToFront()
                Else
                    Me.ctrWhereUsedTopLevels.BringToFront()
                    Me.ctrWhereUsedTopLevels.Visible = True
                End If

            Case InterfaceMethods.WhereUsedSingleLevel.ToDescriptionString
                If Me.ctrWhereUsedSingleLevel Is Nothing Then
                    Me.ctrWhereUsedSingleLevel = New ctrWhereUsedSingleLevel
                    Me.grpControls.Controls.Add(Me.ctrWhereUsedSingleLevel)
                    Me.ctrWhereUsedSingleLevel.Dock = DockStyle.Fill
                    Me.ctrWhereUsedSingleLevel.BringToFront()
                Else
                    Me.ctrWhereUsedSingleLevel.BringToFront()
                    Me.ctrWhereUsedSingleLevel.Visible = True
                End If

#End Region

#Region "Tasks"

            ' Selecting Tree fills ctrTasks with a ctrTree panel. The field name, not the type
            ' name, is what HideAll checks.
            Case InterfaceMethods.Tree.ToDescriptionString
                If ctrTasks Is Nothing Then
                    ctrTasks = New ctrTree
                    Me.grpControls.Controls.Add(ctrTasks)
                    ctrTasks.Dock = DockStyle.Fill
                    ctrTasks.BringToFront()
                Else
                    ctrTasks.BringToFront()
                    ctrTasks.Visible = True
                End If

            Case InterfaceMethods.TaskRecords.ToDescriptionString
                If Me.ctrTaskRecords Is Nothing Then
                    Me.ctrTaskRecords = New ctrTaskRecords
                    Me.grpControls.Controls.Add(Me.ctrTaskRecords)
                    Me.ctrTaskRecords.Dock = DockStyle.Fill
                    Me.ctrTaskRecords.BringToFront()
                Else
                    Me.ctrTaskRecords.BringToFront()
                    Me.ctrTaskRecords.Visible = True
                End If

            ' ReferenceFolder and the next Case are in the Tasks region here, while the tree lists
            ' them under Objects_.
            Case InterfaceMethods.ReferenceFolder.ToDescriptionString
                If Me.ctrReferenceFolder Is Nothing Then
                    Me.ctrReferenceFolder = New ctrReferenceFolder
                    Me.grpControls.Controls.Add(Me.ctrReferenceFolder)
                    Me.ctrReferenceFolder.Dock = DockStyle.Fill
                    Me.ctrReferenceFolder.BringToFront()
                Else
                    Me.ctrReferenceFolder.BringToFront()
                    Me.ctrReferenceFolder.Visible = True
                End If

            Case InterfaceMethods.ReferenceRecords.ToDescriptionString
                If Me.ctrReferenceRecords Is Nothing Then
                    Me.ctrReferenceRecords = New ctrReferenceRecords
                    Me.grpControls.Controls.Add(Me.ctrReferenceRecords)
                    Me.ctrReferenceRecords.Dock = DockStyle.Fill
                    Me.ctrReferenceRecords.BringToFront()
                Else
                    Me.ctrReferenceRecords.BringToFront()
                    Me.ctrReferenceRecords.Visible = True
                End If

#End Region

#Region "Related Files"

            ' The Related Files region mixes RelatedFiles from the Objects_ area with every child
            ' of the Files area.
            Case InterfaceMethods.RelatedFiles.ToDescriptionString
                If Me.ctrRelatedFiles Is Nothing Then
                    Me.ctrRelatedFiles = New ctrRelatedFiles
                    Me.grpControls.Controls.Add(Me.ctrRelatedFiles)
                    Me.ctrRelatedFiles.Dock = DockStyle.Fill
                    Me.ctrRelatedFiles.BringToFront()
                Else
                    Me.ctrRelatedFiles.BringToFront()
                    Me.ctrRelatedFiles.Visible = True
                End If

            Case InterfaceMethods.FileVersion.ToDescriptionString
                If Me.ctrFileVersion Is Nothing Then
                    Me.ctrFileVersion = New ctrFileVersion
                    Me.grpControls.Controls.Add(Me.ctrFileVersion)
                    Me.ctrFileVersion.Dock = DockStyle.Fill
                    Me.ctrFileVersion.BringToFront()
                Else
                    Me.ctrFileVersion.BringToFront()
                    Me.ctrFileVersion.Visible = True
                End If

            Case InterfaceMethods.PrimaryFile.ToDescriptionString
                If Me.ctrPrimaryFile Is Nothing Then
                    Me.ctrPrimaryFile = New ctrPrimaryFile
                    Me.grpControls.Controls.Add(Me.ctrPrimaryFile)
                    Me.ctrPrimaryFile.Dock = DockStyle.Fill
                    Me.ctrPrimaryFile.BringToFront()
                Else
                    Me.ctrPrimaryFile.BringToFront()
                    Me.ctrPrimaryFile.Visible = True
                End If

            ' ExportTemplates fills ctrTemplates, whose type is ctrExportTemplates.
            Case InterfaceMethods.ExportTemplates.ToDescriptionString
                If ctrTemplates Is Nothing Then
                    ctrTemplates = New ctrExportTemplates
                    Me.grpControls.Controls.Add(ctrTemplates)
                    ctrTemplates.Dock = DockStyle.Fill
                    ctrTemplates.BringToFront()
                Else
                    ctrTemplates.BringToFront()
                    ctrTemplates.Visible = True
                End If

            Case InterfaceMethods.ExportFilesWithTemplate.ToDescriptionString
                If ctrFiles Is Nothing Then
                    ctrFiles = New ctrExportFilesWithTemplate
                    Me.grpControls.Controls.Add(ctrFiles)
                    ctrFiles.Dock = DockStyle.Fill
                    ctrFiles.BringToFront()
                Else
                    ctrFiles.BringToFront()
                    ctrFiles.Visible = True
                End If

            Case InterfaceMethods.ExportRelatedFilesAll.ToDescriptionString
                If ctrAllRelatedFiles Is Nothing Then
                    ctrAllRelatedFiles = New ctrExportRelatedFilesAll
                    Me.grpControls.Controls.Add(ctrAllRelatedFiles)
                    ctrAllRelatedFiles.Dock = DockStyle.Fill
                    ctrAllRelatedFiles.BringToFront()
                Else
                    ctrAllRelatedFiles.BringToFront()
                    ctrAllRelatedFiles.Visible = True
                End If

            Case InterfaceMethods.ExportRelatedFilesSpecific.ToDescriptionString
                If ctrFSRelatedFiles Is Nothing Then
                    ctrFSRelatedFiles = New ctrExportRelatedFilesSpecific
                    Me.grpControls.Controls.Add(ctrFSRelatedFiles)
                    ctrFSRelatedFiles.Dock = DockStyle.Fill
                    ctrFSRelatedFiles.BringToFront()
                Else
                    ctrFSRelatedFiles.BringToFront()
                    ctrFSRelatedFiles.Visible = True
                End If

            Case InterfaceMethods.FilePath.ToDescriptionString
                If ctrFilesPath Is Nothing Then
                    ctrFilesPath = New ctrFilePath
                    Me.grpControls.Controls.Add(ctrFilesPath)
                    ctrFilesPath.Dock = DockStyle.Fill
                    ctrFilesPath.BringToFront()
                Else
                    ctrFilesPath.BringToFront()
                    ctrFilesPath.Visible = True
                End If

#End Region

            ' The Case for ObjectRecordValues stands between regions. Select Case ignores #Region
            ' lines, so it is matched like any other Case.
            Case InterfaceMethods.ObjectRecordValues.ToDescriptionString
                If Me.ctrObjectRecordValues Is Nothing Then
                    Me.ctrObjectRecordValues = New ctrObjectRecordValues
                    Me.grpControls.Controls.Add(Me.ctrObjectRecordValues)
                    Me.ctrObjectRecordValues.Dock = DockStyle.Fill
                    Me.ctrObjectRecordValues.BringToFront()
                Else
                    Me.ctrObjectRecordValues.BringToFront()
                    Me.ctrObjectRecordValues.Visible = True
                End If

#Region "PropertyCard"
            ' A second region with the same PropertyCard name. Region names only group lines in
            ' the editor and need not be unique.
            Case InterfaceMethods.FileInfo.ToDescriptionString
                If Me.ctrFileInfo Is Nothing Then
                    Me.ctrFileInfo = New ctrFileInfo
                    Me.grpControls.Controls.Add(Me.ctrFileInfo)
                    Me.ctrFileInfo.Dock = DockStyle.Fill
                    Me.ctrFileInfo.BringToFront()
                Else
                    Me.ctrFileInfo.BringToFront()
                    Me.ctrFileInfo.Visible = True
                End If

#End Region

#Region " Save "

            ' Save and Update Cases alternate in this region by kind, while the tree splits them
            ' into two areas. Each Case still fills only its own field.
            Case InterfaceMethods.SaveRecord.ToDescriptionString
                If Me.ctrRecordSave Is Nothing Then
                    Me.ctrRecordSave = New ctrRecordSave
                    Me.grpControls.Controls.Add(Me.ctrRecordSave)
                    Me.ctrRecordSave.Dock = DockStyle.Fill
                    Me.ctrRecordSave.BringToFront()
                Else
                    Me.ctrRecordSave.BringToFront()
                    Me.ctrRecordSave.Visible = True
                End If

            ' ctrRecordUpdate is separate from ctrRecordSave, so switching between Save Record and
            ' Update Record keeps both panels' typed values.
            Case InterfaceMethods.UpdateRecord.ToDescriptionString
                If Me.ctrRecordUpdate Is Nothing Then
                    Me.ctrRecordUpdate = New ctrRecordUpdate
                    Me.grpControls.Controls.Add(Me.ctrRecordUpdate)
                    Me.ctrRecordUpdate.Dock = DockStyle.Fill
                    Me.ctrRecordUpdate.BringToFront()
                Else
                    Me.ctrRecordUpdate.BringToFront()
                    Me.ctrRecordUpdate.Visible = True
                End If

            Case InterfaceMethods.SaveDocument.ToDescriptionString
                If Me.ctrDocumentSave Is Nothing Then
                    Me.ctrDocumentSave = New ctrDocumentSave
                    Me.grpControls.Controls.Add(Me.ctrDocumentSave)
                    Me.ctrDocumentSave.Dock = DockStyle.Fill
                    Me.ctrDocumentSave.BringToFront()
                Else
                    Me.ctrDocumentSave.BringToFront()
                    Me.ctrDocumentSave.Visible = True
                End If

            Case InterfaceMethods.UpdateDocument.ToDescriptionString
                If Me.ctrDocumentUpdate Is Nothing Then
                    Me.ctrDocumentUpdate = New ctrDocumentUpdate
                    Me.grpControls.Controls.Add(Me.ctrDocumentUpdate)
                    Me.ctrDocumentUpdate.Dock = DockStyle.Fill
                    Me.ctrDocumentUpdate.BringToFront()
                Else
                    Me.ctrDocumentUpdate.BringToFront()
                    Me.ctrDocumentUpdate.Visible = True
                End If

            Case InterfaceMethods.SaveProject.ToDescriptionString
                If Me.ctrProjectSave Is Nothing Then
                    Me.ctrProjectSave = New ctrProjectSave
                    Me.grpControls.Controls.Add(Me.ctrProjectSave)
                    Me.ctrProjectSave.Dock = DockStyle.Fill
                    Me.ctrProjectSave.BringToFront()
                Else
                    Me.ctrProjectSave.BringToFront()
                    Me.ctrProjectSave.Visible = True
                End If

            Case InterfaceMethods.UpdateProject.ToDescriptionString
                If Me.ctrProjectUpdate Is Nothing Then
                    Me.ctrProjectUpdate = New ctrProjectUpdate
                    Me.grpControls.Controls.Add(Me.ctrProjectUpdate)
                    Me.ctrProjectUpdate.Dock = DockStyle.Fill
                    Me.ctrProjectUpdate.BringToFront()
                Else
                    Me.ctrProjectUpdate.BringToFront()
                    Me.ctrProjectUpdate.Visible = True
                End If

            Case InterfaceMethods.SaveProcess.ToDescriptionString
                If Me.ctrProcessSave Is Nothing Then
                    Me.ctrProcessSave = New ctrProcessSave
                    Me.grpControls.Controls.Add(Me.ctrProcessSave)
                    Me.ctrProcessSave.Dock = DockStyle.Fill
                    Me.ctrProcessSave.BringToFront()
                Else
                    Me.ctrProcessSave.BringToFront()
                    Me.ctrProcessSave.Visible = True
                End If

            Case InterfaceMethods.UpdateProcess.ToDescriptionString
                If Me.ctrProcessUpdate Is Nothing Then
                    Me.ctrProcessUpdate = New ctrProcessUpdate
                    Me.grpControls.Controls.Add(Me.ctrProcessUpdate)
                    Me.ctrProcessUpdate.Dock = DockStyle.Fill
                    Me.ctrProcessUpdate.BringToFront()
                Else
                    Me.ctrProcessUpdate.BringToFront()
                    Me.ctrProcessUpdate.Visible = True
                End If

            Case InterfaceMethods.SaveCase.ToDescriptionString
                If Me.ctrCaseSave Is Nothing Then
                    Me.ctrCaseSave = New ctrCaseSave
                    Me.grpControls.Controls.Add(Me.ctrCaseSave)
                    Me.ctrCaseSave.Dock = DockStyle.Fill
                    Me.ctrCaseSave.BringToFront()
                Else
                    Me.ctrCaseSave.BringToFront()
                    Me.ctrCaseSave.Visible = True
                End If

            Case InterfaceMethods.UpdateCase.ToDescriptionString
                If Me.ctrCaseUpdate Is Nothing Then
                    Me.ctrCaseUpdate = New ctrCaseUpdate
                    Me.grpControls.Controls.Add(Me.ctrCaseUpdate)
                    Me.ctrCaseUpdate.Dock = DockStyle.Fill
                    Me.ctrCaseUpdate.BringToFront()
                Else
                    Me.ctrCaseUpdate.BringToFront()
                    Me.ctrCaseUpdate.Visible = True
                End If

            ' The CRM pair closes the Save region. Each CRM operation keeps its own panel like the
            ' other kinds.
            Case InterfaceMethods.SaveCRM.ToDescriptionString
                If Me.ctrCRMSave Is Nothing Then
                    Me.ctrCRMSave = New ctrCRMSave
                    Me.grpControls.Controls.Add(Me.ctrCRMSave)
                    Me.ctrCRMSave.Dock = DockStyle.Fill
                    Me.ctrCRMSave.BringToFront()
                Else
                    Me.ctrCRMSave.BringToFront()
                    Me.ctrCRMSave.Visible = True
                End If

            Case InterfaceMethods.UpdateCRM.ToDescriptionString
                If Me.ctrCRMUpdate Is Nothing Then
                    Me.ctrCRMUpdate = New ctrCRMUpdate
                    Me.grpControls.Controls.Add(Me.ctrCRMUpdate)
                    Me.ctrCRMUpdate.Dock = DockStyle.Fill
                    Me.ctrCRMUpdate.BringToFront()
                Else
                    Me.ctrCRMUpdate.BringToFront()
                    Me.ctrCRMUpdate.Visible = True
                End If

#End Region

#Region "Project"

            Case InterfaceMethods.AddResources.ToDescriptionString
                ' One ctrProjects instance serves both Add Resources and Remove Resources.
                ' IsForAddResource and the label are set on every selection, in both branches,
                ' because whichever of the two operations was chosen last decides the mode. On
                ' first creation the control keeps its own initial inputs; the reset to defaults
                ' happens only in the Else branch.
                If Me.ctrProjects Is Nothing Then
                    Me.ctrProjects = New ctrProjects
                    ' The mode flag is set before the panel is added to grpControls. On first
                    ' creation from Add Resources the panel starts in add mode.
                    Me.ctrProjects.IsForAddResource = True
                    ' lblDescription is a child control of ctrProjects, reached directly from
                    ' here. Its text is the only on-screen sign of which mode the shared panel is
                    ' in.
                    Me.ctrProjects.lblDescription.Text = "Add Resources in stages"
                    Me.grpControls.Controls.Add(Me.ctrProjects)
                    Me.ctrProjects.Dock = DockStyle.Fill
                    Me.ctrProjects.BringToFront()
                Else
                    Me.ctrProjects.BringToFront()
                    Me.ctrProjects.Visible = True
                    Me.ctrProjects.IsForAddResource = True
                    Me.ctrProjects.lblDescription.Text = "Add Resources in stages"
                    ' These lines reset the object and record ids to 1 and clear the user ids
                    ' whenever the shared panel is shown again. Values entered for adding
                    ' therefore do not carry over into removing, or the other way round. The same
                    ' reset also happens when the same operation is chosen again after a different
                    ' one.
                    Me.ctrProjects.numObjectId.Value = 1
                    ' With numObjectId, numRecordId is set back to 1 on reselection. Example:
                    ' record id 42 typed under Add Resources reads 1 after switching to Remove
                    ' Resources.
                    Me.ctrProjects.numRecordId.Value = 1
                    ' The user id list is emptied so that ids typed for one mode are not submitted
                    ' by the other.
                    Me.ctrProjects.txtUserIds.Text = ""
                End If

            Case InterfaceMethods.RemoveResources.ToDescriptionString
                ' This is the same instance as in the Add Resources case. The flag must be False
                ' here so the shared panel acts in remove mode, and the Else branch applies the
                ' same input reset.
                If Me.ctrProjects Is Nothing Then
                    Me.ctrProjects = New ctrProjects
                    ' On first creation from Remove Resources, the label is set before the panel
                    ' joins grpControls and the flag after it.
                    Me.ctrProjects.lblDescription.Text = "Remove Resources in stages"
                    Me.grpControls.Controls.Add(Me.ctrProjects)
                    Me.ctrProjects.Dock = DockStyle.Fill
                    ' IsForAddResource is set to False explicitly on creation here, so remove mode
                    ' does not depend on the control's starting value of the flag.
                    Me.ctrProjects.IsForAddResource = False
                    Me.ctrProjects.BringToFront()
                Else
                    Me.ctrProjects.BringToFront()
                    Me.ctrProjects.Visible = True
                    Me.ctrProjects.IsForAddResource = False
                    Me.ctrProjects.lblDescription.Text = "Remove Resources in stages"
                    Me.ctrProjects.numObjectId.Value = 1
                    Me.ctrProjects.numRecordId.Value = 1
                    Me.ctrProjects.txtUserIds.Text = ""
                End If

            Case InterfaceMethods.AddProcessItems.ToDescriptionString
                ' ctrProcesses is likewise shared by Add Process Items and Remove Process Items,
                ' with IsForAddItems choosing the mode on each selection. Unlike the project
                ' panels, its inputs are not reset here, so whatever was typed for one mode is
                ' still there after switching to the other.
                If Me.ctrProcesses Is Nothing Then
                    Me.ctrProcesses = New ctrProcesses
                    ' First creation from Add Process Items sets add mode before the panel is
                    ' added to the group box.
                    Me.ctrProcesses.IsForAddItems = True
                    Me.ctrProcesses.lblDescription.Text = "Add affected item in processes"
                    Me.grpControls.Controls.Add(Me.ctrProcesses)
                    Me.ctrProcesses.Dock = DockStyle.Fill
                    Me.ctrProcesses.BringToFront()
                Else
                    Me.ctrProcesses.BringToFront()
                    Me.ctrProcesses.Visible = True
                    ' Reselection sets the flag again. The last of the two process operations
                    ' chosen decides the mode.
                    Me.ctrProcesses.IsForAddItems = True
                    Me.ctrProcesses.lblDescription.Text = "Add affected item in processes"
                End If

            Case InterfaceMethods.RemoveProcessItems.ToDescriptionString
                ' This is the same ctrProcesses instance as the case above. Only the flag and the
                ' label change.
                If Me.ctrProcesses Is Nothing Then
                    Me.ctrProcesses = New ctrProcesses
                    Me.ctrProcesses.lblDescription.Text = "Remove affected item in processes"
                    Me.grpControls.Controls.Add(Me.ctrProcesses)
                    Me.ctrProcesses.Dock = DockStyle.Fill
                    ' As with the project panel, remove mode is set explicitly when the shared
                    ' panel is first created from this Case.
                    Me.ctrProcesses.IsForAddItems = False
                    Me.ctrProcesses.BringToFront()
                Else
                    Me.ctrProcesses.BringToFront()
                    Me.ctrProcesses.Visible = True
                    Me.ctrProcesses.IsForAddItems = False
                    Me.ctrProcesses.lblDescription.Text = "Remove affected item in processes"
                End If


            Case InterfaceMethods.GetProcessItems.ToDescriptionString
                ' ctrProcessesItems serves only Get Process Items. Its label is still set in both
                ' branches, so it reads the same whether the panel is new or reused.
                If Me.ctrProcessesItems Is Nothing Then
                    Me.ctrProcessesItems = New ctrProcessesItems
                    ' Set before the panel is added, so the label reads correctly when the panel
                    ' first appears.
                    Me.ctrProcessesItems.lblDescription.Text = "Get affected item in processes"
                    Me.grpControls.Controls.Add(Me.ctrProcessesItems)
                    Me.ctrProcessesItems.Dock = DockStyle.Fill
                    Me.ctrProcessesItems.BringToFront()
                Else
                    Me.ctrProcessesItems.BringToFront()
                    Me.ctrProcessesItems.Visible = True
                    Me.ctrProcessesItems.lblDescription.Text = "Get affected item in processes"
                End If

            Case InterfaceMethods.AddDeliverables.ToDescriptionString
                ' ctrProjectsDeliverables is shared by Add Deliverables and Remove Deliverables.
                ' IsForAddItems and the label are set on every selection. In the Else branch the
                ' four ids go back to 1 and the record id list is cleared, so one mode's input
                ' does not leak into the other.
                If Me.ctrProjectsDeliverables Is Nothing Then
                    Me.ctrProjectsDeliverables = New ctrProjectsDeliverables
                    Me.ctrProjectsDeliverables.IsForAddItems = True
                    Me.ctrProjectsDeliverables.lblDescription.Text = "Add deliverables item in project stage"
                    Me.grpControls.Controls.Add(Me.ctrProjectsDeliverables)
                    Me.ctrProjectsDeliverables.Dock = DockStyle.Fill
                    Me.ctrProjectsDeliverables.BringToFront()
                Else
                    Me.ctrProjectsDeliverables.BringToFront()
                    Me.ctrProjectsDeliverables.Visible = True
                    Me.ctrProjectsDeliverables.IsForAddItems = True
                    Me.ctrProjectsDeliverables.lblDescription.Text = "Add deliverables item in project stage"
                    ' Example: a stage id of 5 and record ids typed for Add Deliverables show
                    ' stage id 1 and an empty list after Remove Deliverables is chosen. The child
                    ' object, object and record ids also return to 1.
                    Me.ctrProjectsDeliverables.numChildObjectId.Value = 1
                    Me.ctrProjectsDeliverables.numObjectId.Value = 1
                    Me.ctrProjectsDeliverables.numRecordId.Value = 1
                    Me.ctrProjectsDeliverables.numStageId.Value = 1
                    Me.ctrProjectsDeliverables.txtRecordIds.Text = ""
                End If

            Case InterfaceMethods.RemoveDeliverables.ToDescriptionString
                ' This is the same instance as in the Add Deliverables case. It is set to remove
                ' mode here and gets the same reset in the Else branch.
                If Me.ctrProjectsDeliverables Is Nothing Then
                    Me.ctrProjectsDeliverables = New ctrProjectsDeliverables
                    Me.ctrProjectsDeliverables.lblDescription.Text = "Remove deliverables item in project stage"
                    Me.grpControls.Controls.Add(Me.ctrProjectsDeliverables)
                    Me.ctrProjectsDeliverables.Dock = DockStyle.Fill
                    ' IsForAddItems is set to False explicitly when Remove Deliverables creates
                    ' the shared panel, so it does not rely on the control's starting value.
                    Me.ctrProjectsDeliverables.IsForAddItems = False
                    Me.ctrProjectsDeliverables.BringToFront()
                Else
                    Me.ctrProjectsDeliverables.BringToFront()
                    Me.ctrProjectsDeliverables.Visible = True
                    Me.ctrProjectsDeliverables.IsForAddItems = False
                    Me.ctrProjectsDeliverables.lblDescription.Text = "Remove deliverables item in project stage"
                    ' The same four ids and the record id list as in the Add Deliverables Case are
                    ' reset, so the two modes start from identical inputs.
                    Me.ctrProjectsDeliverables.numChildObjectId.Value = 1
                    Me.ctrProjectsDeliverables.numObjectId.Value = 1
                    Me.ctrProjectsDeliverables.numRecordId.Value = 1
                    Me.ctrProjectsDeliverables.numStageId.Value = 1
                    Me.ctrProjectsDeliverables.txtRecordIds.Text = ""
                End If
#End Region

            ' This Case and the next two sit outside any region. AddRelatedFiles fills
            ' ctrAddRelatedFiles, separate from the RelatedFiles panel above.
            Case InterfaceMethods.AddRelatedFiles.ToDescriptionString
                If Me.ctrAddRelatedFiles Is Nothing Then
                    Me.ctrAddRelatedFiles = New ctrAddRelatedFiles
                    Me.grpControls.Controls.Add(Me.ctrAddRelatedFiles)
                    Me.ctrAddRelatedFiles.Dock = DockStyle.Fill
                    Me.ctrAddRelatedFiles.BringToFront()
                Else
                    Me.ctrAddRelatedFiles.BringToFront()
                    Me.ctrAddRelatedFiles.Visible = True
                End If

            Case InterfaceMethods.AddReferences.ToDescriptionString
                If Me.ctrAddReferences Is Nothing Then
                    Me.ctrAddReferences = New ctrAddReferences
                    Me.grpControls.Controls.Add(Me.ctrAddReferences)
                    Me.ctrAddReferences.Dock = DockStyle.Fill
                    Me.ctrAddReferences.BringToFront()
                Else
                    Me.ctrAddReferences.BringToFront()
                    Me.ctrAddReferences.Visible = True
                End If

            Case InterfaceMethods.CreateLinkedRecords.ToDescriptionString
                If Me.ctrCreateLinkedRecords Is Nothing Then
                    Me.ctrCreateLinkedRecords = New ctrCreateLinkedRecords
                    Me.grpControls.Controls.Add(Me.ctrCreateLinkedRecords)
                    Me.ctrCreateLinkedRecords.Dock = DockStyle.Fill
                    Me.ctrCreateLinkedRecords.BringToFront()
                Else
                    Me.ctrCreateLinkedRecords.BringToFront()
                    Me.ctrCreateLinkedRecords.Visible = True
                End If

            ' ChangeSourceConfiguration fills ctrUpdateBomVariant. The field name does not follow
            ' the operation name.
            Case InterfaceMethods.ChangeSourceConfiguration.ToDescriptionString
                If Me.ctrUpdateBomVariant Is Nothing Then
                    Me.ctrUpdateBomVariant = New ctrUpdateBomVariant
                    Me.grpControls.Controls.Add(Me.ctrUpdateBomVariant)
                    Me.ctrUpdateBomVariant.Dock = DockStyle.Fill
                    Me.ctrUpdateBomVariant.BringToFront()
                Else
                    Me.ctrUpdateBomVariant.BringToFront()
                    Me.ctrUpdateBomVariant.Visible = True
                End If

            ' ChangeQuantity fills the field spelled ctrBomChangeQuatity.
            Case InterfaceMethods.ChangeQuantity.ToDescriptionString
                If Me.ctrBomChangeQuatity Is Nothing Then
                    Me.ctrBomChangeQuatity = New ctrBomChangeQuatity
                    Me.grpControls.Controls.Add(Me.ctrBomChangeQuatity)
                    Me.ctrBomChangeQuatity.Dock = DockStyle.Fill
                    Me.ctrBomChangeQuatity.BringToFront()
                Else
                    Me.ctrBomChangeQuatity.BringToFront()
                    Me.ctrBomChangeQuatity.Visible = True
                End If

            Case InterfaceMethods.ChangeMarkers.ToDescriptionString
                If Me.ctrBomChangeMarkers Is Nothing Then
                    Me.ctrBomChangeMarkers = New ctrBomChangeMarkers
                    Me.grpControls.Controls.Add(Me.ctrBomChangeMarkers)
                    Me.ctrBomChangeMarkers.Dock = DockStyle.Fill
                    Me.ctrBomChangeMarkers.BringToFront()
                Else
                    Me.ctrBomChangeMarkers.BringToFront()
                    Me.ctrBomChangeMarkers.Visible = True
                End If

            ' AddBomAddTextLines fills ctrBomAddTextLine.
            Case InterfaceMethods.AddBomAddTextLines.ToDescriptionString
                If Me.ctrBomAddTextLine Is Nothing Then
                    Me.ctrBomAddTextLine = New ctrBomAddTextLine
                    Me.grpControls.Controls.Add(Me.ctrBomAddTextLine)
                    Me.ctrBomAddTextLine.Dock = DockStyle.Fill
                    Me.ctrBomAddTextLine.BringToFront()
                Else
                    Me.ctrBomAddTextLine.BringToFront()
                    Me.ctrBomAddTextLine.Visible = True
                End If

            Case InterfaceMethods.AddBomItems.ToDescriptionString
                If Me.ctrBomAddItems Is Nothing Then
                    Me.ctrBomAddItems = New ctrBomAddItems
                    Me.grpControls.Controls.Add(Me.ctrBomAddItems)
                    Me.ctrBomAddItems.Dock = DockStyle.Fill
                    Me.ctrBomAddItems.BringToFront()
                Else
                    Me.ctrBomAddItems.BringToFront()
                    Me.ctrBomAddItems.Visible = True
                End If

            Case InterfaceMethods.RemoveBomItems.ToDescriptionString
                If Me.ctrBomRemoveItems Is Nothing Then
                    Me.ctrBomRemoveItems = New ctrBomRemoveItems
                    Me.grpControls.Controls.Add(Me.ctrBomRemoveItems)
                    Me.ctrBomRemoveItems.Dock = DockStyle.Fill
                    Me.ctrBomRemoveItems.BringToFront()
                Else
                    Me.ctrBomRemoveItems.BringToFront()
                    Me.ctrBomRemoveItems.Visible = True
                End If

            ' SaveBomItem belongs to the BOM area. Its ctrBomSave panel is distinct from the
            ' panels of the Save area.
            Case InterfaceMethods.SaveBomItem.ToDescriptionString
                If Me.ctrBomSave Is Nothing Then
                    Me.ctrBomSave = New ctrBomSave
                    Me.grpControls.Controls.Add(Me.ctrBomSave)
                    Me.ctrBomSave.Dock = DockStyle.Fill
                    Me.ctrBomSave.BringToFront()
                Else
                    Me.ctrBomSave.BringToFront()
                    Me.ctrBomSave.Visible = True
                End If
            ' GetProjectStages has its own panel, so selecting it does not change ctrProjects'
            ' IsForAddResource or its inputs.
            Case InterfaceMethods.GetProjectStages.ToDescriptionString
                If Me.ctrProjectStages Is Nothing Then
                    Me.ctrProjectStages = New ctrProjectStages
                    Me.grpControls.Controls.Add(Me.ctrProjectStages)
                    Me.ctrProjectStages.Dock = DockStyle.Fill
                    Me.ctrProjectStages.BringToFront()
                Else
                    Me.ctrProjectStages.BringToFront()
                    Me.ctrProjectStages.Visible = True
                End If

            ' GetProjectTemplates fills ctrProjectTemplate, accessed here without Me.
            Case InterfaceMethods.GetProjectTemplates.ToDescriptionString
                If ctrProjectTemplate Is Nothing Then
                    ctrProjectTemplate = New ctrProjectTemplates
                    Me.grpControls.Controls.Add(ctrProjectTemplate)
                    ctrProjectTemplate.Dock = DockStyle.Fill
                    ctrProjectTemplate.BringToFront()
                Else
                    ctrProjectTemplate.BringToFront()
                    ctrProjectTemplate.Visible = True
                End If

            ' The four check-out and check-in Cases each fill their own field. Batch and single
            ' operations are separate panels.
            Case InterfaceMethods.CheckOutBatch.ToDescriptionString
                If Me.ctrPerformCheckOutBatch Is Nothing Then
                    Me.ctrPerformCheckOutBatch = New ctrPerformCheckOutBatch
                    Me.grpControls.Controls.Add(Me.ctrPerformCheckOutBatch)
                    Me.ctrPerformCheckOutBatch.Dock = DockStyle.Fill
                    Me.ctrPerformCheckOutBatch.BringToFront()
                Else
                    Me.ctrPerformCheckOutBatch.BringToFront()
                    Me.ctrPerformCheckOutBatch.Visible = True
                End If

            Case InterfaceMethods.CheckInBatch.ToDescriptionString
                If Me.ctrPerformCheckInBatch Is Nothing Then
                    Me.ctrPerformCheckInBatch = New ctrPerformCheckInBatch
                    Me.grpControls.Controls.Add(Me.ctrPerformCheckInBatch)
                    Me.ctrPerformCheckInBatch.Dock = DockStyle.Fill
                    Me.ctrPerformCheckInBatch.BringToFront()
                Else
                    Me.ctrPerformCheckInBatch.BringToFront()
                    Me.ctrPerformCheckInBatch.Visible = True
                End If

            ' CheckOut is matched before CheckIn here, while the tree lists CheckOut first as
            ' well. Their order here matters only if the two descriptions were equal.
            Case InterfaceMethods.CheckOut.ToDescriptionString
                If Me.ctrPerformCheckOut Is Nothing Then
                    Me.ctrPerformCheckOut = New ctrPerformCheckOut
                    Me.grpControls.Controls.Add(Me.ctrPerformCheckOut)
                    Me.ctrPerformCheckOut.Dock = DockStyle.Fill
                    Me.ctrPerformCheckOut.BringToFront()
                Else
                    Me.ctrPerformCheckOut.BringToFront()
                    Me.ctrPerformCheckOut.Visible = True
                End If

            Case InterfaceMethods.CheckIn.ToDescriptionString
                If Me.ctrPerformCheckIn Is Nothing Then
                    Me.ctrPerformCheckIn = New ctrPerformCheckIn
                    Me.grpControls.Controls.Add(Me.ctrPerformCheckIn)
                    Me.ctrPerformCheckIn.Dock = DockStyle.Fill
                    Me.ctrPerformCheckIn.BringToFront()
                Else
                    Me.ctrPerformCheckIn.BringToFront()
                    Me.ctrPerformCheckIn.Visible = True
                End If
            ' GetFiledInfo fills ctrFieldInfo. This is the last Case outside the Users and groups
            ' region.
            Case InterfaceMethods.GetFiledInfo.ToDescriptionString
                If Me.ctrFieldInfo Is Nothing Then
                    Me.ctrFieldInfo = New ctrFieldInfo
                    Me.grpControls.Controls.Add(Me.ctrFieldInfo)
                    Me.ctrFieldInfo.Dock = DockStyle.Fill
                    Me.ctrFieldInfo.BringToFront()
                Else
                    Me.ctrFieldInfo.BringToFront()
                    Me.ctrFieldInfo.Visible = True
                End If
#Region "Users and groups"
            ' Each Case in this region follows the same create-or-show pattern with its own field.
            ' None of them sets mode flags or resets inputs.
            Case InterfaceMethods.AddUser.ToDescriptionString
                If Me.ctrAddUser Is Nothing Then
                    Me.ctrAddUser = New ctrAddUser
                    Me.grpControls.Controls.Add(Me.ctrAddUser)
                    Me.ctrAddUser.Dock = DockStyle.Fill
                    Me.ctrAddUser.BringToFront()
                Else
                    Me.ctrAddUser.BringToFront()
                    Me.ctrAddUser.Visible = True
                End If
            Case InterfaceMethods.UpdateUser.ToDescriptionString
                If Me.ctrUpdateUser Is Nothing Then
                    Me.ctrUpdateUser = New ctrUpdateUser
                    Me.grpControls.Controls.Add(Me.ctrUpdateUser)
                    Me.ctrUpdateUser.Dock = DockStyle.Fill
                    Me.ctrUpdateUser.BringToFront()
                Else
                    Me.ctrUpdateUser.BringToFront()
                    Me.ctrUpdateUser.Visible = True
                End If
            ' The Case uses the member spelled GetUserAndGrups, which AddMethodsToTree also uses,
            ' so the texts match.
            Case InterfaceMethods.GetUserAndGrups.ToDescriptionString
                If Me.ctrGetUserAndGroups Is Nothing Then
                    Me.ctrGetUserAndGroups = New ctrGetUserAndGroups
                    Me.grpControls.Controls.Add(Me.ctrGetUserAndGroups)
                    Me.ctrGetUserAndGroups.Dock = DockStyle.Fill
                    Me.ctrGetUserAndGroups.BringToFront()
                Else
                    Me.ctrGetUserAndGroups.BringToFront()
                    Me.ctrGetUserAndGroups.Visible = True
                End If
            Case InterfaceMethods.AddUserToGroup.ToDescriptionString
                If Me.ctrAddUserToGroup Is Nothing Then
                    Me.ctrAddUserToGroup = New ctrAddUserToGroup
                    Me.grpControls.Controls.Add(Me.ctrAddUserToGroup)
                    Me.ctrAddUserToGroup.Dock = DockStyle.Fill
                    Me.ctrAddUserToGroup.BringToFront()
                Else
                    Me.ctrAddUserToGroup.BringToFront()
                    Me.ctrAddUserToGroup.Visible = True
                End If
            Case InterfaceMethods.AddGroup.ToDescriptionString
                If Me.ctrAddGroup Is Nothing Then
                    Me.ctrAddGroup = New ctrAddGroup
                    Me.grpControls.Controls.Add(Me.ctrAddGroup)
                    Me.ctrAddGroup.Dock = DockStyle.Fill
                    Me.ctrAddGroup.BringToFront()
                Else
                    Me.ctrAddGroup.BringToFront()
                    Me.ctrAddGroup.Visible = True
                End If
            Case InterfaceMethods.DeleteGroup.ToDescriptionString
                If Me.ctrDeleteGroup Is Nothing Then
                    Me.ctrDeleteGroup = New ctrDeleteGroup
                    Me.grpControls.Controls.Add(Me.ctrDeleteGroup)
                    Me.ctrDeleteGroup.Dock = DockStyle.Fill
                    Me.ctrDeleteGroup.BringToFront()
                Else
                    Me.ctrDeleteGroup.BringToFront()
                    Me.ctrDeleteGroup.Visible = True
                End If
            Case InterfaceMethods.DeleteUsers.ToDescriptionString
                If Me.ctrDeleteUsers Is Nothing Then
                    Me.ctrDeleteUsers = New ctrDeleteUsers
                    Me.grpControls.Controls.Add(Me.ctrDeleteUsers)
                    Me.ctrDeleteUsers.Dock = DockStyle.Fill
                    Me.ctrDeleteUsers.BringToFront()
                Else
                    Me.ctrDeleteUsers.BringToFront()
                    Me.ctrDeleteUsers.Visible = True
                End If
            ' EnableDisableUsers fills the field spelled ctrEnalbleDisableUsers.
            Case InterfaceMethods.EnableDisableUsers.ToDescriptionString
                If Me.ctrEnalbleDisableUsers Is Nothing Then
                    Me.ctrEnalbleDisableUsers = New ctrEnalbleDisableUsers
                    Me.grpControls.Controls.Add(Me.ctrEnalbleDisableUsers)
                    Me.ctrEnalbleDisableUsers.Dock = DockStyle.Fill
                    Me.ctrEnalbleDisableUsers.BringToFront()
                Else
                    Me.ctrEnalbleDisableUsers.BringToFront()
                    Me.ctrEnalbleDisableUsers.Visible = True
                End If
            Case InterfaceMethods.RemoveUsersFromGroup.ToDescriptionString
                If Me.ctrRemoveUsersFromGroup Is Nothing Then
                    Me.ctrRemoveUsersFromGroup = New ctrRemoveUsersFromGroup
                    Me.grpControls.Controls.Add(Me.ctrRemoveUsersFromGroup)
                    Me.ctrRemoveUsersFromGroup.Dock = DockStyle.Fill
                    Me.ctrRemoveUsersFromGroup.BringToFront()
                Else
                    Me.ctrRemoveUsersFromGroup.BringToFront()
                    Me.ctrRemoveUsersFromGroup.Visible = True
                End If
            Case InterfaceMethods.ResetUserPassword.ToDescriptionString
                If Me.ctrResetUserPassword Is Nothing Then
                    Me.ctrResetUserPassword = New ctrResetUserPassword
                    Me.grpControls.Controls.Add(Me.ctrResetUserPassword)
                    Me.ctrResetUserPassword.Dock = DockStyle.Fill
                    Me.ctrResetUserPassword.BringToFront()
                Else
                    Me.ctrResetUserPassword.BringToFront()
                    Me.ctrResetUserPassword.Visible = True
                End If
            ' This is the last Case before Case Else. A new operation's Case has to be added above
            ' Case Else, which must remain the final clause.
            Case InterfaceMethods.GetUsersInGroup.ToDescriptionString
                If Me.ctrGetUsersInGroup Is Nothing Then
                    Me.ctrGetUsersInGroup = New ctrGetUsersInGroup
                    Me.grpControls.Controls.Add(Me.ctrGetUsersInGroup)
                    Me.ctrGetUsersInGroup.Dock = DockStyle.Fill
                    Me.ctrGetUsersInGroup.BringToFront()
                Else
                    Me.ctrGetUsersInGroup.BringToFront()
                    Me.ctrGetUsersInGroup.Visible = True
                End If

#End Region
            ' Reached for an area name or any text without a Case block. The panels are hidden
            ' instead of a panel being shown.
            Case Else
                ' Here HideAll runs instead of a panel being shown. Panels created earlier keep
                ' their inputs and reappear through their own Case.
                HideAll()
        End Select
    End Sub

    ''' <summary>
    ''' Only sets Visible to False. Hidden panels stay in grpControls with their input intact and
    ''' are shown again by ManageClick. Called when an area node is selected, when Collapse is
    ''' chosen and from Case Else.
    ''' </summary>
    Private Sub HideAll()

        ' An exception thrown by any of the lines below jumps to the empty Catch. The remaining
        ' lines are then not run, and the caller gets no error.
        Try

            ' Each panel field stays Nothing until its operation has been chosen once, so every
            ' line checks the field before reading Visible. The inner test leaves an already
            ' hidden panel untouched.
            If Me.ctrModules IsNot Nothing Then If Me.ctrModules.Visible Then Me.ctrModules.Visible = False
            ' In this single-line form the inner If is evaluated only when the outer test is True,
            ' so Visible is never read on a field that is still Nothing.
            If Me.ctrObjects IsNot Nothing Then If Me.ctrObjects.Visible Then Me.ctrObjects.Visible = False
            If ctrObjById IsNot Nothing Then If ctrObjById.Visible Then ctrObjById.Visible = False
            If ctrObjectBySName IsNot Nothing Then If ctrObjectBySName.Visible Then ctrObjectBySName.Visible = False
            If ctrObjectsStructure IsNot Nothing Then If ctrObjectsStructure.Visible Then ctrObjectsStructure.Visible = False
            If ctrObjectsStructureById IsNot Nothing Then If ctrObjectsStructureById.Visible Then ctrObjectsStructureById.Visible = False
            If Me.ctrObjectRecords IsNot Nothing Then If Me.ctrObjectRecords.Visible Then Me.ctrObjectRecords.Visible = False
            If Me.ctrObjectRecordsAdvancedSearch IsNot Nothing Then If Me.ctrObjectRecordsAdvancedSearch.Visible Then Me.ctrObjectRecordsAdvancedSearch.Visible = False
            If ctrObjectGroupsByObjectId IsNot Nothing Then If ctrObjectGroupsByObjectId.Visible Then ctrObjectGroupsByObjectId.Visible = False
            If ctrObjectGroupsByIds IsNot Nothing Then If ctrObjectGroupsByIds.Visible Then ctrObjectGroupsByIds.Visible = False
            If ctrObjectGroups IsNot Nothing Then If ctrObjectGroups.Visible Then ctrObjectGroups.Visible = False


            ' The property card panels come next in the same check-then-hide form.
            If ctrPrCardGroupsAndFieldsById IsNot Nothing Then If ctrPrCardGroupsAndFieldsById.Visible Then ctrPrCardGroupsAndFieldsById.Visible = False
            If ctrPrCardGroupsAndFieldsByParams IsNot Nothing Then If ctrPrCardGroupsAndFieldsByParams.Visible Then ctrPrCardGroupsAndFieldsByParams.Visible = False
            If Me.ctrRecordInfo IsNot Nothing Then If Me.ctrRecordInfo.Visible Then Me.ctrRecordInfo.Visible = False


            ' The BOM, Fields and Records panels follow in this block.
            If Me.ctrConfigurations IsNot Nothing Then If Me.ctrConfigurations.Visible Then Me.ctrConfigurations.Visible = False
            If Me.ctrVersions IsNot Nothing Then If Me.ctrVersions.Visible Then Me.ctrVersions.Visible = False
            If Me.ctrViews IsNot Nothing Then If Me.ctrViews.Visible Then Me.ctrViews.Visible = False
            If ctrTabs IsNot Nothing Then If ctrTabs.Visible Then ctrTabs.Visible = False
            If Me.ctrSections IsNot Nothing Then If Me.ctrSections.Visible Then Me.ctrSections.Visible = False
            If Me.ctrSpecialObjects IsNot Nothing Then If Me.ctrSpecialObjects.Visible Then Me.ctrSpecialObjects.Visible = False
            If Me.ctrFormatView IsNot Nothing Then If Me.ctrFormatView.Visible Then Me.ctrFormatView.Visible = False
            If Me.ctrFields IsNot Nothing Then If Me.ctrFields.Visible Then Me.ctrFields.Visible = False
            If Me.ctrSimpleFieldSearch IsNot Nothing Then If Me.ctrSimpleFieldSearch.Visible Then Me.ctrSimpleFieldSearch.Visible = False
            If ctrRecents IsNot Nothing Then If ctrRecents.Visible Then ctrRecents.Visible = False
            If Me.ctrShortcuts IsNot Nothing Then If Me.ctrShortcuts.Visible Then Me.ctrShortcuts.Visible = False
            If Me.ctrRecords IsNot Nothing Then If Me.ctrRecords.Visible Then Me.ctrRecords.Visible = False

            ' Both where-used panels are hidden separately.
            If Me.ctrWhereUsedTopLevels IsNot Nothing Then If Me.ctrWhereUsedTopLevels.Visible Then Me.ctrWhereUsedTopLevels.Visible = False
            If Me.ctrWhereUsedSingleLevel IsNot Nothing Then If Me.ctrWhereUsedSingleLevel.Visible Then Me.ctrWhereUsedSingleLevel.Visible = False

            ' ctrTasks here holds the panel of the Tree operation.
            If ctrTasks IsNot Nothing Then If ctrTasks.Visible Then ctrTasks.Visible = False
            If Me.ctrTaskRecords IsNot Nothing Then If Me.ctrTaskRecords.Visible Then Me.ctrTaskRecords.Visible = False
            If Me.ctrReferenceFolder IsNot Nothing Then If Me.ctrReferenceFolder.Visible Then Me.ctrReferenceFolder.Visible = False
            If Me.ctrReferenceRecords IsNot Nothing Then If Me.ctrReferenceRecords.Visible Then Me.ctrReferenceRecords.Visible = False

            ' The Related Files region's panels are hidden here, including ctrFilesPath for
            ' FilePath.
            If Me.ctrRelatedFiles IsNot Nothing Then If Me.ctrRelatedFiles.Visible Then Me.ctrRelatedFiles.Visible = False
            If Me.ctrFileVersion IsNot Nothing Then If Me.ctrFileVersion.Visible Then Me.ctrFileVersion.Visible = False
            If Me.ctrPrimaryFile IsNot Nothing Then If Me.ctrPrimaryFile.Visible Then Me.ctrPrimaryFile.Visible = False
            If ctrTemplates IsNot Nothing Then If ctrTemplates.Visible Then ctrTemplates.Visible = False
            If ctrFiles IsNot Nothing Then If ctrFiles.Visible Then ctrFiles.Visible = False
            If ctrFSRelatedFiles IsNot Nothing Then If ctrFSRelatedFiles.Visible Then ctrFSRelatedFiles.Visible = False
            If ctrAllRelatedFiles IsNot Nothing Then If ctrAllRelatedFiles.Visible Then ctrAllRelatedFiles.Visible = False
            If ctrFilesPath IsNot Nothing Then If ctrFilesPath.Visible Then ctrFilesPath.Visible = False

            ' The ObjectRecordValues panel has a line of its own, matching its Case outside any
            ' region.
            If Me.ctrObjectRecordValues IsNot Nothing Then If Me.ctrObjectRecordValues.Visible Then Me.ctrObjectRecordValues.Visible = False

            ' From the next line on, Visible is set to False without first reading it. On a panel
            ' already hidden this changes nothing, so both forms give the same result.
            If Me.ctrFileInfo IsNot Nothing Then If Me.ctrFileInfo.Visible Then Me.ctrFileInfo.Visible = False
            ' Save and Update panels are hidden pairwise in the order of their fields.
            If ctrRecordSave IsNot Nothing Then ctrRecordSave.Visible = False
            If ctrDocumentSave IsNot Nothing Then ctrDocumentSave.Visible = False
            If ctrProjectSave IsNot Nothing Then ctrProjectSave.Visible = False
            If ctrProcessSave IsNot Nothing Then ctrProcessSave.Visible = False
            If ctrCaseSave IsNot Nothing Then ctrCaseSave.Visible = False
            If ctrCRMSave IsNot Nothing Then ctrCRMSave.Visible = False
            If ctrRecordUpdate IsNot Nothing Then ctrRecordUpdate.Visible = False
            If ctrDocumentUpdate IsNot Nothing Then ctrDocumentUpdate.Visible = False
            If ctrProjectUpdate IsNot Nothing Then ctrProjectUpdate.Visible = False
            If ctrProcessUpdate IsNot Nothing Then ctrProcessUpdate.Visible = False
            If ctrCaseUpdate IsNot Nothing Then ctrCaseUpdate.Visible = False
            If ctrCRMUpdate IsNot Nothing Then ctrCRMUpdate.Visible = False
            ' One line covers both resource operations because they share ctrProjects. The same
            ' holds for ctrProcesses and ctrProjectsDeliverables below.
            If ctrProjects IsNot Nothing Then ctrProjects.Visible = False
            If ctrProcesses IsNot Nothing Then ctrProcesses.Visible = False
            If ctrProcessesItems IsNot Nothing Then ctrProcessesItems.Visible = False
            If ctrProjectsDeliverables IsNot Nothing Then ctrProjectsDeliverables.Visible = False
            If ctrAddRelatedFiles IsNot Nothing Then ctrAddRelatedFiles.Visible = False
            If ctrAddReferences IsNot Nothing Then ctrAddReferences.Visible = False
            If ctrCreateLinkedRecords IsNot Nothing Then ctrCreateLinkedRecords.Visible = False
            If ctrUpdateBomVariant IsNot Nothing Then ctrUpdateBomVariant.Visible = False
            If ctrBomChangeQuatity IsNot Nothing Then ctrBomChangeQuatity.Visible = False
            If ctrBomChangeMarkers IsNot Nothing Then ctrBomChangeMarkers.Visible = False
            If ctrBomAddTextLine IsNot Nothing Then ctrBomAddTextLine.Visible = False
            If ctrBomAddItems IsNot Nothing Then ctrBomAddItems.Visible = False
            If ctrBomRemoveItems IsNot Nothing Then ctrBomRemoveItems.Visible = False
            If ctrBomSave IsNot Nothing Then ctrBomSave.Visible = False
            If ctrProjectStages IsNot Nothing Then ctrProjectStages.Visible = False
            If ctrPerformCheckOutBatch IsNot Nothing Then ctrPerformCheckOutBatch.Visible = False
            If ctrPerformCheckInBatch IsNot Nothing Then ctrPerformCheckInBatch.Visible = False
            If ctrPerformCheckIn IsNot Nothing Then ctrPerformCheckIn.Visible = False
            If ctrPerformCheckOut IsNot Nothing Then ctrPerformCheckOut.Visible = False
            If ctrProjectTemplate IsNot Nothing Then ctrProjectTemplate.Visible = False
            If ctrFieldInfo IsNot Nothing Then ctrFieldInfo.Visible = False
            If ctrAddUser IsNot Nothing Then ctrAddUser.Visible = False
            If ctrUpdateUser IsNot Nothing Then ctrUpdateUser.Visible = False
            If ctrGetUserAndGroups IsNot Nothing Then ctrGetUserAndGroups.Visible = False
            If ctrAddUserToGroup IsNot Nothing Then ctrAddUserToGroup.Visible = False
            If ctrAddGroup IsNot Nothing Then ctrAddGroup.Visible = False
            If ctrDeleteGroup IsNot Nothing Then ctrDeleteGroup.Visible = False
            If ctrDeleteUsers IsNot Nothing Then ctrDeleteUsers.Visible = False
            If ctrEnalbleDisableUsers IsNot Nothing Then ctrEnalbleDisableUsers.Visible = False
            If ctrRemoveUsersFromGroup IsNot Nothing Then ctrRemoveUsersFromGroup.Visible = False
            If ctrResetUserPassword IsNot Nothing Then ctrResetUserPassword.Visible = False
            ' Each panel field declared in this class has one line in HideAll. A new panel field
            ' needs its own line here, or it stays visible when an area is selected or Collapse is
            ' chosen.
            If ctrGetUsersInGroup IsNot Nothing Then ctrGetUsersInGroup.Visible = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared Click handler for both context menu items. The item is recovered from sender and
    ''' recognised by its text.
    ''' </summary>
    Private Sub CtxClick(ByVal sender As Object, ByVal e As EventArgs)

        ' CType throws InvalidCastException if sender is not a ToolStripMenuItem. This handler is
        ' only attached to the two items added in AddMethodsToTree, which are ToolStripMenuItem
        ' instances.
        Dim tool As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        ' The text is compared exactly as added, so "Expand" here and in AddMethodsToTree must
        ' stay identical.
        If tool.Text = "Expand" Then
            ' ExpandAll opens every area. Panels are not touched, so the panel showing stays on
            ' screen.
            TreeView1.ExpandAll()
        Else
            ' CollapseAll closes every area, whichever node was right-clicked.
            TreeView1.CollapseAll()
            ' Collapse also hides the panels, so the right side is cleared along with the tree.
            ' Expand leaves the current panel as it is.
            HideAll()
        End If

    End Sub

    ''' <summary>
    ''' Turns an enum value into the string of its underlying integer, so a member with value 7
    ''' gives "7". T has no constraint, so a value that cannot be converted to Int32 throws
    ''' InvalidCastException. An enum value outside the Int32 range throws OverflowException.
    ''' </summary>
    Private Function GetEnumIntToString(Of T)(ByVal enumVal As T) As String
        ' Example: a member with value 12 returns "12". The key only has to match itself, since
        ' AddMethodsToTree builds and looks up each key with this same call.
        Return Convert.ToInt32(enumVal).ToString()
    End Function

End Class
