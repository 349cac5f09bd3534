Imports Newtonsoft.Json.Linq
Imports Api.DemoDesktopVB.NETsimple

''' <summary>003's Form1: login, objects and object records against stubs/BackEnd (its fixed address).</summary>
Public Class SimpleFormTests

    ''' <summary>
    ''' The wait ends when btnGetObjects is enabled. The refused-login test shows this also happens
    ''' after a refused attempt, so callers check the outcome themselves.
    ''' </summary>
    Private Shared Function LoggedIn(password As String) As Form1
        Dim form As New Form1()
        form.Show()
        ' A licence must be chosen before login; index 0 takes the first one listed.
        Find(Of ComboBox)(form, "cboLicense").SelectedIndex = 0
        Find(Of TextBox)(form, "txtUsername").Text = "jdoe"
        Find(Of TextBox)(form, "txtPassword").Text = password
        Click(form, "BtnLogin")
        Assert.True(WaitFor(Function() Find(Of Button)(form, "btnGetObjects").Enabled))
        Return form
    End Function

    <Fact>
    Public Sub LoginThenObjectsAndPagedRecords()
        Run(Sub()
                Dim form = LoggedIn("secret")
                Assert.Equal("User is authenticated.", Find(Of Label)(form, "lblLoginInfo").Text)

                Click(form, "btnGetObjects")
                Dim objects = Find(Of RichTextBox)(form, "txtGetObjects")
                Assert.True(WaitFor(Function() objects.Text <> ""))
                ' The expected names are read from the same data file that the back end serves, so
                ' the test follows that file's contents.
                Dim expected = JObject.Parse(IO.File.ReadAllText(DataFile()))("objects").Select(Function(o) CStr(o("display_name")))
                Assert.Equal(expected, JArray.Parse(objects.Text).Select(Function(o) CStr(o("display_name"))))

                Find(Of NumericUpDown)(form, "numObjectID").Value = 2
                Find(Of NumericUpDown)(form, "numPageNumber").Value = 2
                ' With object 2, page 2 and 2 items per page, the page starts after the first two
                ' records.
                Find(Of NumericUpDown)(form, "numItemsPerPage").Value = 2
                Click(form, "btnGetObjectRecords")
                Dim records = Find(Of RichTextBox)(form, "txtGetObjectRecords")
                Assert.True(WaitFor(Function() records.Text <> ""))
                Dim page = JObject.Parse(records.Text)
                Assert.Equal(2, CInt(page("currentPage")))
                ' Records 10, 11 and 12 of the data file come first; tests may add more after them.
                Assert.Equal(12, CInt(page("records")(0)("record_id")))
                ' A page holds at most two records, and the last page can hold fewer.
                Assert.InRange(page("records").Count(), 1, 2)
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusedLoginAsksToLoginFirst()
        Run(Sub()
                Dim form = LoggedIn("wrong")
                ' Single also proves that the refusal was the only message box shown.
                Assert.Equal("Invalid username or password.", Messages.Single())
                Assert.Equal("User is not authenticated.", Find(Of Label)(form, "lblLoginInfo").Text)
                ' After a refused login there is no token, so the objects button only shows a
                ' message.
                Assert.Equal("Please login first, to get a valid token.", ClickForMessage(form, "btnGetObjects"))
            End Sub)
    End Sub

    ''' <summary>The stand-in's data file, found from the test assembly's folder.</summary>
    Public Shared Function DataFile() As String
        ' The search starts in the test assembly's folder and moves up one parent at a time until
        ' it finds stubs/BackEnd/data.json.
        Dim folder = New IO.FileInfo(GetType(SimpleFormTests).Assembly.Location).Directory
        Do Until IO.File.Exists(IO.Path.Combine(folder.FullName, "stubs", "BackEnd", "data.json"))
            folder = folder.Parent
        Loop
        Return IO.Path.Combine(folder.FullName, "stubs", "BackEnd", "data.json")
    End Function
End Class
