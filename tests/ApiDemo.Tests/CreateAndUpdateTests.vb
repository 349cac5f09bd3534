Imports System.Text.RegularExpressions

''' <summary>Create and Update: the property card screens against stubs/BackEnd.</summary>
Public Class CreateAndUpdateTests

    ''' <summary>
    ''' Opens the screen, sets Object Id and its second input (GroupFieldId or Record Guid), presses
    ''' Get Fields, types the values (system name, value, ...) and presses Execute; returns the message.
    ''' </summary>
    Friend Shared Function Save(main As frmMain, operation As String, objectId As Integer, key As Object, ParamArray values As String()) As String
        Dim panel = Open(main, operation)
        Dim grid = LoadFields(panel, objectId, key)
        ' values alternates system names and values. An odd count reads values(i + 1) past the end
        ' and throws IndexOutOfRangeException. With no values the loop does not run and the fields
        ' keep what Get Fields loaded. For example, ("part_number", "NEW-2", "description", "X")
        ' sets two rows.
        For i = 0 To values.Length - 1 Step 2
            Row(grid, values(i)).Cells("Values").Value = values(i + 1)
        Next
        Return ClickForMessage(panel, "btnExecute")
    End Function

    Private Shared Function LoadFields(panel As Control, objectId As Integer, key As Object) As DataGridView
        Find(Of NumericUpDown)(panel, "numObjectId").Value = objectId
        ' The key's type picks the input: a String goes to txtRecordGuid, and anything else to
        ' numRecordId. On the Create screens numRecordId holds the field group, such as 201.
        If TypeOf key Is String Then Find(Of TextBox)(panel, "txtRecordGuid").Text = key Else Find(Of NumericUpDown)(panel, "numRecordId").Value = key
        Dim grid = Find(Of DataGridView)(panel, "grdResult")
        ' Clearing DataSource brings the row count to zero, so the wait ends only when this
        ' click's fields arrive, not on rows left from an earlier load.
        grid.DataSource = Nothing
        Click(panel, "BtnGetFields")
        Assert.True(WaitFor(Function() grid.Rows.Count > 0), "Get Fields loaded no fields.")
        Return grid
    End Function

    Private Shared Function Row(grid As DataGridView, systemName As String) As DataGridViewRow
        ' First throws InvalidOperationException when no row has that system name, so a field
        ' missing from the group fails the test at once.
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("system_name").Value) = systemName)
    End Function

    ''' <summary>The Values that Update Record's Get Fields shows for a saved record's field.</summary>
    Private Shared Function Saved(main As frmMain, objectId As Integer, guid As String, systemName As String) As String
        ' Every read goes through Update Record, whichever screen made the change, so created and
        ' updated values are checked through the same path.
        Return Row(LoadFields(Open(main, "Update Record"), objectId, guid), systemName).Cells("Values").Value.ToString()
    End Function

    Private Shared Function NewGuid(message As String) As String
        ' This returns the first 36-character run of lower-case hex digits and hyphens inside
        ' parentheses, or "" when there is none. An upper-case guid would not match.
        Return Regex.Match(message, "\(([0-9a-f-]{36})\)").Groups(1).Value
    End Function

    <Theory>
    <InlineData("Create Record", 2, 201, "Record", "Parts")>
    <InlineData("Create Project", 3, 301, "Project", "Projects")>
    <InlineData("Create Process", 4, 401, "Process", "Processes")>
    <InlineData("Create Case", 5, 501, "Case", "Cases")>
    <InlineData("Create CRM", 6, 601, "CRM", "CRM")>
    Public Sub CreateAddsARecordWithTheGivenValues(operation As String, objectId As Integer, groupId As Integer, kind As String, objectName As String)
        Run(Sub()
                Dim main = Login()
                ' Each object gets its own part number, such as "NEW-2", and a description naming
                ' the screen, so the lookups below can tell the records apart.
                Dim message = Save(main, operation, objectId, groupId, "part_number", "NEW-" & objectId, "description", "Made by " & operation)
                Assert.Matches("^" & kind & " \d+ \(.{36}\) was created in " & objectName & "\.$", message)
                Assert.Equal("Made by " & operation, Saved(main, objectId, NewGuid(message), "description"))
                ' Object Records and Record Information show the new record too.
                Assert.Contains(NewGuid(message), Execute(Open(main, "Object Records"), "numObjectId", objectId))
                ' The number after the leading word is the record id: "CRM 12 (...)" gives 12. \w+
                ' covers every kind in the theory.
                Dim recordId = CInt(Regex.Match(message, "^\w+ (\d+)").Groups(1).Value)
                Assert.Contains("NEW-" & objectId, Execute(Open(main, "Record Information"), "numObjectId", objectId, "numRecordId", recordId))
            End Sub)
    End Sub

    <Fact>
    Public Sub CreateDocumentSendsItsPrimaryFile()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Create Document")
                Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "spec-cu.txt")
                IO.File.WriteAllText(path, "hello")
                Find(Of TextBox)(panel, "textBox1").Text = path
                Dim message = Save(main, "Create Document", 1, 101, "part_number", "DOC-NEW")
                Assert.Matches("^Document \d+ \(.{36}\) was created in Documents with the file spec-cu.txt\.$", message)
                Assert.Equal("DOC-NEW", Saved(main, 1, NewGuid(message), "part_number"))

                ' No primary file: the control reports the read failure and sends nothing.
                Find(Of TextBox)(panel, "textBox1").Text = ""
                Assert.DoesNotMatch("created", Save(main, "Create Document", 1, 101))
            End Sub)
    End Sub

    <Theory>
    <InlineData("Update Record", 2, "Record", "Parts")>
    <InlineData("Update Document", 1, "Document", "Documents")>
    <InlineData("Update Project", 3, "Project", "Projects")>
    <InlineData("Update Process", 4, "Process", "Processes")>
    <InlineData("Update Case", 5, "Case", "Cases")>
    <InlineData("Update CRM", 6, "CRM", "CRM")>
    Public Sub UpdateChangesTheGivenFieldsOfTheRecord(operation As String, objectId As Integer, kind As String, objectName As String)
        Run(Sub()
                Dim main = Login()
                ' The field group is objectId * 100 + 1, so object 2 uses 201, matching the groups
                ' of the Create theory. The record is made through Create Record for every object.
                Dim guid = NewGuid(Save(main, "Create Record", objectId, objectId * 100 + 1, "part_number", "UPD-" & objectId))
                ' Get Fields fills Values with the saved values, which Execute sends again; the guid's case does not matter.
                Dim message = Save(main, operation, objectId, guid.ToUpperInvariant(), "description", "Changed")
                ' "2 fields" counts part_number, which Get Fields loaded and Execute sends again,
                ' plus the description typed here.
                Assert.Matches("^" & kind & " \d+ of " & objectName & " was updated \(2 fields\)\.$", message)
                Assert.Equal("Changed", Saved(main, objectId, guid, "description"))
                Assert.Equal("UPD-" & objectId, Saved(main, objectId, guid, "part_number"))

                ' With the server out of reach, Get Fields tells the failure and Execute says an error occurred.
                Dim panel = Open(main, operation)
                ' g_address is shared by every screen. The Finally puts BackEndUrl back even when
                ' an assertion fails, so later tests still reach the stub.
                g_address = "http://localhost:1/api/"
                Try
                    ' The message Get Fields shows is only dismissed; the assertion is on Execute.
                    ClickForMessage(panel, "BtnGetFields")
                    Assert.Equal("An error occurred. Please Try Again!", ClickForMessage(panel, "btnExecute"))
                Finally
                    g_address = BackEndUrl
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub InputThatDoesNotFitTheStoreIsRefusedWithTheReason()
        Run(Sub()
                Dim main = Login()
                ' Create CRM is given object 5, which holds Cases, so the screen's kind and the
                ' object disagree.
                Assert.Equal("Object 5 (Cases) does not hold CRM records.", Save(main, "Create CRM", 5, 501))
                Assert.Equal("Object 2 (Parts) has no record with the guid 'no-such-guid'.", Save(main, "Update Record", 2, "no-such-guid"))

                ' The fields come from object 2, group 201; then the inputs change before Execute.
                Dim panel = Open(main, "Create Record")
                Dim grid = LoadFields(panel, 2, 201)
                Row(grid, "part_number").Cells("Values").Value = "X"
                ' Field group 101 belongs to object 1, being the group Create Document uses, so it
                ' does not fit object 2.
                Find(Of NumericUpDown)(panel, "numRecordId").Value = 101
                Assert.Equal("Field group 101 is not a field group of object 2 (Parts).", ClickForMessage(panel, "btnExecute"))
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 99
                Assert.Equal("Object 99 does not exist.", ClickForMessage(panel, "btnExecute"))
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 2
                Find(Of NumericUpDown)(panel, "numRecordId").Value = 201
                ' Renaming the system_name cell sends a field the object does not have.
                Row(grid, "part_number").Cells("system_name").Value = "colour"
                Assert.Equal("Object 2 (Parts) has no field 'colour'.", ClickForMessage(panel, "btnExecute"))
            End Sub)
    End Sub
End Class
