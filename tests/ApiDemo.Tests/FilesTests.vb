Imports System.IO
Imports System.IO.Compression
Imports System.Data

''' <summary>The Files area of frmMain's tree, against stubs/BackEnd and its data.json files.</summary>
Public Class FilesTests

    ' The store's latest contents of record 1's files (object 1), as in data.json.
    Const Doc1Txt = "DOC-0001.txt=Assembly drawing, second issue."
    ''' <summary>
    ''' Written gives each file as "name=content", sorted ordinally, so these constants are written
    ''' in that shape.
    ''' </summary>
    Const Doc1Pdf = "DOC-0001.pdf=PDF print of the assembly drawing, second issue."
    ''' <summary>
    ''' The comparison is exact, so the line break must be the bare line feed the file holds.
    ''' </summary>
    Const Notes = "notes.md=# Notes" & vbLf & "Changed the hole pattern in issue B."

    ''' <summary>Fills the download panel, runs it, and returns the folder it wrote to: the object's
    ''' folder from File/FilePath, under the chosen location (MONO_IOMAP maps the client's "\").</summary>
    Private Function Download(panel As Control, zipped As Boolean) As String
        ' A new folder for each download keeps files from earlier calls out of the listing. Format
        ' "N" gives 32 hex digits without hyphens.
        Dim location = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Find(Of TextBox)(panel, "txtLocation").Text = location
        Find(Of CheckBox)(panel, "chkZipped").Checked = zipped
        Click(panel, "btnExecute")
        ' The panel's text must become exactly "OK". On a timeout the collected Messages go into
        ' the failure text.
        Assert.True(WaitFor(Function() Find(Of RichTextBox)(panel, "txtJSON").Text = "OK"), String.Join("|", Messages))
        ' The folder is named after the object id. Every caller here uses object 1, and
        ' FilePathShowsTheObjectsFolderOrTheReasonForAnUnknownObject shows object 2's folder is
        ' "2".
        Return Path.Combine(location, "1")
    End Function

    ''' <summary>"name=content" of each file in the folder, or of each entry of the zip.</summary>
    Private Function Written(folderOrZip As String) As String()
        ' File.Exists is False for a directory, so a folder path falls through to the listing
        ' below.
        If File.Exists(folderOrZip) Then
            Using zip = ZipFile.OpenRead(folderOrZip)
                ' Ordinal order makes the result independent of the zip's entry order and of the
                ' culture. For example, "DOC-0001.pdf" sorts before "DOC-0001.txt", which sorts
                ' before "notes.md", because 'D' is below 'n'.
                Return zip.Entries.Select(Function(e) e.FullName & "=" & New StreamReader(e.Open()).ReadToEnd()).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
            End Using
        End If
        ' GetFiles lists only the folder's top level.
        Return Directory.GetFiles(folderOrZip).Select(Function(f) Path.GetFileName(f) & "=" & File.ReadAllText(f)).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub FilePathShowsTheObjectsFolderOrTheReasonForAnUnknownObject()
        Run(Sub()
                Dim panel = Open("File Path")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 2
                Click(panel, "btnExecute")
                ' The reply is the folder name alone, here "2" for object 2.
                Assert.True(WaitFor(Function() Find(Of RichTextBox)(panel, "txtJSON").Text = "2"))
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 9
                Assert.Equal("Object 9 not found", ClickForMessage(panel, "btnExecute"))
            End Sub)
    End Sub

    <Fact>
    Public Sub FileVersionListsTheRecordsVersions()
        Run(Sub()
                Dim panel = Open("File Version")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of NumericUpDown)(panel, "numRecordId").Value = 1
                Click(panel, "btnExecute")
                Dim grid = Find(Of DataGridView)(panel, "grdResult")
                Assert.True(WaitFor(Function() grid.DataSource IsNot Nothing))
                ' Each row becomes version and revision joined by a space, for example "1 A".
                Assert.Equal({"1 A", "2 B"}, DirectCast(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("version") & " " & r("revision")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportTemplatesListsTheObjectsTemplates()
        Run(Sub()
                Dim panel = Open("Export Templates")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Click(panel, "btnExecute")
                Dim grid = Find(Of DataGridView)(panel, "grdResult")
                Assert.True(WaitFor(Function() grid.DataSource IsNot Nothing))
                Assert.Equal({"1 PDF prints .pdf", "2 Text and notes .txt,.md"}, DirectCast(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("TemplateId") & " " & r("TemplateName") & " " & r("Extensions")))
            End Sub)
    End Sub

    <Fact>
    Public Sub PrimaryFileWritesTheRecordsPrimaryFilesUnzipped()
        Run(Sub()
                Dim panel = Open("Primary File")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of TextBox)(panel, "txtRecordIds").Text = "1,2"
                ' Records 1 and 2 give one primary file each. Record 1's is the latest, second
                ' issue.
                Assert.Equal({Doc1Txt, "DOC-0002.txt=Wiring diagram."}, Written(Download(panel, False)))
            End Sub)
    End Sub

    <Fact>
    Public Sub PrimaryFileGivesBackTheBinaryFileThatCreateDocumentSent()
        Run(Sub()
                Dim main = Login()
                Dim png = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
                ' A binary image checks that the bytes come back unchanged, which a text file
                ' could not show as well.
                Using image As New Drawing.Bitmap(2, 2)
                    image.SetPixel(0, 0, Drawing.Color.Red)
                    image.Save(png, Drawing.Imaging.ImageFormat.Png)
                End Using
                Find(Of TextBox)(Open(main, "Create Document"), "textBox1").Text = png
                ' Save from CreateAndUpdateTests is reused, and the digits after "Document " are
                ' the new record id.
                Dim recordId = Text.RegularExpressions.Regex.Match(CreateAndUpdateTests.Save(main, "Create Document", 1, 101, "part_number", "DOC-PNG"), "^Document (\d+) ").Groups(1).Value

                Dim panel = Open(main, "Primary File")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of TextBox)(panel, "txtRecordIds").Text = recordId
                ' The downloaded file keeps the uploaded file's name and must equal it byte for
                ' byte.
                Assert.Equal(File.ReadAllBytes(png), File.ReadAllBytes(Path.Combine(Download(panel, False), Path.GetFileName(png))))
            End Sub)
    End Sub

    <Fact>
    Public Sub PrimaryFileTakesTheGivenVersionKeepsTheZipAndReportsMistakes()
        Run(Sub()
                Dim panel = Open("Primary File")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                ' Version 1 gives the first issue, where the latest gives the second.
                Find(Of NumericUpDown)(panel, "numVersion").Value = 1
                Find(Of TextBox)(panel, "txtRecordIds").Text = "1"
                Dim folder = Download(panel, True)
                ' When zipped, the folder holds only PrimaryFiles.zip and no loose files.
                Assert.Equal({"PrimaryFiles.zip"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)))
                Assert.Equal({"DOC-0001.txt=Assembly drawing, first issue."}, Written(Path.Combine(folder, "PrimaryFiles.zip")))

                Find(Of TextBox)(panel, "txtRecordIds").Text = "3"
                ' Record 3 has no version 1, so the request is refused by name.
                Assert.Equal("Record 3 has no primary file of version 1", ClickForMessage(panel, "btnExecute"))
                ' A location of only a space counts as none.
                Find(Of TextBox)(panel, "txtLocation").Text = " "
                Assert.Equal("Please select a download location.", ClickForMessage(panel, "btnExecute"))

                ' Backspace reaches the object id box, as digits do.
                Dim backspace As New KeyPressEventArgs(ControlChars.Back)
                ' OnKeyPress is protected, so it is called through reflection. Handled staying
                ' False means the backspace is not swallowed.
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of NumericUpDown)(panel, "numObjectId"), {backspace})
                Assert.False(backspace.Handled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportFilesWithTemplateWritesTheFilesWithTheTemplatesExtensions()
        Run(Sub()
                Dim panel = Open("Export Files With Template")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of NumericUpDown)(panel, "numTemplateId").Value = 2
                Find(Of TextBox)(panel, "txtRecordIds").Text = "1,2"
                Assert.Equal({Doc1Txt, "DOC-0002.txt=Wiring diagram.", Notes}, Written(Download(panel, False)))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportRelatedFilesAllWritesTheLatestOrEveryRevision()
        Run(Sub()
                Dim panel = Open("Export Related Files (All)")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of NumericUpDown)(panel, "numRecordId").Value = 1
                ' The combo's text is set directly to "false" instead of picking an item by index.
                Find(Of ComboBox)(panel, "cmbGetAllRevisions").Text = "false"
                Assert.Equal({Doc1Pdf, Doc1Txt, Notes}, Written(Download(panel, False)))

                Find(Of ComboBox)(panel, "cmbGetAllRevisions").Text = "true"
                ' The zip is named after the record, here 1.
                Dim zip = Path.Combine(Download(panel, True), "RelatedFiles-1.zip")
                ' With every revision, each name takes its revision as a suffix. notes.md appears
                ' only as B, while the drawing has both A and B.
                Assert.Equal({"DOC-0001-A.pdf", "DOC-0001-A.txt", "DOC-0001-B.pdf", "DOC-0001-B.txt", "notes-B.md"}, Written(zip).Select(Function(s) s.Split("="c)(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportRelatedFilesSpecificWritesTheGivenFilesOrNamesAMissingOne()
        Run(Sub()
                Dim panel = Open("Export Related Files (Specific)")
                Find(Of NumericUpDown)(panel, "numObjectId").Value = 1
                Find(Of NumericUpDown)(panel, "numRecordId").Value = 1
                Find(Of TextBox)(panel, "txtFileIds").Text = "2,3"
                Assert.Equal({Doc1Pdf, Notes}, Written(Download(panel, False)))
                ' File 4 does not belong to record 1, so nothing is written and the file is named
                ' in the message.
                Find(Of TextBox)(panel, "txtFileIds").Text = "2,4"
                Assert.Equal("File 4 not found on record 1", ClickForMessage(panel, "btnExecute"))
            End Sub)
    End Sub
End Class
