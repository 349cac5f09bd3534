Imports System.Net.Http
Imports System.Web
Imports Newtonsoft.Json

''' <summary>
''' Login window that loads the licence list from the API, checks the entered credentials, and on
''' success stores the token and opens the main form.
''' </summary>
Public Class frmLogin
    Dim Helpers As New Helpers

    ''' <summary>
    ''' Shape of each item in the licence list returned by the Authentication/License call; its name
    ''' is shown in the combo box and its id is sent as the licence id.
    ''' </summary>
    Public Class LicenseModel
        Public Property id As Integer
        Public Property name As String
    End Class

    ''' <summary>
    ''' Validates the three inputs, posts them to the authentication endpoint, and switches to
    ''' frmMain when a token comes back. The button is disabled while the request runs, and the
    ''' Finally block restores the cursor and the button on every exit path.
    ''' </summary>
    Private Async Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.btnLogin.Enabled = False

            Dim LicenceId As Integer = -1
            If String.IsNullOrWhiteSpace(txtUsername.Text) Then
                MsgBox("Username is required.", MsgBoxStyle.Information, g_ApplicationTile)
                txtUsername.Focus()
                ' Exit Try still runs the Finally block, so the cursor and the button are restored
                ' after a validation message.
                Exit Try
            End If
            If String.IsNullOrWhiteSpace(txtPassword.Text) Then
                MsgBox("Password is required.", MsgBoxStyle.Information, g_ApplicationTile)
                txtPassword.Focus()
                Exit Try
            End If
            If (cmbLicence.SelectedValue Is Nothing) Then
                MsgBox("Licence is required.", MsgBoxStyle.Information, g_ApplicationTile)
                cmbLicence.Focus()
                Exit Try
            End If
            ' SelectedValue holds the id of the chosen LicenseModel because GetLicences sets
            ' ValueMember to "id".
            LicenceId = cmbLicence.SelectedValue

            ' An empty address skips the request entirely and shows a message instead.
            If Not String.IsNullOrEmpty(g_address) Then
                Dim Data = New With {.username = txtUsername.Text, .password = txtPassword.Text, .licenseId = LicenceId}
                Dim methodPath = "Authentication/Authenticate?"
                ' Helpers builds the request URL from the anonymous object's username, password
                ' and licenseId together with the method path.
                Dim url = Helpers.GetUrlFromObject(Of Object)(Data, methodPath)
                Dim options As New AsyncMethods.WebRequest.Options()
                Dim Response = Await AsyncMethods.WebRequest.modRequest.PostAsync(url, options)

                Dim authResponse As AuthenticateModel
                If (Response.Result.StatusCode = System.Net.HttpStatusCode.OK) Then
                    authResponse = JsonConvert.DeserializeObject(Of AuthenticateModel)(Response.Body)

                    Try
                        ' Both a true success flag and a non-empty access token are required
                        ' before the token is stored and the main form is opened.
                        If (authResponse.success And Not String.IsNullOrEmpty(authResponse.access_token)) Then
                            Helpers.UToken = authResponse.access_token
                            Dim frmMain As New frmMain()

                            Try
                                ' A failure to save the username only shows a message and does not
                                ' stop the login, so the main form still opens.
                                My.Computer.Registry.SetValue(g_RegistryAddress, "Username", txtUsername.Text)
                            Catch ex As Exception
                                MsgBox("Failed to save username in the registry.", MsgBoxStyle.Information, g_ApplicationTile)
                            End Try

                            frmMain.Show()
                            ' The login form is hidden, not closed, so it stays alive behind the
                            ' main form.
                            Me.Hide()
                        Else
                            MsgBox(authResponse.message, MsgBoxStyle.Exclamation, g_ApplicationTile)
                        End If
                    Catch ex As Exception

                    End Try

                Else
                    ' On a non-OK status the message extracted from the response is shown, or a
                    ' generic connection message if none can be extracted.
                    Dim ErrorMessage As String = Helpers.GetErrorMessage(Response)
                    If (String.IsNullOrWhiteSpace(ErrorMessage)) Then
                        ErrorMessage = "Error connecting to the API. Please check the address and try again."
                    End If
                    MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, g_ApplicationTile)

                    Exit Sub
                End If

            Else
                MsgBox("API address is missing. Please check your settings and try again.", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        Finally
            Me.Cursor = Cursors.Default
            Me.btnLogin.Enabled = True
        End Try
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Dim f As New frmSettings
        f.ShowDialog()
        FocusEmptyTextbox()
    End Sub

    ''' <summary>
    ''' The login button stays disabled until GetLicences succeeds. The API address is then taken
    ''' from the registry, or the current g_address is written there as the default, and a saved
    ''' username is prefilled.
    ''' </summary>
    Private Async Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.btnLogin.Enabled = False
        ' GetLicences runs before the registry address is read, so the licence request uses
        ' whatever g_address holds at that point.
        Await GetLicences()

        Dim Address As String = ""
        Try
            Address = My.Computer.Registry.GetValue(g_RegistryAddress, "Address", "")
        Catch ex As Exception

        End Try
        ' Registry.GetValue returns Nothing when the key itself is missing, so it is normalised to
        ' an empty string before comparing.
        If (Address Is Nothing) Then Address = ""
        If (Address = "") Then
            MsgBox("API address is missing. A default value will be used: " & vbCrLf & vbCrLf & g_address, MsgBoxStyle.Information, g_ApplicationTile)
            Try
                My.Computer.Registry.SetValue(g_RegistryAddress, "Address", g_address)
            Catch ex As Exception
                MsgBox("Failed to save the address to registry. Try running the application 'As Administrator'.", MsgBoxStyle.Information, g_ApplicationTile)
            End Try
        Else
            g_address = Address
        End If

        Dim Username As String = ""
        Try
            Username = My.Computer.Registry.GetValue(g_RegistryAddress, "Username", "")
        Catch ex As Exception

        End Try
        If (Username Is Nothing) Then Username = ""
        If Not (String.IsNullOrWhiteSpace(Username)) Then
            txtUsername.Text = Username
        End If

        label3.Visible = True
        cmbLicence.Visible = True
    End Sub

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FocusEmptyTextbox()
    End Sub

    ''' <summary>
    ''' Focuses the password box when a username is already filled, for example one restored from
    ''' the registry, and the username box otherwise.
    ''' </summary>
    Private Sub FocusEmptyTextbox()
        If (Not String.IsNullOrWhiteSpace(txtUsername.Text)) Then
            txtPassword.Focus()
        Else
            txtUsername.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the licences and binds them to the combo box, with name as the display member and id
    ''' as the value member. The login button is enabled only on an OK response. Any other status or
    ''' an exception just shows a message and leaves the button disabled.
    ''' </summary>
    Private Async Function GetLicences() As Task
        Try
            Dim methodPath = "Authentication/License"
            Dim url = Helpers.GetUrlFromObject(Of Object)(Nothing, methodPath)
            Dim Response = Await AsyncMethods.WebRequest.modRequest.GetAsync(url, New AsyncMethods.WebRequest.Options())

            If (Response.Result.StatusCode = System.Net.HttpStatusCode.OK) Then
                Dim licences = JsonConvert.DeserializeObject(Of List(Of LicenseModel))(Response.Body)
                cmbLicence.DisplayMember = "name"
                cmbLicence.ValueMember = "id"
                cmbLicence.DataSource = licences
                btnLogin.Enabled = True
            Else
                Dim ErrorMessage As String = Helpers.GetErrorMessage(Response)
                If (String.IsNullOrWhiteSpace(ErrorMessage)) Then
                    ErrorMessage = "Error connecting to the API. Please check the address and try again."
                End If
                MessageBox.Show(ErrorMessage, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, g_ApplicationTile)
        End Try
    End Function

End Class
