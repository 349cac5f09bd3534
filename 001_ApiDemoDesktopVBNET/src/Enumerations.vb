' Defines one enum of named operations and gives each member display text through a
' DescriptionAttribute from System.ComponentModel. The EnumExtensions module reads that text back
' at run time by reflection, so callers can keep passing the typed enum value and ask it for its
' label only when they need one. Labels live apart from member names, so renaming a member leaves
' its label unchanged, and editing a label leaves the member and its number unchanged.
Imports System.ComponentModel

''' <summary>
''' Enumeration holds nothing but the nested enum, so code outside must write
''' Enumeration.InterfaceMethods.
''' </summary>
Public Class Enumeration

    ''' <summary>
    ''' Every member has an explicit value, but the values have gaps: 10 and 16 through 28 are
    ''' unused. A value can't serve as a position in an ordered list, and casting an unused number
    ''' such as 10 to this type gives a value with no named member.
    ''' </summary>
    Enum InterfaceMethods
        <Description("Modules")> Modules = 0
        <Description("Objects")> Objects = 1
        <Description("Object By Id")> ObjectById = 2
        <Description("Object By SystemName")> ObjectBySystemName = 3
        <Description("Object Structure")> ObjectStructure = 4
        <Description("Object Tree")> ObjectTree = 5
        <Description("Object Records")> ObjectRecords = 6
        <Description("Object Field Groups")> ObjectFieldGroups = 7
        <Description("Object Field Groups By ObjectId")> ObjectFieldGroupsByObjectId = 8
        <Description("Object Field Group By Ids")> ObjectFieldGroupByIds = 9
        ''' <summary>
        ''' Objects_ (11) has the same label, "Objects", as Objects (1), so the label cannot tell
        ''' them apart and code must compare enum values instead.
        ''' </summary>
        <Description("Objects")> Objects_ = 11
        <Description("Property Card")> PropertyCard = 12
        <Description("Property Card Structure by ID")> GroupsAndFieldsById = 13
        <Description("Property Card Structure Settings")> GroupsAndFieldsSettings = 14
        <Description("Record Information")> RecordInfo = 15
        ''' <summary>
        ''' The numbering jumps from 15 to 29 here, so adding a member inside that range does not
        ''' shift any existing value.
        ''' </summary>
        <Description("Bill Of Materials (BOM)")> BOM = 29
        <Description("Configurations")> Configurations = 30
        <Description("Versions")> Versions = 31
        <Description("Views")> Views = 32
        <Description("Variants")> Variants = 33
        <Description("Sections")> Sections = 34
        <Description("Special Objects")> SpecialObjectSections = 35
        <Description("Fields")> Fields = 36
        <Description("Simple Search Fields")> SimpleSearchFields = 37
        <Description("Recent")> Recent = 38
        <Description("Shortcuts")> Shortcuts = 39
        <Description("Records")> Records = 40
        <Description("Tasks")> Tasks = 41
        <Description("Tree")> Tree = 42
        <Description("Task Records")> TaskRecords = 43
        <Description("Reference Folder")> ReferenceFolder = 44
        <Description("Reference Records")> ReferenceRecords = 45
        <Description("Related Files")> RelatedFiles = 46
        <Description("Files")> Files = 47
        <Description("Primary File")> PrimaryFile = 48
        <Description("Export Templates")> ExportTemplates = 49
        <Description("Export Files With Template")> ExportFilesWithTemplate = 50
        <Description("Export Related Files (All)")> ExportRelatedFilesAll = 51
        <Description("Export Related Files (Specific)")> ExportRelatedFilesSpecific = 52
        <Description("File Path")> FilePath = 53
        <Description("Object Record Values")> ObjectRecordValues = 54
        <Description("File Information")> FileInfo = 55
        <Description("View Format")> FormatView = 56
        <Description("Where Used (Top Levels)")> WhereUsedTopLevels = 57
        <Description("File Version")> FileVersion = 58
        <Description("Where Used (Single Level)")> WhereUsedSingleLevel = 59
        ''' <summary>
        ''' The Save* members have labels that begin with "Create", so a search by label for "Create
        ''' Record" matches SaveRecord, not a member named Create.
        ''' </summary>
        <Description("Create")> Save = 60
        <Description("Create Record")> SaveRecord = 61
        <Description("Create Document")> SaveDocument = 62
        <Description("Update Record")> UpdateRecord = 63
        <Description("Update Document")> UpdateDocument = 64
        <Description("Update")> Update = 65
        <Description("Create Project")> SaveProject = 66
        <Description("Update Project")> UpdateProject = 67
        <Description("Create Process")> SaveProcess = 68
        <Description("Update Process")> UpdateProcess = 69
        <Description("Create Case")> SaveCase = 70
        <Description("Update Case")> UpdateCase = 71
        <Description("Create CRM")> SaveCRM = 72
        <Description("Update CRM")> UpdateCRM = 73
        <Description("Projects")> Projects = 74
        <Description("Add Resources")> AddResources = 75
        <Description("Remove Resources")> RemoveResources = 76
        <Description("Processes")> Processes = 77
        <Description("Add Process Items")> AddProcessItems = 78
        <Description("Remove Process Items")> RemoveProcessItems = 79
        <Description("Add Deliverables In Projects")> AddDeliverables = 80
        <Description("Remove Deliverables In Projects")> RemoveDeliverables = 81
        <Description("Add Related Files")> AddRelatedFiles = 82
        <Description("Add References")> AddReferences = 83
        <Description("Create Linked Records")> CreateLinkedRecords = 84
        <Description("Change Source Configuration")> ChangeSourceConfiguration = 85
        <Description("Change Quantity in Bom")> ChangeQuantity = 86
        <Description("Change Markers")> ChangeMarkers = 87
        <Description("Add Bom Text Lines")> AddBomAddTextLines = 88
        <Description("Add Bom Items")> AddBomItems = 89
        <Description("Remove Items in Bom")> RemoveBomItems = 90
        <Description("Save Bom Item")> SaveBomItem = 91
        <Description("Project Stages")> GetProjectStages = 92
        <Description("Check Out Batch")> CheckOutBatch = 93
        <Description("Check In Batch")> CheckInBatch = 94
        <Description("Check Out")> CheckOut = 95
        <Description("Check In")> CheckIn = 96
        <Description("Project Templates")> GetProjectTemplates = 97
        <Description("Field Info")> GetFiledInfo = 98
        <Description("Users And Groups")> UsersAndGroups = 99
        <Description("Add User")> AddUser = 100
        <Description("Update User")> UpdateUser = 101
        <Description("Get Users And Groups")> GetUserAndGrups = 102
        <Description("Add User to Group")> AddUserToGroup = 103
        <Description("Add Group")> AddGroup = 104
        <Description("Delete Group")> DeleteGroup = 105
        <Description("Delete Users")> DeleteUsers = 106
        <Description("EnableDisable Users")> EnableDisableUsers = 107
        <Description("Remove Users from Group")> RemoveUsersFromGroup = 108
        <Description("Reset User Password")> ResetUserPassword = 109
        <Description("Get All Users in Group")> GetUsersInGroup = 110
        <Description("Object Records Advanced Search")> ObjectRecordsAdvancedSearch = 111
        <Description("Get Process Items")> GetProcessItems = 112
    End Enum

End Class

''' <summary>
''' A Module's members are shared, and the Extension attribute lets any InterfaceMethods value call
''' this directly, for example InterfaceMethods.Save.ToDescriptionString() returns "Create".
''' </summary>
Module EnumExtensions

    '''<summary>
    ''' Used to get a string representation of the enum value.
    '''</summary>
    ''' <param name="val">the enum item.</param>
    ''' <returns>Returns a string containing the description of the enumerator, if one exists. Otherwise returns an empty string.</returns>
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToDescriptionString(val As Enumeration.InterfaceMethods) As String
        ' ToString gives the member name, such as "ObjectById", GetField finds the enum field with
        ' that name, and that field's DescriptionAttribute instances are read with inherit set to
        ' False. For an undefined value such as 10, ToString gives "10", GetField returns Nothing,
        ' and the next call throws NullReferenceException instead of returning an empty string.
        Dim attributes As DescriptionAttribute() = CType(val.GetType().
            GetField(val.ToString()).
            GetCustomAttributes(GetType(DescriptionAttribute),
                False), DescriptionAttribute())

        ' Only the first attribute is used. The empty string is returned just when the field has
        ' no DescriptionAttribute, and every member declared above has one.
        Return If(attributes.Length > 0, attributes(0).Description, String.Empty)
    End Function

End Module
