''' <summary>Property Card and Tasks operations, through their panels in frmMain, against stubs/BackEnd.</summary>
Public Class PropertyCardTests
    ''' <summary>
    ''' The tests read Doc2's state back as record 2 of object 1, Doc1 and Doc3 as records 1 and 3,
    ''' and Prt11's walk as records of object 2.
    ''' </summary>
    Const Doc1 = "3f2a9c1e-0d4b-4c1a-9a51-1b6f0e2d7a01", Doc2 = "3f2a9c1e-0d4b-4c1a-9a51-1b6f0e2d7a02"
    Const Doc3 = "3f2a9c1e-0d4b-4c1a-9a51-1b6f0e2d7a03", Prt11 = "7c1d2e3f-4a5b-4c6d-8e9f-0a1b2c3d4e11"

    ''' <summary>Fills a check-out/in panel and returns the message that its click brings up.</summary>
    Private Shared Function Check(main As frmMain, operation As String, objectId As Integer, guid As String, level As Integer) As String
        ' Open selects the operation's node on each call, so each Check works on the panel that
        ' frmMain shows for that operation at that moment.
        Dim panel = Open(main, operation)
        Find(Of NumericUpDown)(panel, "numObjId").Value = objectId
        Find(Of TextBox)(panel, "txtRecordGuid").Text = guid
        ' The level limits how far down the BOM the operation goes: from PRT-1001, level 2 reaches
        ' its child PRT-1002.
        Find(Of NumericUpDown)(panel, "numBomLevel").Value = level
        ' The reply is read from the first message box shown after the click, not from a JSON tab.
        Return ClickForMessage(panel, "btnExecute")
    End Function

    ''' <summary>
    ''' The data is the Records Data text; the tests pass a JSON list of object_id and record_guid
    ''' pairs.
    ''' </summary>
    Private Shared Function Batch(main As frmMain, operation As String, data As String, level As Integer) As String
        Dim panel = Open(main, operation)
        Find(Of TextBox)(panel, "textBox1").Text = data
        ' On the batch panels, the level is typed into the control named numRecordId.
        Find(Of NumericUpDown)(panel, "numRecordId").Value = level
        Return ClickForMessage(panel, "btnExecute")
    End Function

    ''' <summary>
    ''' Reads status_description from the first row of Record Information. If the grid is empty,
    ''' indexing row 0 throws and fails the test.
    ''' </summary>
    Private Shared Function RecordState(main As frmMain, objectId As Integer, recordId As Integer) As String
        Dim panel = Open(main, "Record Information")
        Execute(panel, "numObjectId", objectId, "numRecordId", recordId)
        Return Column(panel, "grdResult", "status_description")(0)
    End Function

    <Fact>
    Public Sub StructureByIdShowsTheTabsGroupWithTheRecordsValues()
        Run(Sub()
                Dim panel = Open("Property Card Structure by ID")
                ' Execute takes name and value pairs, here object 1, record 1, field group 101 and
                ' tab 11, then waits for the JSON tab to show text.
                Execute(panel, "numObjectId", 1, "numRecordId", 1, "numFieldGroupId", 101, "numTabId", 11)
                Assert.Equal({"General"}, Column(panel, "grvObjects", "group_name"))
                Dim groups = Find(Of DataGridView)(panel, "grvObjects")
                ' OnClick is protected on Control, so reflection raises the grid's Click the way a
                ' user's click would; the assertions show that this click is what fills
                ' grvProperties.
                Dim clickGroups = Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(groups, {EventArgs.Empty})
                ' The row is selected before the click because the fields shown follow the
                ' selected group row.
                groups.Rows(0).Selected = True
                clickGroups()
                Assert.Equal({"DOC-0001", "Assembly drawing"}, Column(panel, "grvProperties", "saved_value"))

                ' A click with no row selected shows no fields.
                groups.ClearSelection()
                clickGroups()
                ' With no selection the property grid is left with no columns at all, not just no
                ' rows.
                Assert.Empty(Find(Of DataGridView)(panel, "grvProperties").Columns)

                ' The group is not on the Files tab.
                Assert.Equal("[]", Execute(panel, "numTabId", 12))
            End Sub)
    End Sub

    <Fact>
    Public Sub StructureSettingsNeedsTheGuidAndShowsTheGroup()
        Run(Sub()
                Dim panel = Open("Property Card Structure Settings")
                ' Without a guid the click brings up a message box instead of a reply, so
                ' ClickForMessage is used in place of Execute.
                Assert.Equal("RecordGuid is required", ClickForMessage(panel, "btnExecute"))
                Find(Of TextBox)(panel, "txtRecordGuid").Text = Doc2
                ' The guid stays in its text box, so only the object and field group are set here.
                Execute(panel, "numObjectId", 1, "numFieldGroupId", 102)
                Assert.Equal({"Details"}, Column(panel, "grvObjects", "group_name"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RecordInformationShowsTheRecord()
        Run(Sub()
                Dim panel = Open("Record Information")
                ' Record Information is read one record at a time, by object id and record id.
                Execute(panel, "numObjectId", 1, "numRecordId", 3)
                Assert.Equal({"DOC-0003"}, Column(panel, "grdResult", "part_number"))
                Assert.Equal({"jdoe"}, Column(panel, "grdResult", "created_by"))
                ' The date is taken from the DataTable behind the grid, not through Column, so it
                ' is compared as a DateTime rather than as text whose format depends on the
                ' culture.
                Assert.Equal(New DateTime(2026, 1, 7, 10, 0, 0), DirectCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable).Rows(0)("record_created_date"))
                ' Record ids count within an object, so record 1 of object 3 is a different record
                ' with its own creator.
                Execute(panel, "numObjectId", 3, "numRecordId", 1)
                Assert.Equal({"admin"}, Column(panel, "grdResult", "created_by"))
                Assert.Equal(New DateTime(2026, 1, 12, 9, 0, 0), DirectCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable).Rows(0)("record_created_date"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SectionsListsTheObjectsTabs()
        Run(Sub()
                Dim panel = Open("Sections")
                Execute(panel, "numObjectId", 2)
                ' Column returns text, so the tab ids compare as strings, in the order the reply
                ' lists them.
                Assert.Equal({"21", "22"}, Column(panel, "grdResult", "property_tab_id"))
                Assert.Equal({"Properties", "Files"}, Column(panel, "grdResult", "display_name"))
            End Sub)
    End Sub

    <Fact>
    Public Sub FileInformationShowsThePrimaryFilesFirstAndLatestVersion()
        Run(Sub()
                Dim panel = Open("File Information")
                Execute(panel, "numObjectId", 1, "numRecordId", 1)
                ' Only row 0, the primary file, is checked; its values come typed from the
                ' DataTable.
                Dim row = DirectCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable).Rows(0)
                Assert.Equal("DOC-0001.txt", row("file_name"))
                Assert.Equal(New DateTime(2024, 3, 1, 10, 0, 0), row("uploaded_date"))
                Assert.Equal(New DateTime(2024, 3, 8, 10, 0, 0), row("last_modified"))
                ' A record without files still gets a reply in the JSON tab, so Execute returns
                ' and the text is searched.
                Assert.Contains("has no files", Execute(panel, "numObjectId", 2, "numRecordId", 12))
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldInfoShowsTheField()
        Run(Sub()
                Dim panel = Open("Field Info")
                Execute(panel, "numObjectId", 1, "numFieldId", 1021)
                Assert.Equal({"material"}, Column(panel, "grdResult", "system_name"))
                Assert.Equal({"Steel"}, Column(panel, "grdResult", "default_value"))
                ' Object 1 stays in its input from the last Execute, and only the field id
                ' changes; the refusal names both ids.
                Assert.Contains("No field 9 in object 1", Execute(panel, "numFieldId", 9))
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckOutMarksTheRecordAndItsBomChildrenToTheLevel()
        Run(Sub()
                ' Login signs in with its default account and returns the frmMain that opens.
                Dim main = Login()
                ' In the data file PRT-1001 holds PRT-1002, which PRT-1000 (not walked from here) holds too.
                Assert.Equal("Checked out PRT-1001, PRT-1002.", Check(main, "Check Out", 2, Prt11, 2))
                ' Record 12 of object 2 now reads as checked out, while record 10 still reads as
                ' checked in, so the walk went only downward.
                Assert.Equal("Checked out by admin", RecordState(main, 2, 12))
                Assert.Equal("Checked in", RecordState(main, 2, 10))
                Dim recent = Open(main, "Recent")
                ' With no inputs, Execute only clicks and waits for the reply.
                Execute(recent)
                ' Only the first two rows are checked, because Recent can list other records after
                ' them.
                Assert.Equal({"PRT-1001", "PRT-1002"}, Column(recent, "grdResult", "display_name").Take(2))
                Assert.Equal({"1", "1"}, Column(recent, "grdResult", "checked_status").Take(2))
                ' A second check-out is refused, even with a deeper level, and the reply names the
                ' root record already checked out.
                Assert.Equal("PRT-1001 is already checked out by admin.", Check(main, "Check Out", 2, Prt11, 3))
                ' Checking in puts both records back, so later tests that read them find them
                ' checked in.
                Assert.Equal("Checked in PRT-1001, PRT-1002.", Check(main, "Check In", 2, Prt11, 3))
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckInRefusesARecordThatIsNotCheckedOut()
        Run(Sub()
                Dim main = Login()
                ' Check-in is refused until the record has been checked out.
                Assert.Equal("DOC-0002 is not checked out.", Check(main, "Check In", 1, Doc2, 1))
                ' The reply to this check-out is not needed; it only sets up the check-in.
                Check(main, "Check Out", 1, Doc2, 1)
                Assert.Equal("Checked in DOC-0002.", Check(main, "Check In", 1, Doc2, 1))
                Assert.Equal("Checked in", RecordState(main, 1, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchesCheckOutAndInEveryListedRecord()
        Run(Sub()
                Dim main = Login()
                ' The doubled quotes are VB escapes, so the text is a JSON list of two records of
                ' object 1.
                Dim data = "[{""object_id"":1,""record_guid"":""" & Doc1 & """},{""object_id"":1,""record_guid"":""" & Doc3 & """}]"
                Assert.Equal("Checked out DOC-0001, DOC-0003.", Batch(main, "Check Out Batch", data, 1))
                ' Record 3 of object 1 is the DOC-0003 named in the reply.
                Assert.Equal("Checked out by admin", RecordState(main, 1, 3))
                Assert.Equal("Checked in DOC-0001, DOC-0003.", Batch(main, "Check In Batch", data, 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchRefusesBadRecordsDataAndChangesNothing()
        Run(Sub()
                Dim main = Login()
                ' Text that is not a JSON list is refused before any record is looked up.
                Assert.StartsWith("Records Data must be a JSON list", Batch(main, "Check Out Batch", "DOC-0002", 1))
                ' The first entry is a real record and the second has a guid that matches none.
                Dim data = "[{""object_id"":1,""record_guid"":""" & Doc2 & """},{""object_id"":1,""record_guid"":""nope""}]"
                Assert.Equal("No record with guid nope in object 1.", Batch(main, "Check Out Batch", data, 1))
                ' DOC-0002 is still checked in, so the whole batch is refused when any entry is
                ' unknown.
                Assert.Equal("Checked in", RecordState(main, 1, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub TreeShowsTheFiltersWithTheirSubFilters()
        Run(Sub()
                Dim panel = Open("Tree")
                ' Tree fills treeResult rather than the JSON tab, so the test clicks and waits for
                ' nodes instead of using Execute.
                Click(panel, "btnExecute")
                Dim tree = Find(Of TreeView)(panel, "treeResult")
                Assert.True(WaitFor(Function() tree.Nodes.Count > 0))
                ' Each top node is flattened to "text: child, child" so that the whole tree
                ' compares as one array.
                Assert.Equal({"My Tasks: Open, Waiting", "Team Tasks: Engineering"},
                             tree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & ": " & String.Join(", ", n.Nodes.Cast(Of TreeNode)().Select(Function(c) c.Text))).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub TaskRecordsFiltersAndPagesTheTasks()
        Run(Sub()
                Dim panel = Open("Task Records")
                ' A top filter takes its sub-filters' tasks; completed and cancelled ones only when asked.
                Execute(panel, "numFilterId", 1)
                Assert.Equal({"Review assembly drawing", "Order bolts"}, Column(panel, "grdResult", "subject"))
                Find(Of ComboBox)(panel, "cmbShowCompleted").Text = "true"
                ' The filter id stays 1. With one task per page, page 2 shows the second task of
                ' the list, which now includes completed ones.
                Execute(panel, "numLimitRecords", 1, "numPageDisplayed", 2)
                Assert.Equal({"Update side plate"}, Column(panel, "grdResult", "subject"))

                Find(Of ComboBox)(panel, "cmbShowCanceled").Text = "true"
                Find(Of TextBox)(panel, "txtSimpleSearchFor").Text = "re"
                ' The limit and page are set back to 100 and 1; otherwise the paging from the step
                ' before would still apply.
                Execute(panel, "numFilterId", 5, "numLimitRecords", 100, "numPageDisplayed", 1)
                ' Both subjects contain "re", and filter 5 is asked to show completed and
                ' cancelled tasks.
                Assert.Equal({"Frame stress check", "Retest report"}, Column(panel, "grdResult", "subject"))
            End Sub)
    End Sub
End Class
