Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

''' <summary>The BOM area of frmMain's tree, against stubs/BackEnd's data file.</summary>
Public Class BomTests

    ''' <summary>
    ''' Assigning a NumericUpDown's Value outside its Minimum..Maximum range throws
    ''' ArgumentOutOfRangeException, so every number the tests pass here must fit the limits of the
    ''' panel's box.
    ''' </summary>
    Private Shared Sub SetNum(panel As Control, name As String, value As Decimal)
        Find(Of NumericUpDown)(panel, name).Value = value
    End Sub

    ''' <summary>Clicks Execute and returns the JSON that the panel shows.</summary>
    Private Shared Function Json(panel As Control, Optional button As String = "btnExecute") As String
        ' The box is looked up before the click so that the wait below watches the same control.
        ' The wait ends on the first non-empty text, so Json only proves that some reply appeared;
        ' each caller parses and checks the content itself.
        Dim box = Find(Of RichTextBox)(panel, "txtJSON")
        Click(panel, button)
        Assert.True(WaitFor(Function() box.Text <> ""), "No reply was shown.")
        Return box.Text
    End Function

    ''' <summary>Adds the document under the document (configuration 3) through Add Bom Items; returns the new config instance id.</summary>
    Private Shared Function AddLine(main As frmMain, parent As Integer, child As Integer) As Long
        ' Parent and child are both records of object 1, so the new line puts one document under
        ' another in configuration 3. The quantity 5 set here is what
        ' AddBomItemsAddsALineThatRecordsShows later reads back as "5".
        Dim panel = Open(main, "Add Bom Items")
        SetNum(panel, "numParentObjectId", 1) : SetNum(panel, "numParentRecId", parent) : SetNum(panel, "numConfigId", 3)
        SetNum(panel, "numChildObjId", 1) : SetNum(panel, "numChildRecordId", child) : SetNum(panel, "numQuantity", 5)
        ' StartsWith runs before the regex so that a refusal fails with its own message. Otherwise
        ' the regex would find no match, Groups(1).Value would be "", and CLng("") would throw an
        ' InvalidCastException instead.
        Dim message = ClickForMessage(panel, "btnExecute")
        Assert.StartsWith($"Item {child} added to the BOM of record {parent}", message)
        ' The first run of digits after "config instance id" is taken: a message ending "config
        ' instance id 17" returns 17.
        Return CLng(Regex.Match(message, "config instance id (\d+)").Groups(1).Value)
    End Function

    ''' <summary>The line of the document's BOM (configuration 3, one level) as Records shows it, or Nothing.</summary>
    Private Shared Function Line(main As frmMain, parent As Integer, id As Long) As JToken
        ' Each call clicks Execute on Records again, so the row it returns reflects the store
        ' after the edit that came just before it.
        Dim panel = Open(main, "Records")
        SetNum(panel, "numConfigId", 3) : SetNum(panel, "numObjectId", 1) : SetNum(panel, "numRecordId", parent) : SetNum(panel, "numLevel", 1)
        ' FirstOrDefault gives Nothing when no row carries the id. RemoveItemsInBom relies on that
        ' to show a line is gone. The other tests index the result directly, so there a missing
        ' line fails with an exception.
        Return JArray.Parse(Json(panel)).FirstOrDefault(Function(r) CLng(r("config_instance_id")) = id)
    End Function

    ''' <summary>
    ''' custom_properties is an array of objects with system_name and value. First throws
    ''' InvalidOperationException when the name is absent. ToString on the value token gives "5" for
    ''' the number 5 and the bare text, without quotes, for a string.
    ''' </summary>
    Private Shared Function Prop(row As JToken, name As String) As String
        Return row("custom_properties").Children().First(Function(p) CStr(p("system_name")) = name)("value").ToString()
    End Function

    <Fact>
    Public Sub ConfigurationsOfARecord()
        Run(Sub()
                Dim panel = Open("Configurations")
                SetNum(panel, "numObjectId", 2)
                Find(Of TextBox)(panel, "txtRecordGuid").Text = "7C1D2E3F-4A5B-4C6D-8E9F-0A1B2C3D4E10"
                ' Assert.Equal compares the two sequences item by item, so the order of the
                ' configurations in the reply matters as well as their names.
                Dim names = JArray.Parse(Json(panel)).Select(Function(c) CStr(c("config_name")))
                Assert.Equal({"Engineering BOM", "Production BOM"}, names)
            End Sub)
    End Sub

    <Fact>
    Public Sub VersionsOfARecord()
        Run(Sub()
                Dim panel = Open("Versions")
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 10)
                ' Both the object id and the record id are needed here, and the revisions must
                ' come back in the order A, B.
                Assert.Equal({"A", "B"}, JArray.Parse(Json(panel)).Select(Function(v) CStr(v("revision"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub ViewsOfAConfiguration()
        Run(Sub()
                Dim panel = Open("Views")
                SetNum(panel, "numConfigId", 1)
                Assert.Equal({"Default", "Purchasing"}, JArray.Parse(Json(panel)).Select(Function(v) CStr(v("view_name"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub VariantsOfAnObject()
        Run(Sub()
                Dim panel = Open("Variants")
                SetNum(panel, "numObjectId", 2)
                ' The same three names appear in the refusal of "Huge" in
                ' EditsRefuseWhatDoesNotFitTheStore, so changing the variants in the stub data
                ' touches both tests.
                Assert.Equal({"Default", "Long", "Short"}, JArray.Parse(Json(panel)).Select(Function(v) CStr(v("name"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub ViewFormatThroughTheCSharpPanel()
        Run(Sub()
                Dim panel = Open("View Format")
                ' Comparing the type's name rather than the type itself needs no reference to the
                ' assembly that defines the panel.
                Assert.Equal("ctrFormatView", panel.GetType().Name)
                ' No inputs are set, so the reply comes from the panel's default values.
                Assert.Equal({"Standard", "Compact"}, JArray.Parse(Json(panel)).Select(Function(v) CStr(v("name"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldsOfAViewAndFormatView()
        Run(Sub()
                Dim panel = Open("Fields")
                SetNum(panel, "numConfigId", 1)
                Find(Of TextBox)(panel, "txtViewName").Text = "Purchasing"
                Assert.Equal({"part_number", "quantity", "supplier"}, JArray.Parse(Json(panel)).Select(Function(f) CStr(f("system_name"))))

                ' The default view in format view 2 leaves out the material of format view 1.
                Find(Of TextBox)(panel, "txtViewName").Text = ""
                ' With the view name cleared, the request falls back to the default view, and
                ' format view 2 is chosen. The assertion checks only that material is absent, not
                ' the full field list.
                SetNum(panel, "numViewConfigId", 2)
                Assert.DoesNotContain("material", JArray.Parse(Json(panel)).Select(Function(f) CStr(f("system_name"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub RecordsShowsTheTreeToTheLevelAndVersion()
        Run(Sub()
                Dim panel = Open("Records")
                ' Level 2 returns record 10's lines and their lines: record ids 11, 12 and 12. The
                ' second row's parent_config_instance_id of 1 places it under the first line.
                SetNum(panel, "numConfigId", 1) : SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 10) : SetNum(panel, "numLevel", 2)
                Dim rows = JArray.Parse(Json(panel))
                Assert.Equal({11L, 12L, 12L}, rows.Select(Function(r) CLng(r("record_id"))))
                Assert.Equal(1L, CLng(rows(1)("parent_config_instance_id")))

                ' A row's click shows its BOM fields.
                Dim grid = Find(Of DataGridView)(panel, "grvObjects")
                grid.Rows(0).Selected = True
                ' DataGridView.OnClick is protected, so it is reached through reflection. Row 0 is
                ' selected first so the click handler has a row to show. The five rows expected in
                ' grvProperties are that line's BOM fields in the stub data.
                grid.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                Assert.Equal(5, Find(Of DataGridView)(panel, "grvProperties").Rows.Count)

                ' Version 1 of the top level, one level deep.
                Find(Of ComboBox)(panel, "cmbGetLatest").SelectedIndex = 1
                ' The version index and the level change together here, so the single expected
                ' row, config instance 3, depends on both settings.
                SetNum(panel, "numVersionIndex", 1) : SetNum(panel, "numLevel", 1)
                Assert.Equal({3L}, JArray.Parse(Json(panel)).Select(Function(r) CLng(r("config_instance_id"))))

                ' The same record by its guid, given in upper case, which the record id gives way to.
                SetNum(panel, "numRecordId", 1) : Find(Of TextBox)(panel, "txtRecordGuid").Text = "7C1D2E3F-4A5B-4C6D-8E9F-0A1B2C3D4E10"
                ' Getting {3} again, rather than the lines of record 1, is what shows that the
                ' guid was used in place of the record id.
                Assert.Equal({3L}, JArray.Parse(Json(panel)).Select(Function(r) CLng(r("config_instance_id"))))
            End Sub)
    End Sub

    <Fact>
    Public Sub WhereUsedTopLevelsWalksUpAndExpandingLoadsTheLevelAbove()
        Run(Sub()
                Dim panel = Open("Where Used (Top Levels)")
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 12)
                ' Json is called only for its click and wait; the assertions read the tree, not
                ' the text.
                Json(panel)
                Dim tree = Find(Of TreeView)(panel, "treeResult")
                Assert.Equal({"PRT-1000 - (Frame assembly)", "PRT-1001 - (Side plate)"}, tree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                ' Under the second root, PRT-1001, the first child is PRT-1000 again. Its own
                ' first child has no nodes until it is expanded.
                Dim frame = tree.Nodes(1).Nodes(0)
                Assert.Equal("PRT-1000 - (Frame assembly)", frame.Text)
                Assert.Empty(frame.Nodes(0).Nodes.Cast(Of TreeNode)())
                ' Expanding PRT-1000 asks for its parents by its key, and the line above PRT-1003 appears.
                frame.Expand()
                ' Expand raises the tree's expand events, and the level above appears only later,
                ' so the test polls for it. The collected Messages are joined into the failure
                ' text to show what the panel reported.
                Assert.True(WaitFor(Function() frame.Nodes.Count > 0 AndAlso frame.Nodes(0).Nodes.Count > 0), String.Join("|", Messages))
                Assert.Equal("PRT-1004 - (Press line)", frame.Nodes(0).Nodes(0).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WhereUsedSingleLevelFromAParentKeyAndExpandingLoadsTheLevelAbove()
        Run(Sub()
                Dim panel = Open("Where Used (Single Level)")
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 12)
                ' Key 4 starts the walk from one parent line instead of every top level, which
                ' leaves a single root node.
                Find(Of TextBox)(panel, "txtKey").Text = "4"
                Json(panel)
                Dim tree = Find(Of TreeView)(panel, "treeResult")
                Assert.Equal({"PRT-1000 - (Frame assembly)"}, tree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                Dim frame = tree.Nodes(0)
                Assert.Empty(frame.Nodes(0).Nodes.Cast(Of TreeNode)())
                frame.Expand()
                Assert.True(WaitFor(Function() frame.Nodes.Count > 0 AndAlso frame.Nodes(0).Nodes.Count > 0), String.Join("|", Messages))
                Assert.Equal("PRT-1004 - (Press line)", frame.Nodes(0).Nodes(0).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddBomItemsAddsALineThatRecordsShows()
        Run(Sub()
                Dim main = Login()
                ' Record 3 is added under record 2; Line then finds the new line among record 2's
                ' lines.
                Dim id = AddLine(main, 2, 3)
                Dim row = Line(main, 2, id)
                Assert.Equal(3L, CLng(row("record_id")))
                Assert.Equal("5", Prop(row, "quantity"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddBomTextLinesAddsATextLine()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Add Bom Text Lines")
                SetNum(panel, "numObjectId", 1) : SetNum(panel, "numRecordId", 2) : SetNum(panel, "numConfigId", 3)
                Find(Of TextBox)(panel, "txtViewName").Text = "Default"
                Dim message = ClickForMessage(panel, "btnExecute")
                Dim row = Line(main, 2, CLng(Regex.Match(message, "config instance id (\d+)").Groups(1).Value))
                ' A text line has no record behind it, so its record_id reads 0.
                Assert.Equal(0L, CLng(row("record_id")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeQuantityInBom()
        Run(Sub()
                Dim main = Login()
                ' The line is added first so that its id is known. The change is then sent to the
                ' same parent (record 2, configuration 3), and EditsRefuseWhatDoesNotFitTheStore
                ' shows that this pairing is checked.
                Dim id = AddLine(main, 2, 3)
                Dim panel = Open(main, "Change Quantity in Bom")
                SetNum(panel, "numObjectId", 1) : SetNum(panel, "numRecordId", 2) : SetNum(panel, "numConfigId", 3)
                SetNum(panel, "numConfigInstanceId", id) : SetNum(panel, "numQuantity", 7)
                Assert.Equal($"Quantity of config instance id {id} changed to 7.", ClickForMessage(panel, "btnExecute"))
                Assert.Equal("7", Prop(Line(main, 2, id), "quantity"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeSourceConfiguration()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Change Source Configuration")
                ' Config instance 4 is a line of record 11 in configuration 1. The loop sets Short
                ' and then Default, and each call must echo the name it was given.
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 11) : SetNum(panel, "numConfigId", 1) : SetNum(panel, "numConfigInstanceId", 4)
                Dim box = Find(Of TextBox)(panel, "txtSourceConfiguration")
                For Each v In {"Short", "Default"}
                    box.Text = v
                    Assert.Equal($"Source configuration of config instance id 4 changed to {v}.", ClickForMessage(panel, "btnExecute"))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeMarkersNumbersTheTopLevel()
        Run(Sub()
                Dim main = Login()
                Dim id = AddLine(main, 1, 3)
                ' A newly added line has an empty item_number. Change Markers with option 1, the
                ' top level in the refusal message below, must give it a number.
                Assert.Equal("", CStr(Line(main, 1, id)("item_number")))
                Dim panel = Open(main, "Change Markers")
                SetNum(panel, "numObjectId", 1) : SetNum(panel, "numRecordId", 1) : SetNum(panel, "numConfigId", 3) : SetNum(panel, "numMarkerUpdateOpti", 1)
                Assert.StartsWith("Markers updated on", ClickForMessage(panel, "btnExecute"))
                Assert.NotEqual("", CStr(Line(main, 1, id)("item_number")))
            End Sub)
    End Sub

    <Fact>
    Public Sub RemoveItemsInBom()
        Run(Sub()
                Dim main = Login()
                ' Two lines are added so that the count "2 BOM line(s) removed." proves both ids
                ' in the comma list were handled.
                Dim ids = {AddLine(main, 2, 3), AddLine(main, 2, 3)}
                Dim panel = Open(main, "Remove Items in Bom")
                SetNum(panel, "numObjectId", 1) : SetNum(panel, "numChildRecordId", 2)
                Find(Of TextBox)(panel, "txtConfigInstaceIds").Text = String.Join(",", ids)
                Assert.Equal("2 BOM line(s) removed.", ClickForMessage(panel, "btnExecute"))
                ' Only the first id is checked afterwards; the count above covers the second.
                Assert.Null(Line(main, 2, ids(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveBomItemStoresTheEditedField()
        Run(Sub()
                Dim main = Login()
                Dim id = AddLine(main, 2, 3)
                Dim panel = Open(main, "Save Bom Item")
                SetNum(panel, "numConfigId", 3) : SetNum(panel, "numObjectId", 1) : SetNum(panel, "numRecordId", 2) : SetNum(panel, "numLevel", 1)
                ' Json is used to load grvObjects; its text is not checked.
                Json(panel, "btnExecute")
                Dim grid = Find(Of DataGridView)(panel, "grvObjects")
                ' Other tests may have added lines under record 2 as well, so the row is picked by
                ' its config instance id, not by its position.
                Dim row = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("config_instance_id").Value) = id)
                ' ClearSelection leaves the chosen row as the only selected one when the click is
                ' raised.
                grid.ClearSelection() : row.Selected = True
                grid.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                Dim props = Find(Of DataGridView)(panel, "grvProperties")
                ' Only the description cell is edited, so the save reports exactly one changed
                ' value.
                props.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("system_name").Value) = "description").Cells("value").Value = "Spare copy"
                Assert.Equal("Saved 1 BOM item(s), 1 value(s) changed.", ClickForMessage(panel, "btnSave"))
                Assert.Equal("Spare copy", Prop(Line(main, 2, id), "description"))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditsRefuseWhatDoesNotFitTheStore()
        Run(Sub()
                Dim main = Login()
                Dim panel = Open(main, "Change Quantity in Bom")
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 10) : SetNum(panel, "numConfigId", 1) : SetNum(panel, "numConfigInstanceId", 4)
                ' Config instance 4 is a line of record 11, as ChangeSourceConfiguration uses it,
                ' so it is refused against record 10.
                Assert.Equal("Config instance id 4 is not a line of the BOM of record 10 in configuration 1.", ClickForMessage(panel, "btnExecute"))

                panel = Open(main, "Change Source Configuration")
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 10) : SetNum(panel, "numConfigId", 1) : SetNum(panel, "numConfigInstanceId", 1)
                Find(Of TextBox)(panel, "txtSourceConfiguration").Text = "Huge"
                Assert.Equal("'Huge' is not a variant of object 2 (Default, Long, Short).", ClickForMessage(panel, "btnExecute"))

                panel = Open(main, "Change Markers")
                SetNum(panel, "numObjectId", 2) : SetNum(panel, "numRecordId", 10) : SetNum(panel, "numMarkerUpdateOpti", 2)
                ' Only options 1 and 3 are accepted, as the message lists, so 2 is refused.
                Assert.Equal("Marker update option 2 is unknown (1 - Top Level, 3 - All Levels).", ClickForMessage(panel, "btnExecute"))

                ' Document 1 uses document 3, so 1 cannot go under 3.
                panel = Open(main, "Add Bom Items")
                SetNum(panel, "numParentObjectId", 1) : SetNum(panel, "numParentRecId", 3) : SetNum(panel, "numConfigId", 3)
                SetNum(panel, "numChildObjId", 1) : SetNum(panel, "numChildRecordId", 1)
                ' Putting record 1 under record 3 would make record 3 contain itself through
                ' record 1, so the add is refused before anything is stored.
                Assert.Equal("Record 1 already uses record 3; adding it would make a loop.", ClickForMessage(panel, "btnExecute"))

                panel = Open(main, "Remove Items in Bom")
                SetNum(panel, "numObjectId", 1) : SetNum(panel, "numChildRecordId", 1)
                ' The message names id 1 alone, so with "5,1" the refusal concerns 1 and not 5.
                Find(Of TextBox)(panel, "txtConfigInstaceIds").Text = "5,1"
                Assert.Equal("Config instance id 1 is not a line of the BOM of record 1.", ClickForMessage(panel, "btnExecute"))
            End Sub)
    End Sub
End Class
