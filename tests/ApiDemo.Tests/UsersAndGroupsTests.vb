Imports System.Text.RegularExpressions

''' <summary>Users And Groups (its 11 panels) against stubs/BackEnd. Every user and group that a test changes is made by the test.</summary>
Public Class UsersAndGroupsTests

    ''' <summary>
    ''' Returns "t" and the first 8 hex digits of a new Guid, a 9-character name unlikely to clash
    ''' with data that other runs left on the back end.
    ''' </summary>
    Private Shared Function NewName() As String
        Return "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Adds a user through Add User; returns its id and the password that the reply tells.</summary>
    Private Shared Function AddUser(main As frmMain, Optional name As String = Nothing) As (Id As Decimal, Password As String)
        Dim panel = Open(main, "Add User")
        Find(Of TextBox)(panel, "txtUserName").Text = If(name, NewName())
        ' The reply is parsed for the new id and password. \w+ takes the password up to the first
        ' character that is not a letter, digit or underscore.
        Dim m = Regex.Match(ClickForMessage(panel, "BtnAddUser"), "added with Id (\d+)\. Password: (\w+)")
        Assert.True(m.Success)
        ' The id is returned as Decimal so that it can go straight into a NumericUpDown's Value.
        Return (CDec(m.Groups(1).Value), m.Groups(2).Value)
    End Function

    Private Shared Function AddGroup(main As frmMain, name As String) As String
        Dim panel = Open(main, "Add Group")
        Find(Of TextBox)(panel, "txtGroupName").Text = name
        ' On the Add Group panel the button is named BtnEnableDisableUser; the reply comes back
        ' whether the group is added or refused.
        Return ClickForMessage(panel, "BtnEnableDisableUser")
    End Function

    ''' <summary>Runs a read panel and returns the user_name column of its grid.</summary>
    Private Shared Function Names(panel As Control) As String()
        Dim json = Find(Of RichTextBox)(panel, "txtJSON")
        Click(panel, "btnExecute")
        Assert.True(WaitFor(Function() json.Text <> ""))
        ' The names come from the DataTable behind grdResult. Group rows carry a user_name too, as
        ' the Engineering check shows.
        Dim table = TryCast(Find(Of DataGridView)(panel, "grdResult").DataSource, DataTable)
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("user_name"))).ToArray()
    End Function

    ''' <summary>Signs in through frmLogin; returns the refusal, or "" when frmMain opens.</summary>
    Private Shared Function SignIn(user As String, password As String) As String
        ' The frmMain count is taken first, so that a new frmMain marks a successful sign-in.
        Dim mains = Application.OpenForms.OfType(Of frmMain)().Count()
        Dim login = ShowLogin()
        Find(Of TextBox)(login, "txtUsername").Text = user
        Find(Of TextBox)(login, "txtPassword").Text = password
        Dim seen = Messages.Count
        Click(login, "btnLogin")
        ' The wait ends on either outcome, a message box or a new frmMain.
        Assert.True(WaitFor(Function() Messages.Count > seen OrElse Application.OpenForms.OfType(Of frmMain)().Count() > mains))
        Return If(Messages.Count > seen, Messages(seen), "")
    End Function

    <Fact>
    Public Sub AddedUserIsListedAndItsNameCannotBeTakenAgain()
        Run(Sub()
                Dim main = Login()
                Dim name = NewName()
                AddUser(main, name)
                Dim list = Names(Open(main, "Get Users And Groups"))
                Assert.Contains(name, list)
                ' Groups are listed together with users, by name.
                Assert.Contains("Engineering", list)

                Dim panel = Open(main, "Add User")
                ' The name is refused in upper case too, so the check does not depend on case.
                Find(Of TextBox)(panel, "txtUserName").Text = name.ToUpper()
                Assert.Equal($"The user name {name.ToUpper()} is already taken.", ClickForMessage(panel, "BtnAddUser"))
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateUserLoadsTheUserAndSavesTheEdits()
        Run(Sub()
                Dim main = Login()
                Dim user = AddUser(main)
                Dim panel = Open(main, "Update User")
                Find(Of NumericUpDown)(panel, "numUserId").Value = user.Id
                Dim email = Find(Of TextBox)(panel, "txtEmail")
                Click(panel, "btnGetUserId")
                ' The wait ends once Get fills the user name, meaning the user's values have
                ' loaded.
                Assert.True(WaitFor(Function() Find(Of TextBox)(panel, "txtUserName").Text <> ""))
                email.Text = "ann@example.com"
                Find(Of CheckBox)(panel, "chkChangePass").Checked = True
                Assert.Equal($"User {user.Id} updated.", ClickForMessage(panel, "BtnUpdateUser"))

                ' The inputs are cleared before reloading, so the values seen afterwards must come
                ' from the saved user.
                email.Text = ""
                Find(Of CheckBox)(panel, "chkChangePass").Checked = False
                Click(panel, "btnGetUserId")
                Assert.True(WaitFor(Function() email.Text = "ann@example.com"))
                Assert.True(Find(Of CheckBox)(panel, "chkChangePass").Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteUsersRemovesThemAndThenRefusesTheirIds()
        Run(Sub()
                Dim main = Login()
                Dim a = AddUser(main), b = AddUser(main)
                Dim panel = Open(main, "Delete Users")
                Find(Of TextBox)(panel, "txtUserIds").Text = $"{a.Id}, {b.Id}"
                Assert.Equal($"Users deleted: {a.Id}, {b.Id}.", ClickForMessage(panel, "BtnDeleteUser"))
                ' The second delete finds neither id and names both.
                Assert.Equal($"Unknown user ids: {a.Id}, {b.Id}.", ClickForMessage(panel, "BtnDeleteUser"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ResetPasswordSignsInWithTheNewPasswordOnly()
        Run(Sub()
                Dim main = Login()
                Dim name = NewName()
                Dim user = AddUser(main, name)
                Dim panel = Open(main, "Reset User Password")
                Find(Of NumericUpDown)(panel, "numUserId").Value = user.Id
                ' The new password is the last word of the reply.
                Dim m = Regex.Match(ClickForMessage(panel, "BtnAddUser"), "New password: (\w+)$")
                Assert.True(m.Success)
                Assert.Equal("Invalid username or password.", SignIn(name, user.Password))
                ' An empty result means frmMain opened.
                Assert.Equal("", SignIn(name, m.Groups(1).Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub DisabledUserCannotSignInUntilEnabled()
        Run(Sub()
                Dim main = Login()
                Dim name = NewName()
                Dim user = AddUser(main, name)
                Dim panel = Open(main, "EnableDisable Users")
                Find(Of TextBox)(panel, "txtUserIds").Text = CStr(user.Id)
                ' Unchecked means disable.
                Find(Of CheckBox)(panel, "chEnable").Checked = False
                Assert.Equal($"Users disabled: {user.Id}.", ClickForMessage(panel, "BtnEnableDisableUser"))
                Assert.Equal("The user is disabled.", SignIn(name, user.Password))

                Find(Of CheckBox)(panel, "chEnable").Checked = True
                Assert.Equal($"Users enabled: {user.Id}.", ClickForMessage(panel, "BtnEnableDisableUser"))
                Assert.Equal("", SignIn(name, user.Password))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddGroupRefusesATakenName()
        Run(Sub()
                Dim main = Login()
                Dim name = NewName()
                Assert.Matches($"^Group {name} added with Id \d+\.$", AddGroup(main, name))
                Assert.Equal($"The group name {name} is already taken.", AddGroup(main, name))
            End Sub)
    End Sub

    <Fact>
    Public Sub GroupMembersChangeWithAddAndRemove()
        Run(Sub()
                Dim main = Login()
                Dim groupName = NewName()
                ' The group id is taken from the "added with Id" reply.
                Dim groupId = CDec(Regex.Match(AddGroup(main, groupName), "Id (\d+)").Groups(1).Value)
                Dim name = NewName()
                Dim user = AddUser(main, name)

                Dim adding = Open(main, "Add User to Group")
                Find(Of NumericUpDown)(adding, "numGroupId").Value = groupId
                ' User 2 already exists and comes first in the reply and in the member list.
                Find(Of TextBox)(adding, "txtUserIds").Text = $"2,{user.Id}"
                Assert.Equal($"Users added to group {groupName}: 2, {user.Id}.", ClickForMessage(adding, "BtnAddUser"))

                Dim reading = Open(main, "Get All Users in Group")
                Find(Of NumericUpDown)(reading, "numGroupId").Value = groupId
                Assert.Equal({"jdoe", name}, Names(reading))

                Dim removing = Open(main, "Remove Users from Group")
                Find(Of NumericUpDown)(removing, "numGroupId").Value = groupId
                Find(Of TextBox)(removing, "txtUserIds").Text = CStr(user.Id)
                Assert.Equal($"Users removed from group {groupName}: {user.Id}.", ClickForMessage(removing, "BtnRemoveUser"))
                ' Removing the same user again is refused by name.
                Assert.Equal($"Not in group {groupName}: {user.Id}.", ClickForMessage(removing, "BtnRemoveUser"))
                ' The group id is not typed again; the panel keeps the value entered earlier in
                ' this test.
                Assert.Equal({"jdoe"}, Names(Open(main, "Get All Users in Group")))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteGroupRemovesItOnce()
        Run(Sub()
                Dim main = Login()
                Dim groupId = CDec(Regex.Match(AddGroup(main, NewName()), "Id (\d+)").Groups(1).Value)
                Dim panel = Open(main, "Delete Group")
                Find(Of NumericUpDown)(panel, "numGroupId").Value = groupId
                Assert.Equal($"Group {groupId} deleted.", ClickForMessage(panel, "BtnDelete"))
                ' A second delete is refused because the group no longer exists.
                Assert.Equal($"Group {groupId} does not exist.", ClickForMessage(panel, "BtnDelete"))
            End Sub)
    End Sub
End Class
