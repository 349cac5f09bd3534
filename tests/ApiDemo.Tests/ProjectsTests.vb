''' <summary>Projects and Processes, opened from frmMain's tree, against stubs/BackEnd's store.</summary>
Public Class ProjectsTests

    ''' <summary>
    ''' Names and values alternate as Objects; each value is converted on assignment to the
    ''' NumericUpDown's Decimal Value, so an Integer such as 3 becomes 3D.
    ''' </summary>
    Private Shared Sub SetIds(panel As Control, ParamArray namesAndValues() As Object)
        For i = 0 To namesAndValues.Length - 1 Step 2
            Find(Of NumericUpDown)(panel, namesAndValues(i)).Value = namesAndValues(i + 1)
        Next
    End Sub

    ''' <summary>Presses Execute and returns the message box text, with the id list typed first.</summary>
    Private Shared Function Send(panel As Control, idBox As String, ids As String) As String
        ' The id list is typed as free text, so its parsing and rejection happen in the panel, as
        ' the bad-id check below shows.
        Find(Of TextBox)(panel, idBox).Text = ids
        Return ClickForMessage(panel, "btnExecute")
    End Function

    ''' <summary>Runs Get Process Items for process 4/recordId and returns its panel.</summary>
    Private Shared Function ProcessItems(main As frmMain, showAll As String, Optional recordId As Integer = 1) As Control
        ' Object 4 is the process object here, and recordId picks the process, defaulting to 1.
        Dim panel = Open(main, "Get Process Items")
        SetIds(panel, "numObjectId", 4, "numRecordId", recordId)
        Find(Of ComboBox)(panel, "cmbShowAll").Text = showAll
        Dim json = Find(Of RichTextBox)(panel, "txtJSON")
        ' The pane is emptied so the wait ends on this reply and not on an earlier one.
        json.Text = ""
        Click(panel, "btnExecute")
        Assert.True(WaitFor(Function() json.Text <> ""))
        Return panel
    End Function

    Private Shared Function Listed(panel As Control) As String()
        ' The rows are bound to AffectedItemsDataModel, and each one is read back as
        ' "object/record", for example "2/10"; DirectCast throws if the grid holds anything else.
        Return Find(Of DataGridView)(panel, "grvProcessItems").Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) DirectCast(r.DataBoundItem, AffectedItemsDataModel)).Select(Function(i) i.object_id & "/" & i.record_id).ToArray()
    End Function

    <Fact>
    Public Sub AddResourcesStoresTheUsersOnTheStageAndRefusesOneAlreadyThere()
        Run(Sub()
                Dim panel = Open("Add Resources")
                SetIds(panel, "numObjectId", 3, "numRecordId", 2, "numStageId", 3)
                ' Ids may have spaces after the commas, and the message gives how many users were
                ' added.
                Assert.Equal("2 resource(s) added to stage 3.", Send(panel, "txtUserIds", "1, 2"))
                ' A user already on the stage is refused by id.
                Assert.Equal("User 2 is already a resource of stage 3.", Send(panel, "txtUserIds", "2"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RemoveResourcesTakesTheUserOffTheStageThroughTheSharedPanel()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add Resources")
                SetIds(panel, "numObjectId", 3, "numRecordId", 2, "numStageId", 4)
                Assert.Equal("1 resource(s) added to stage 4.", Send(panel, "txtUserIds", "2"))
                ' frmMain flips the same panel to removing, resets object and record to 1 and keeps the stage.
                Assert.Same(panel, Open(main, "Remove Resources"))
                ' Object and record are set again after the panel's reset; the stage stays at 4.
                SetIds(panel, "numObjectId", 3, "numRecordId", 2)
                Assert.Equal("1 resource(s) removed from stage 4.", Send(panel, "txtUserIds", "2"))
                ' Removing the same user a second time is refused.
                Assert.Equal("User 2 is not a resource of stage 4.", Send(panel, "txtUserIds", "2"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ResourcesRefuseAnUnknownProjectStageOrUserAndTheControlRejectsABadId()
        Run(Sub()
                Dim panel = Open("Add Resources")
                SetIds(panel, "numObjectId", 3, "numRecordId", 9, "numStageId", 1)
                ' Record 9 does not exist, so the project is refused before the stage or the users
                ' are looked at.
                Assert.Equal("Project 3/9 was not found.", Send(panel, "txtUserIds", "1"))
                SetIds(panel, "numRecordId", 1, "numStageId", 3)
                ' Stage 3 is absent from project 3/1.
                Assert.Equal("Stage 3 was not found in project 3/1.", Send(panel, "txtUserIds", "1"))
                SetIds(panel, "numStageId", 1)
                ' In "2,9999" the unknown id is the one named, even though user 2 exists.
                Assert.Equal("User 9999 was not found.", Send(panel, "txtUserIds", "2,9999"))
                ' A non-numeric id gives a message that mentions format.
                Assert.Contains("format", Send(panel, "txtUserIds", "2,x"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddDeliverablesStoresTheRecordsOnTheStageAndRefusesKnownOrUnknownOnes()
        Run(Sub()
                Dim panel = Open("Add Deliverables In Projects")
                SetIds(panel, "numObjectId", 3, "numRecordId", 1, "numStageId", 2, "numChildObjectId", 2)
                ' numChildObjectId gives the object of the deliverables, so 10 and 11 are records
                ' of object 2.
                Assert.Equal("2 deliverable(s) added to stage 2.", Send(panel, "txtRecordIds", "10,11"))
                Assert.Equal("Record 2/11 is already a deliverable of stage 2.", Send(panel, "txtRecordIds", "11"))
                ' Deliverables are named as "object/record", for example 2/9999.
                Assert.Equal("Record 2/9999 was not found.", Send(panel, "txtRecordIds", "9999"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RemoveDeliverablesTakesTheRecordOffTheStage()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add Deliverables In Projects")
                SetIds(panel, "numObjectId", 3, "numRecordId", 1, "numStageId", 1, "numChildObjectId", 2)
                Assert.Equal("1 deliverable(s) added to stage 1.", Send(panel, "txtRecordIds", "12"))
                Assert.Same(panel, Open(main, "Remove Deliverables In Projects"))
                ' After the switch to removing, object and child object are set again, while the
                ' record and stage 1 are kept.
                SetIds(panel, "numObjectId", 3, "numChildObjectId", 2)
                Assert.Equal("1 deliverable(s) removed from stage 1.", Send(panel, "txtRecordIds", "12"))
                ' A second removal of the same record is refused.
                Assert.Equal("Record 2/12 is not a deliverable of stage 1.", Send(panel, "txtRecordIds", "12"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProjectStagesListsTheProjectsStagesOrTheReasonForAnUnknownOne()
        Run(Sub()
                Dim panel = Open("Project Stages")
                Dim json = Find(Of RichTextBox)(panel, "txtJSON")
                SetIds(panel, "numObjectId", 3, "numRecordId", 1)
                ' This panel is run by hand rather than through ObjectsTests.Execute, so it waits
                ' on the reply pane directly.
                Click(panel, "btnExecute")
                Assert.True(WaitFor(Function() json.Text <> ""))
                ' The grid's DataSource is a DataTable, so the stages are read from its
                ' description column.
                Dim table = DirectCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable)
                Assert.Equal({"Design", "Build"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("description"))))
                SetIds(panel, "numRecordId", 9)
                Click(panel, "btnExecute")
                ' For an unknown project the reason appears in the reply pane.
                Assert.True(WaitFor(Function() json.Text.Contains("Project 3/9 was not found.")))
            End Sub)
    End Sub

    <Fact>
    Public Sub CreateProjectWithATemplateMakesItsStagesWhichTakeResources()
        Run(Sub()
                Dim main = Login()
                Dim create = Open(main, "Create Project")
                SetIds(create, "numTemplateId", 1)
                ' The template id set on the create panel applies to this save, so its message
                ' names the template whose stages were copied.
                Dim message = CreateAndUpdateTests.Save(main, "Create Project", 3, 301, "part_number", "PRJ-T1")
                Assert.EndsWith(" with the stages of Standard project.", message)
                ' The new project's record id is taken from the message, which begins "Project N
                ' ".
                Dim recordId = CInt(Text.RegularExpressions.Regex.Match(message, "^Project (\d+) ").Groups(1).Value)

                Dim panel = Open(main, "Project Stages")
                SetIds(panel, "numObjectId", 3, "numRecordId", recordId)
                Click(panel, "btnExecute")
                Assert.True(WaitFor(Function() Find(Of RichTextBox)(panel, "txtJSON").Text <> ""))
                Dim table = DirectCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable)
                ' The new project has the template's three stages, in order.
                Assert.Equal({"Design", "Build", "Test"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("description"))))

                ' The first stage's id comes from the stageid column, and that stage then accepts
                ' a resource like any other stage.
                Dim stageId = CInt(table.Rows(0)("stageid"))
                Dim resources = Open(main, "Add Resources")
                SetIds(resources, "numObjectId", 3, "numRecordId", recordId, "numStageId", stageId)
                Assert.Equal($"1 resource(s) added to stage {stageId}.", Send(resources, "txtUserIds", "2"))

                ' Template 3 is a template of the processes.
                SetIds(create, "numTemplateId", 3)
                ' The message names the template, the object's id and the object's name.
                Assert.Equal("Template 3 was not found for object 3 (Projects).", ClickForMessage(create, "btnExecute"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProjectTemplatesListsTheObjectsTemplates()
        Run(Sub()
                Dim panel = Open("Project Templates")
                SetIds(panel, "numObjectId", 3)
                Click(panel, "btnExecute")
                Assert.True(WaitFor(Function() Find(Of RichTextBox)(panel, "txtJSON").Text <> ""))
                Dim table = DirectCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable)
                Assert.Equal({"Standard project", "Engineering change project"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("templatename"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub GetProcessItemsListsTheCurrentStageOrAllAndARowShowsItsFields()
        Run(Sub()
                Dim main = Login()
                ' "True" lists the items of every stage.
                Dim all = Listed(ProcessItems(main, "True"))
                Assert.Contains("2/10", all)
                Assert.Contains("2/11", all)
                Dim panel = ProcessItems(main, "False")
                ' "False" keeps only the current stage, so 2/10 is listed first and 2/11 drops
                ' out.
                Assert.Equal("2/10", Listed(panel)(0))
                Assert.DoesNotContain("2/11", Listed(panel))
                ' A row click lists the fields of that item.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of DataGridView)(panel, "grvProcessItems"), {EventArgs.Empty})
                Assert.Contains("Frame assembly", Find(Of DataGridView)(panel, "grvProperties").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(2).Value)))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddProcessItemsShowInALaterGetAndOneAlreadyThereIsRefused()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add Process Items")
                ' numReordId is the name of this panel's record input; the other panels use
                ' numRecordId.
                SetIds(panel, "numObjectId", 4, "numReordId", 1, "numStageId", 2, "numChildObjectId", 1)
                ' Here the message counts the items added to the process rather than to the stage.
                Assert.Equal("2 affected item(s) added to process 4/1.", Send(panel, "txtRecordIds", "2,3"))
                ' A duplicate is refused with its stage named.
                Assert.Equal("Record 1/3 is already an affected item at stage 2.", Send(panel, "txtRecordIds", "3"))
                Dim all = Listed(ProcessItems(main, "True"))
                Assert.Contains("1/2", all)
                Assert.Contains("1/3", all)
            End Sub)
    End Sub

    <Fact>
    Public Sub RemoveProcessItemsTakesTheItemOutOfALaterGet()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add Process Items")
                SetIds(panel, "numObjectId", 4, "numReordId", 1, "numStageId", 1, "numChildObjectId", 2)
                ' Record 12 of object 2 becomes an affected item at stage 1 of process 4/1.
                Assert.Equal("1 affected item(s) added to process 4/1.", Send(panel, "txtRecordIds", "12"))
                ' The same panel, its inputs kept.
                Assert.Same(panel, Open(main, "Remove Process Items"))
                ' The removal reuses the ids still typed in txtRecordIds and the other inputs, so
                ' no ids are set again.
                Assert.Equal("1 affected item(s) removed from process 4/1.", ClickForMessage(panel, "btnExecute"))
                ' A second removal of the same item is refused.
                Assert.Equal("Record 2/12 is not an affected item at stage 1.", ClickForMessage(panel, "btnExecute"))
                Assert.DoesNotContain("2/12", Listed(ProcessItems(main, "True")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProcessItemsRefuseAnUnknownProcessOrStage()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add Process Items")
                SetIds(panel, "numObjectId", 4, "numReordId", 9, "numStageId", 1, "numChildObjectId", 2)
                Assert.Equal("Process 4/9 was not found.", Send(panel, "txtRecordIds", "10"))
                SetIds(panel, "numReordId", 1, "numStageId", 3)
                Assert.Equal("Stage 3 was not found in process 4/1.", Send(panel, "txtRecordIds", "10"))
                ' Getting process 9 lists nothing and puts the same not-found reason in the reply
                ' pane.
                Dim items = ProcessItems(main, "True", 9)
                Assert.Empty(Listed(items))
                Assert.Contains("Process 4/9 was not found.", Find(Of RichTextBox)(items, "txtJSON").Text)
            End Sub)
    End Sub
End Class
