Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms as a user would: each test runs on its own STA thread whose
''' message loop is pumped while the test waits, and every message box that opens is closed
''' again, its text kept in Messages.
''' </summary>
Public Module Ui
    Public ReadOnly BackEndUrl As String = If(Environment.GetEnvironmentVariable("BACKEND_URL"), "http://localhost:8888/api/")

    ''' <summary>The texts of the message boxes shown during the current test, in order.</summary>
    Public Messages As New List(Of String)

    ''' <summary>Work to do when a modal form of the given type opens (its own loop then runs).</summary>
    Public OnDialog As New Dictionary(Of Type, Action(Of Form))

    Private ReadOnly MessageText As FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic).GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>
    ''' Runs the test on the one UI thread. Under Mono, async continuations of every form go
    ''' back to the first thread that made a control, so all tests share that thread.
    ''' </summary>
    Public Sub Run(test As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf PumpWork)
                UiThread.IsBackground = True
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Messages = New List(Of String)
                     OnDialog = New Dictionary(Of Type, Action(Of Form))
                     Try
                         test()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                             f.Dispose()
                         Next
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(180000) Then Throw New TimeoutException("The test did not finish.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread

    Private Sub PumpWork()
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler closer.Tick, AddressOf CloseDialogs
        closer.Start()
        Do
            Dim item As Action = Nothing
            If Work.TryTake(item, 20) Then item() Else Application.DoEvents()
        Loop
    End Sub

    Private Sub CloseDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If MessageText.DeclaringType.IsInstanceOfType(f) Then
                Messages.Add(CStr(MessageText.GetValue(f)))
                f.Close()
            ElseIf OnDialog.ContainsKey(f.GetType()) AndAlso f.Visible Then
                Dim work = OnDialog(f.GetType())
                OnDialog.Remove(f.GetType())
                work(f)
            End If
        Next
    End Sub

    ''' <summary>Pumps the message loop until the condition holds; False after the timeout.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Clicks the button and returns the text of the message box that it brings up.</summary>
    Public Function ClickForMessage(parent As Control, name As String, Optional seconds As Integer = 20) As String
        Dim seen = Messages.Count
        Click(parent, name)
        Assert.True(WaitFor(Function() Messages.Count > seen, seconds), "No message box was shown.")
        Return Messages(seen)
    End Function

    Public Function Find(Of T As Control)(parent As Control, name As String) As T
        Dim found = parent.Controls.Find(name, True)
        Assert.True(found.Length > 0, "No control named " & name)
        Return DirectCast(found(0), T)
    End Function

    Public Sub Click(parent As Control, name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub

    ''' <summary>Sets the named inputs (a number for a NumericUpDown, else the text), clicks Execute and returns what the JSON tab shows.</summary>
    Public Function Execute(panel As Control, ParamArray inputs() As Object) As String
        For i = 0 To inputs.Length - 1 Step 2
            Dim input = Find(Of Control)(panel, CStr(inputs(i)))
            If TypeOf input Is NumericUpDown Then DirectCast(input, NumericUpDown).Value = CDec(inputs(i + 1)) Else input.Text = CStr(inputs(i + 1))
        Next
        Dim json = Find(Of RichTextBox)(panel, "txtJSON")
        json.Clear()
        Click(panel, "btnExecute")
        Assert.True(WaitFor(Function() json.Text <> ""), "No reply was shown.")
        Return json.Text
    End Function

    ''' <summary>The values of one column of the grid, as text.</summary>
    Public Function Column(panel As Control, grid As String, name As String) As String()
        Return Find(Of DataGridView)(panel, grid).Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToArray()
    End Function

    ''' <summary>Shows frmLogin with the stand-in's address saved, as a user who has done Settings.</summary>
    Public Function ShowLogin() As frmLogin
        g_address = BackEndUrl
        Microsoft.Win32.Registry.SetValue(g_RegistryAddress, "Address", BackEndUrl)
        Dim login As New frmLogin()
        login.Show()
        Assert.True(WaitFor(Function() Find(Of Button)(login, "btnLogin").Enabled), "The licences did not load.")
        Return login
    End Function

    ''' <summary>Logs in through frmLogin and returns the frmMain that it opens.</summary>
    Public Function Login(Optional user As String = "admin", Optional password As String = "admin123") As frmMain
        Dim form = ShowLogin()
        Find(Of TextBox)(form, "txtUsername").Text = user
        Find(Of TextBox)(form, "txtPassword").Text = password
        Click(form, "btnLogin")
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of frmMain)().Any()), "frmMain did not open.")
        Return Application.OpenForms.OfType(Of frmMain)().First()
    End Function

    ''' <summary>Selects the operation's node in frmMain's tree and returns the panel it shows.</summary>
    Public Function Open(main As frmMain, operation As String) As Control
        Dim tree = Find(Of TreeView)(main, "TreeView1")
        tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = operation)
        Return Find(Of Control)(main, "grpControls").Controls(0)
    End Function

    ''' <summary>Logs in and opens the operation's panel.</summary>
    Public Function Open(operation As String) As Control
        Return Open(Login(), operation)
    End Function
End Module
