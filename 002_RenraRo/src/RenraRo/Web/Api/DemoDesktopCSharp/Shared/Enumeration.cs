/*
 * Names the API operations the demo can call, and pairs each member with readable text in a
 * Description attribute. The numbers are partly explicit, with gaps at 10 and at 16 through 28, so
 * a member's value must not be used as a list index or as the bound of a loop from 0. Later
 * explicit values match what implicit counting would give, so inserting a member before one of
 * them gives two members the same value.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Shared
{
    public class Enumeration
    {
        /// <summary>
        /// The enum is nested, so code names it Enumeration.InterfaceMethods; each member's text
        /// can be read by reflection through its DescriptionAttribute.
        /// </summary>
        public enum InterfaceMethods
        {
            /// <summary>
            /// Modules and Objects fix the count at 0 and 1, and ObjectById at 2.
            /// </summary>
            [Description("Modules")]
            Modules = 0,
            [Description("Objects")]
            Objects = 1,
            [Description("Object By Id")]
            ObjectById = 2,
            /// <summary>
            /// A member with no explicit value takes the previous value plus one:
            /// ObjectBySystemName is 3, ObjectStructure is 4, and so on to ObjectFieldGroupByIds at
            /// 9.
            /// </summary>
            [Description("Object By SystemName")]
            ObjectBySystemName,
            [Description("Object Structure")]
            ObjectStructure,
            [Description("Object Tree")]
            ObjectTree,
            [Description("Object Records")]
            ObjectRecords,
            [Description("Object Field Groups")]
            ObjectFieldGroups,
            [Description("Object Field Groups By ObjectId")]
            ObjectFieldGroupsByObjectId,
            [Description("Object Field Group By Ids")]
            ObjectFieldGroupByIds,
            /// <summary>
            /// Objects_ is set to 11, so no member has the value 10; it also shares the text
            /// "Objects" with Objects, so looking up a member by its description cannot tell the
            /// two apart.
            /// </summary>
            [Description("Objects")]
            Objects_ = 11,
            /// <summary>
            /// PropertyCard is 12, so the two implicit members after it are 13 and 14, and
            /// RecordInfo's explicit 15 agrees with that count; a member added between them would
            /// also get 15.
            /// </summary>
            [Description("Property Card")]
            PropertyCard = 12,
            [Description("Property Card Structure by ID")]
            GroupsAndFieldsById,
            [Description("Property Card Structure Settings")]
            GroupsAndFieldsSettings,
            [Description("Record Information")]
            RecordInfo = 15,
            /// <summary>
            /// BOM is set to 29, leaving 16 through 28 unused; the members after it count up from
            /// there, Configurations at 30 through SaveBomItem at 91.
            /// </summary>
            [Description("Bill Of Materials (BOM)")]
            BOM = 29,
            [Description("Configurations")]
            Configurations,
            [Description("Versions")]
            Versions,
            [Description("Views")]
            Views,
            [Description("Variants")]
            Variants,
            [Description("Sections")]
            Sections,
            [Description("Special Objects")]
            SpecialObjectSections,
            [Description("Fields")]
            Fields,
            [Description("Simple Search Fields")]
            SimpleSearchFields,
            [Description("Recent")]
            Recent,
            [Description("Shortcuts")]
            Shortcuts,
            [Description("Records")]
            Records,
            [Description("Tasks")]
            Tasks,
            [Description("Tree")]
            Tree,
            [Description("Task Records")]
            TaskRecords,
            [Description("Reference Folder")]
            ReferenceFolder,
            [Description("Reference Records")]
            ReferenceRecords,
            [Description("Related Files")]
            RelatedFiles,
            [Description("Files")]
            Files,
            [Description("Primary File")]
            PrimaryFile,
            [Description("Export Templates")]
            ExportTemplates,
            [Description("Export Files With Template")]
            ExportFilesWithTemplate,
            [Description("Export Related Files (All)")]
            ExportRelatedFilesAll,
            [Description("Export Related Files (Specific)")]
            ExportRelatedFilesSpecific,
            [Description("File Path")]
            FilePath,
            [Description("Object Record Values")]
            ObjectRecordValues,
            [Description("File Information")]
            FileInfo,
            [Description("View Format")]
            FormatView,
            [Description("Where Used (Top Levels)")]
            WhereUsedTopLevels,
            [Description("File Version")]
            FileVersion,
            [Description("Where Used (Single Level)")]
            WhereUsedSingleLevel,
            /// <summary>
            /// The member is named Save but its text reads "Create", and the Save members that
            /// follow keep that pairing, so text shown from descriptions says Create where the code
            /// says Save.
            /// </summary>
            [Description("Create")]
            Save,
            [Description("Create Record")]
            SaveRecord,
            [Description("Create Document")]
            SaveDocument,
            [Description("Update Record")]
            UpdateRecord,
            [Description("Update Document")]
            UpdateDocument,
            [Description("Update")]
            Update,
            [Description("Create Project")]
            SaveProject,
            [Description("Update Project")]
            UpdateProject,
            [Description("Create Process")]
            SaveProcess,
            [Description("Update Process")]
            UpdateProcess,
            [Description("Create Case")]
            SaveCase,
            [Description("Update Case")]
            UpdateCase,
            [Description("Create CRM")]
            SaveCRM,
            [Description("Update CRM")]
            UpdateCRM,
            /// <summary>
            /// Projects is 74, counted on from UpdateCRM at 73.
            /// </summary>
            [Description("Projects")]
            Projects,
            [Description("Add Resources")]
            AddResources,
            [Description("Remove Resources")]
            RemoveResources,
            [Description("Processes")]
            Processes,
            [Description("Add Process Items")]
            AddProcessItems,
            [Description("Remove Process Items")]
            RemoveProcessItems,
            [Description("Add Deliverables In Projects")]
            AddDeliverables,
            [Description("Remove Deliverables In Projects")]
            RemoveDeliverables,
            [Description("Add Related Files")]
            AddRelatedFiles,
            [Description("Add References")]
            AddReferences,
            [Description("Create Linked Records")]
            CreateLinkedRecords,
            [Description("Change Source Configuration")]
            ChangeSourceConfiguration,
            [Description("Change Quantity in Bom")]
            ChangeQuantity,
            [Description("Change Markers")]
            ChangeMarkers,
            [Description("Add Bom Text Lines")]
            AddBomAddTextLines,
            [Description("Add Bom Items")]
            AddBomItems,
            [Description("Remove Items in Bom")]
            RemoveBomItems,
            [Description("Save Bom Item")]
            SaveBomItem,
            /// <summary>
            /// GetProjectStages is 92, the value it would get anyway after SaveBomItem at 91;
            /// inserting a member anywhere from Configurations to SaveBomItem would push
            /// SaveBomItem to 92 as well.
            /// </summary>
            [Description("Project Stages")]
            GetProjectStages = 92,
            /// <summary>
            /// The four check-out and check-in members take 93 to 96.
            /// </summary>
            [Description("Check Out Batch")]
            CheckOutBatch,
            [Description("Check In Batch")]
            CheckInBatch,
            [Description("Check Out")]
            CheckOut,
            [Description("Check In")]
            CheckIn,
            /// <summary>
            /// GetProjectTemplates is fixed at 97, matching the four members counted before it.
            /// </summary>
            [Description("Project Templates")]
            GetProjectTemplates = 97,
            /// <summary>
            /// From here the count runs on, 98 for GetFiledInfo and 99 for UsersAndGroups, up to
            /// GetUsersInGroup at 110.
            /// </summary>
            [Description("Field Info")]
            GetFiledInfo,
            [Description("Users And Groups")]
            UsersAndGroups,
            [Description("Add User")]
            AddUser,
            [Description("Update User")]
            UpdateUser,
            [Description("Get Users And Groups")]
            GetUserAndGrups,
            [Description("Add User to Group")]
            AddUserToGroup,
            [Description("Add Group")]
            AddGroup,
            [Description("Delete Group")]
            DeleteGroup,
            [Description("Delete Users")]
            DeleteUsers,
            [Description("EnableDisable Users")]
            EnableDisableUsers,
            [Description("Remove Users from Group")]
            RemoveUsersFromGroup,
            [Description("Reset User Password")]
            ResetUserPassword,
            [Description("Get All Users in Group")]
            GetUsersInGroup,
            /// <summary>
            /// ObjectRecordsAdvancedSearch at 111 and GetProcessItems at 112 match the running
            /// count, so each value from 29 to 112 is used by exactly one member.
            /// </summary>
            [Description("Object Records Advanced Search")]
            ObjectRecordsAdvancedSearch = 111,
            [Description("Get Process Items")]
            GetProcessItems = 112
        }
    }
}
