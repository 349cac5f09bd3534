Imports System.Reflection

''' <summary>The program's start, Settings and login (frmLogin), against stubs/BackEnd.</summary>
Public Class LoginTests

    ''' <summary>
    ''' Program.Main runs its own message loop and only returns when that loop ends. The timer's
    ''' Tick therefore runs inside Main's loop, watches for the login form, reads the licences, and
    ''' then ends the loop so that the reflective call below returns and the assertion can run.
    ''' </summary>
    <Fact>
    Public Sub ProgramMainShowsLoginWithTheServersLicences()
        Run(Sub()
                ' The global address and the registry value are both pointed at the stub, so the
                ' start-up reads the stub's address whichever source it uses.
                g_address = BackEndUrl
                Microsoft.Win32.Registry.SetValue(g_RegistryAddress, "Address", BackEndUrl)
                Dim licences As String() = Nothing
                Dim watcher As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler watcher.Tick,
                    Sub()
                        ' Main creates the login form itself, so the only way to reach it from
                        ' here is through OpenForms.
                        Dim login = Application.OpenForms.OfType(Of frmLogin)().FirstOrDefault()
                        ' The test treats an enabled Login button as the moment the licence combo
                        ' has been filled from the server.
                        If login IsNot Nothing AndAlso Find(Of Button)(login, "btnLogin").Enabled Then
                            ' The timer is stopped before the loop ends, so a later tick cannot
                            ' read the form again.
                            watcher.Stop()
                            licences = Find(Of ComboBox)(login, "cmbLicence").Items.Cast(Of frmLogin.LicenseModel)().Select(Function(l) l.name).ToArray()
                            ' Without ExitThread, Main would keep its loop running and the Invoke
                            ' call would never return.
                            Application.ExitThread()
                        End If
                    End Sub
                watcher.Start()
                ' Main is a non-public static member of a type in another assembly, so it is found
                ' by name and invoked with the NonPublic flag.
                Dim program = Assembly.Load("ApiDemoDesktop").GetType("RenraRo.Web.Api.DemoDesktopCSharp.Program")
                program.GetMethod("Main", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
                ' licences stays Nothing if the loop ends before a tick finds an enabled button,
                ' and the comparison then fails.
                Assert.Equal({"Editor", "Contributor"}, licences)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSavesTheAddressForTheNextStart()
        Run(Sub()
                Dim login = ShowLogin()
                ' The registry is set to a different address first, so the check at the end of
                ' this step proves that Save wrote over it.
                Microsoft.Win32.Registry.SetValue(g_RegistryAddress, "Address", "http://unused.invalid/api/")
                OnDialog(GetType(frmSettings)) = Sub(f)
                                                     ' The address is padded with spaces, yet the
                                                     ' registry must then hold the bare URL, so Save
                                                     ' trims the text before storing it.
                                                     Find(Of TextBox)(f, "txtAddress").Text = " " & BackEndUrl & " "
                                                     Click(f, "btnSave")
                                                 End Sub
                Click(login, "btnSettings")
                Assert.Equal("Saved Successfully!", Messages.Last())
                Assert.Equal(BackEndUrl, Microsoft.Win32.Registry.GetValue(g_RegistryAddress, "Address", ""))

                ' The next start reads the saved address, and its licence call reaches the server.
                Dim nextLogin As New frmLogin()
                nextLogin.Show()
                ' A new form reads the address again; its Login button becoming enabled shows that
                ' the licence call succeeded with that address.
                Assert.True(WaitFor(Function() Find(Of Button)(nextLogin, "btnLogin").Enabled))
                Assert.Equal(BackEndUrl, g_address)

                ' A blank address is refused, and the form stays open for another.
                Dim settings As New frmSettings()
                settings.Show()
                Find(Of TextBox)(settings, "txtAddress").Text = " "
                ' Only the start of the message is checked, so any further detail after it is
                ' allowed.
                Assert.StartsWith("Url is not valid!", ClickForMessage(settings, "btnSave"))
                Assert.True(settings.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoginOpensMainWithTheTenAreas()
        Run(Sub()
                Dim main = Login("jdoe", "secret")
                Dim tree = Find(Of TreeView)(main, "TreeView1")
                Assert.Equal(10, tree.Nodes.Count)
                ' After login the form is hidden rather than closed, since it is still found in
                ' OpenForms.
                Assert.False(Application.OpenForms.OfType(Of frmLogin)().First().Visible)
                ' A successful login leaves a token in Helpers.UToken.
                Assert.False(String.IsNullOrEmpty(Helpers.UToken))

                ' Choosing an area hides the operation's panel, a Create panel too.
                Dim panel = Open(main, "Create Record")
                tree.SelectedNode = tree.Nodes(0)
                Assert.False(panel.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusedAndIncompleteLoginsStayOnLogin()
        Run(Sub()
                Dim login = ShowLogin()
                Find(Of TextBox)(login, "txtUsername").Text = "admin"
                Find(Of TextBox)(login, "txtPassword").Text = "wrong"
                Assert.Equal("Invalid username or password.", ClickForMessage(login, "btnLogin"))

                ' The password is still "wrong" here, yet the username message is the one shown.
                Find(Of TextBox)(login, "txtUsername").Text = ""
                Assert.Equal("Username is required.", ClickForMessage(login, "btnLogin"))
                ' Neither attempt may open frmMain.
                Assert.False(Application.OpenForms.OfType(Of frmMain)().Any())
                Assert.True(login.Visible)
            End Sub)
    End Sub
End Class
