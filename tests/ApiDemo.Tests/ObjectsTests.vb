Imports System.Reflection

''' <summary>The Objects area of frmMain's tree, against stubs/BackEnd.</summary>
Public Class ObjectsTests

    ''' <summary>Sets the named inputs (a number for a NumericUpDown, else the text), clicks the button and waits for txtJSON.</summary>
    Private Shared Function Execute(panel As Control, ParamArray inputs() As Object) As Control
        ' inputs alternates a control name and its value, so it must have an even length; an odd
        ' one fails at inputs(i + 1). For example, ("numObjectId", 2, "txtSearchIn",
        ' "description") sets two controls.
        For i = 0 To inputs.Length - 1 Step 2
            Dim input = Find(Of Control)(panel, CStr(inputs(i)))
            ' A NumericUpDown gets its Value through CDec, so an Integer such as 2 becomes 2D. Any
            ' other control, a combo included, gets the value's text, for example "True".
            If TypeOf input Is NumericUpDown Then DirectCast(input, NumericUpDown).Value = CDec(inputs(i + 1)) Else input.Text = CStr(inputs(i + 1))
        Next
        Dim json = Find(Of RichTextBox)(panel, "txtJSON")
        ' The pane is cleared first, so the wait below ends only on this reply and not on the one
        ' left from a previous run.
        json.Clear()
        ' Panels that have a Get All button are run with it, and the others with Execute. Passing
        ' True to Controls.Find searches nested containers as well.
        Click(panel, If(panel.Controls.Find("btnGetAll", True).Any(), "btnGetAll", "btnExecute"))
        Assert.True(WaitFor(Function() json.Text <> ""), "No reply was shown.")
        ' Pending UI messages are processed once after the reply shows, before the caller reads
        ' the grids or the tree.
        Application.DoEvents()
        Return panel
    End Function

    ''' <summary>Every node of the tree as "parent/child" paths.</summary>
    Private Shared Function Paths(panel As Control) As String()
        ' The walk is depth first and each node comes before its children. For example, Parts >
        ' Mechanical > Fasteners yields "Parts", "Parts/Mechanical", "Parts/Mechanical/Fasteners".
        Dim all As New List(Of String)
        ' walk is declared before it is assigned, so the lambda can call itself through the
        ' captured variable for each level of children.
        Dim walk As Action(Of TreeNodeCollection, String) = Sub(nodes, prefix)
                                                                For Each n As TreeNode In nodes
                                                                    ' A child whose text is empty shows up as its
                                                                    ' parent's path with a trailing slash, such as
                                                                    ' "Documents/Drawings/Released drawings/".
                                                                    all.Add(prefix & n.Text)
                                                                    walk(n.Nodes, prefix & n.Text & "/")
                                                                Next
                                                            End Sub
        walk(Find(Of TreeView)(panel, "treeResult").Nodes, "")
        Return all.ToArray()
    End Function

    ''' <summary>Selects the grid's row and clicks it, as a user picks a record.</summary>
    Private Shared Sub ClickRow(panel As Control, index As Integer)
        Dim grid = Find(Of DataGridView)(panel, "grvObjects")
        ' The current cell is moved before the row is selected, so that both point at the chosen
        ' row when the click is raised.
        grid.CurrentCell = grid.Rows(index).Cells(0)
        grid.Rows(index).Selected = True
        ' Control.OnClick is protected, so it is called by reflection to raise the grid's Click
        ' event the same way a user's click would.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
    End Sub

    ''' <summary>Right-clicks the grid's first row header, whose column index is -1 (Mono's grid raises no cell event there, so the panel's handler is called).</summary>
    Private Shared Sub RightClickRowHeader(panel As Control, grid As String)
        ' The columnIndex is -1 and the rowIndex is 0, with a single right-button click. No
        ' assertion follows this call, so it fails the test only if the handler throws, which
        ' reaches the test as a TargetInvocationException.
        panel.GetType().GetMethod("DataGridView_CellMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(panel,
            {Find(Of DataGridView)(panel, grid), New DataGridViewCellMouseEventArgs(-1, 0, 0, 0, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))})
    End Sub

    ''' <summary>
    ''' The raw reply text is returned so that error replies, which do not fill a grid, can be
    ''' checked with Contains.
    ''' </summary>
    Private Shared Function Json(panel As Control) As String
        Return Find(Of RichTextBox)(panel, "txtJSON").Text
    End Function

    <Fact>
    Public Sub ModulesListsTheModules()
        Run(Sub()
                Dim panel = Execute(Open("Modules"))
                ' The module list comes back in name order, and each key is prefixed with
                ' "ModuleName-".
                Assert.Equal({"Documents", "Engineering", "Workflow"}, Column(panel, "grdResult", "name"))
                Assert.Equal("ModuleName-Documents", Column(panel, "grdResult", "key")(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectsListsTheObjects()
        Run(Sub()
                Dim panel = Execute(Open("Objects"))
                Assert.Equal({"Documents", "Parts", "Projects", "Processes", "Cases", "CRM"}, Column(panel, "grdResult", "display_name"))

                ' A server out of reach is told in a message.
                g_address = "http://localhost:1/api/"
                Try
                    ' The message's text is not checked here.
                    ClickForMessage(panel, "btnExecute")
                Finally
                    g_address = BackEndUrl
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectByIdShowsTheObjectOrWhyNot()
        Run(Sub()
                Dim panel = Execute(Open("Object By Id"), "numObjectId", 2)
                Assert.Equal({"parts"}, Column(panel, "grdResult", "system_name"))
                ' For an unknown id the reason appears in the reply pane and not in the grid.
                Execute(panel, "numObjectId", 99)
                Assert.Contains("Object 99 does not exist.", Json(panel))
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectBySystemNameShowsTheObject()
        Run(Sub()
                Dim panel = Execute(Open("Object By SystemName"), "txtSystemName", "processes")
                Assert.Equal({"4"}, Column(panel, "grdResult", "id"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectStructureShowsAModuleAndLoadsDocumentsOnExpand()
        Run(Sub()
                ' Module 2 comes back whole, three levels deep.
                Dim panel = Execute(Open("Object Structure"), "numModuleId", 2)
                Assert.Equal({"Parts", "Parts/Mechanical", "Parts/Mechanical/Fasteners", "Parts/Mechanical/Steel parts"}, Paths(panel))

                ' A documents module comes a level at a time: Released drawings shows a placeholder until expanded.
                Execute(panel, "numModuleId", 1)
                ' The trailing slash is the empty-text placeholder under an unloaded node.
                Assert.Contains("Documents/Drawings/Released drawings/", Paths(panel))

                ' A load that fails on expand is told in a message; Get All then starts again.
                g_address = "http://localhost:1/api/"
                ' The message count is taken before the expand, so the wait below is for a new
                ' message only.
                Dim seen = Messages.Count
                ' Nodes.Find with True searches every level for the key "1003"; First throws if no
                ' node has that key.
                Find(Of TreeView)(panel, "treeResult").Nodes.Find("1003", True).First().Expand()
                Assert.True(WaitFor(Function() Messages.Count > seen), "No message was shown.")
                g_address = BackEndUrl
                Execute(panel, "numModuleId", 1)
                ' Execute rebuilt the tree, so the node is looked up again instead of reusing the
                ' one from before.
                Dim released = Find(Of TreeView)(panel, "treeResult").Nodes.Find("1003", True).First()
                released.Expand()
                Assert.True(WaitFor(Function() Paths(panel).Contains("Documents/Drawings/Released drawings/Old releases")))
                ' Once the children are loaded, the placeholder is gone.
                Assert.DoesNotContain("Documents/Drawings/Released drawings/", Paths(panel))
                ' Expanding the node also puts its key into txtSectionId.
                Assert.Equal("1003", Find(Of TextBox)(panel, "txtSectionId").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectTreeShowsFoldersAndFilters()
        Run(Sub()
                Dim panel = Execute(Open("Object Tree"), "numObjectId", 1)
                ' Folders and filters are mixed in one tree, and filters carry a "(Filter) "
                ' prefix.
                Assert.Equal({"Documents", "Documents/Drawings", "Documents/Drawings/Released drawings", "Documents/Drawings/Released drawings/Old releases",
                              "Documents/Drawings/(Filter) Checked out drawings", "Documents/Reports", "Documents/(Filter) My documents"}, Paths(panel))
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectRecordsSearchesAFieldAndShowsTheRecordsValues()
        Run(Sub()
                ' Three name and value pairs are set: the object, the field to search in, and the
                ' text to look for.
                Dim panel = Execute(Open("Object Records"), "numObjectId", 2, "txtSearchIn", "description", "txtSearchFor", "plate")
                Assert.Equal({"11"}, Column(panel, "grvObjects", "record_id"))
                Assert.Equal("Total items: 1", Find(Of Label)(panel, "lblTotal").Text)
                RightClickRowHeader(panel, "grvObjects")
                ClickRow(panel, 0)
                ' Clicking the row fills grvProperties, and column 2 holds the field values;
                ' "PRT-1001" is one of them for record 11.
                Assert.Contains("PRT-1001", Find(Of DataGridView)(panel, "grvProperties").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(2).Value)))
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedSearchJoinsFieldConditions()
        Run(Sub()
                ' The search text is a JSON array of one-field objects, and txtSearchIn joins
                ' those fields with "or", so a record matches on either field.
                Dim panel = Execute(Open("Object Records Advanced Search"), "numObjectId", 1,
                                    "txtSearchFor", "[{""part_number"":""0001""},{""description"":""manual""}]", "txtSearchIn", "part_number or description")
                ' Of the data file's records 1 to 3 (other tests may add records after them).
                Assert.Equal({"1", "3"}, Column(panel, "grvObjects", "record_id").Where(Function(id) CInt(id) <= 3))
                ' The same header right-click is repeated on the advanced grid, again only to
                ' check that it does not throw.
                RightClickRowHeader(panel, "grvObjects")
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedSearchRulesNotWithoutConditionsAndMistakes()
        Run(Sub()
                ' "not description" negates the one condition, so records 1 and 3 are the ones
                ' without "report".
                Dim panel = Execute(Open("Object Records Advanced Search"), "numObjectId", 1, "txtSearchFor", "[{""description"":""report""}]", "txtSearchIn", "not description")
                ' Of the data file's records 1 to 3 (other tests may add records after them).
                Assert.Equal({"1", "3"}, Column(panel, "grvObjects", "record_id").Where(Function(id) CInt(id) <= 3))
                ' Without conditions every field must match.
                Execute(panel, "txtSearchFor", "[{""description"":""report""},{""part_number"":""0003""}]", "txtSearchIn", "")
                ' With two conditions and an empty condition line, both fields must match, and no
                ' record does, so the grid is left empty.
                Assert.Empty(Column(panel, "grvObjects", "record_id"))
                ' The search text is kept from the previous run; only the conditions change, and a
                ' syntax error comes back in the reply pane.
                Execute(panel, "txtSearchIn", "( description or part_number")
                Assert.Contains("A bracket in conditions is not closed.", Json(panel))
                Execute(panel, "txtSearchIn", "material")
                ' A condition that names a field absent from the search array is refused with that
                ' field's name in the reason.
                Assert.Contains("'material', which is not in fields", Json(panel))
                ' After a refused search the total label drops back to 0.
                Assert.Equal("Total items: 0", Find(Of Label)(panel, "lblTotal").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectRecordValuesShowsOneRecord()
        Run(Sub()
                Dim panel = Execute(Open("Object Record Values"), "numObjectId", 1, "numRecordId", 2)
                Assert.Equal({"3f2a9c1e-0d4b-4c1a-9a51-1b6f0e2d7a02"}, Column(panel, "grvObjects", "record_guid"))
                ClickRow(panel, 0)
                ' Row 1 of the properties grid holds this record's description in column 2.
                Assert.Equal("Test report", CStr(Find(Of DataGridView)(panel, "grvProperties").Rows(1).Cells(2).Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub ObjectFieldGroupsShowsTheGroupsOfThePickedObject()
        Run(Sub()
                Dim panel = Execute(Open("Object Field Groups"))
                ' The grid lists one row per object, the same six that Objects returns.
                Assert.Equal(6, Column(panel, "grvObjects", "object_name").Length)
                ' The row's index picks the object whose groups fill grvProperties.
                ClickRow(panel, 1)
                Assert.Equal({"General", "Details"}, Column(panel, "grvProperties", "group_name"))
                Assert.Equal({"201", "202"}, Column(panel, "grvProperties", "id"))
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldGroupsByObjectIdListsTheObjectsGroups()
        Run(Sub()
                Dim panel = Execute(Open("Object Field Groups By ObjectId"), "numObjectId", 3)
                Assert.Equal({"301", "302"}, Column(panel, "grdResult", "id"))
                ' is_default arrives as text, so "1" marks group 301 as the default.
                Assert.Equal({"1", "0"}, Column(panel, "grdResult", "is_default"))
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldGroupByIdsShowsOneGroup()
        Run(Sub()
                Dim panel = Execute(Open("Object Field Group By Ids"), "numObjectId", 2, "numGroupObjectId", 202)
                Assert.Equal({"Details"}, Column(panel, "grdResult", "group_name"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SpecialObjectsGroupsTheFilters()
        Run(Sub()
                Dim panel = Execute(Open("Special Objects"), "numObjectId", 1)
                ' Here filters sit under their parent folder's name without the "(Filter)" prefix.
                Assert.Equal({"Drawings", "Drawings/Checked out drawings", "Documents", "Documents/My documents"}, Paths(panel))
            End Sub)
    End Sub

    <Fact>
    Public Sub SimpleSearchFieldsListsTheObjectsFields()
        Run(Sub()
                Dim panel = Execute(Open("Simple Search Fields"), "numObjectId", 2)
                Assert.Equal({"part_number", "description", "material", "status"}, Column(panel, "grdResult", "field_name"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RecentPutsTheLastOpenedRecordFirst()
        Run(Sub()
                ' One main form serves both panels, so the record opened below is the latest one
                ' when Recent runs.
                Dim main = Login()
                ' Record 12 of object 2 is the one shown as "PRT-1002" on the next check.
                Execute(Open(main, "Object Record Values"), "numObjectId", 2, "numRecordId", 12)
                Dim panel = Execute(Open(main, "Recent"))
                Assert.Equal("PRT-1002", Column(panel, "grdResult", "display_name")(0))
                Assert.Equal("0", Column(panel, "grdResult", "checked_status")(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ShortcutsHideEmailFoldersUnlessAsked()
        Run(Sub()
                Dim panel = Execute(Open("Shortcuts"))
                Assert.Equal({"Current work", "Current work/DOC-0001", "Current work/PRT-1002"}, Paths(panel))
                ' The combo is set through its text, and with "True" the mail folders join the
                ' tree.
                Execute(panel, "cmbIncludeEmailFolders", "True")
                Assert.Contains("Mail from suppliers/PRT-1001", Paths(panel))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReferenceFolderListsTheObjectsFolders()
        Run(Sub()
                Dim panel = Execute(Open("Reference Folder"), "numObjectId", 1)
                Assert.Equal({"Referenced parts", "Superseded documents"}, Column(panel, "grdResult", "folder_name"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReferenceRecordsListsTheFoldersRecords()
        Run(Sub()
                ' Record 1's folder 1 holds two part records.
                Dim panel = Execute(Open("Reference Records"), "numObjectId", 1, "numRecordId", 1, "numFolderId", 1)
                Assert.Equal({"PRT-1000", "PRT-1001"}, Column(panel, "grdResult", "part_number"))
            End Sub)
    End Sub

    ''' <summary>Uploads the file through Add Related Files and returns the message.</summary>
    Private Shared Function AddFile(main As frmMain, recordId As Integer, path As String) As String
        Dim panel = Open(main, "Add Related Files")
        Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
        Find(Of NumericUpDown)(panel, "numRecordId").Value = recordId
        ' The file's path is typed into textBox1 and sent as it stands.
        Find(Of TextBox)(panel, "textBox1").Text = path
        Return ClickForMessage(panel, "btnExecute")
    End Function

    <Fact>
    Public Sub AddRelatedFilesKeepsTheFileOrSaysWhy()
        Run(Sub()
                Dim main = Login()
                ' A fresh GUID in the name keeps each run's upload apart from earlier ones.
                Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "add-" & Guid.NewGuid().ToString("N") & ".txt")
                IO.File.WriteAllText(path, "first")
                ' The success message names the file by its bare name and says which record it was
                ' added to.
                Assert.Equal(IO.Path.GetFileName(path) & " was added to record 3.", AddFile(main, 3, path))
                ' An unknown record is reported by its record and object numbers.
                Assert.Equal("Record 999 of object 1 does not exist.", AddFile(main, 999, path))
                ' A path that does not exist gives a message that includes that path.
                Assert.Contains(".missing", AddFile(main, 3, path & ".missing"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RelatedFilesShowsTheRecordsFilesAndTheirEarlierVersions()
        Run(Sub()
                Dim main = Login()
                Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "rel-" & Guid.NewGuid().ToString("N") & ".txt")
                Dim name = IO.Path.GetFileName(path)
                IO.File.WriteAllText(path, "one")
                ' The same file name is uploaded twice with different content, so the second
                ' upload becomes the current file and the first an earlier version.
                AddFile(main, 3, path)
                IO.File.WriteAllText(path, "two")
                AddFile(main, 3, path)
                ' With cmbShowAll set to "false", only the current file is listed and no version
                ' nodes appear under it.
                Dim panel = Execute(Open(main, "Related Files"), "numObjectId", 1, "numRecordId", 3, "cmbShowAll", "false")
                Assert.Contains(name, Paths(panel))
                Assert.DoesNotContain(name & "/" & name & " (version 1)", Paths(panel))
                Execute(panel, "cmbShowAll", "true")
                ' With "true", each earlier version appears as a child named after the file plus "
                ' (version N)".
                Assert.Contains(name & "/" & name & " (version 1)", Paths(panel))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddReferencesPutsTheRecordInTheFolderOnce()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add References")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of NumericUpDown)(panel, "numRefRecordId").Value = 2
                Find(Of NumericUpDown)(panel, "numRecObjectId").Value = 2
                Find(Of NumericUpDown)(panel, "numRecRecordId").Value = 12
                Find(Of NumericUpDown)(panel, "numPrFolderId").Value = 2
                ' The second click with the same inputs is refused, so a record enters a folder
                ' only once.
                Assert.Equal("Record 12 was added to folder 2 of record 2.", ClickForMessage(panel, "btnExecute"))
                Assert.Equal("Record 12 is already in that folder.", ClickForMessage(panel, "btnExecute"))
                Find(Of NumericUpDown)(panel, "numPrFolderId").Value = 3
                ' A folder number the object does not define is refused.
                Assert.Equal("Object 1 has no reference folder 3.", ClickForMessage(panel, "btnExecute"))
                ' The reference is checked through a different panel, in folder 2 of record 2.
                Dim records = Execute(Open(main, "Reference Records"), "numObjectId", 1, "numRecordId", 2, "numFolderId", 2)
                Assert.Equal({"PRT-1002"}, Column(records, "grdResult", "part_number"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CreateLinkedRecordsAddsRecordsToTheObject()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Create Linked Records")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 6
                Find(Of TextBox)(panel, "txtRecordIds").Text = "10,12"
                ' Only the start of the message is fixed; the rest of it is not checked.
                Assert.StartsWith("Created linked records ", ClickForMessage(panel, "btnExecute"))
                Find(Of TextBox)(panel, "txtRecordIds").Text = "10,404"
                ' The unknown id is named in the message even though 10 in the same list does
                ' exist.
                Assert.Equal("Record 404 does not exist.", ClickForMessage(panel, "btnExecute"))
                Find(Of TextBox)(panel, "txtRecordIds").Text = ""
                ' An empty id list is refused before anything is sent.
                Assert.Equal("No record ids were given.", ClickForMessage(panel, "btnExecute"))
                Dim records = Execute(Open(main, "Object Records"), "numObjectId", 6, "txtSearchIn", "part_number", "txtSearchFor", "PRT-100")
                ' Record 12 (PRT-1002) was linked into object 6 and shows up, while PRT-1001 was
                ' never linked and does not.
                Assert.Contains("PRT-1002", Json(records))
                Assert.DoesNotContain("PRT-1001", Json(records))
            End Sub)
    End Sub
End Class
