Imports System.Net.Http
Imports System.Net
Imports System.Web
Imports System.Reflection
Imports Newtonsoft.Json

Public Class Form1

    Dim strApiURL As String = "http://localhost:8888/api/"
    Dim strApiToken As String = ""
    Dim strApplicationTitle As String = "Simple Api Demo - VB.NET"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        'License
        With cboLicense.Items
            .Add("Editor")
            .Add("Contributor")
        End With
        cboLicense.SelectedIndex = 1

        'Application title
        Me.Text = strApplicationTitle

    End Sub


    ''' <summary>
    ''' Method for building the Url from an object
    ''' </summary>
    Public Function GetUrlFromObject(Of T)(ByVal obj As Object, ByVal strEndpoint As String) As String

        Dim strUrl As String = strApiURL & strEndpoint

        Try

            If obj Is Nothing Then Return strUrl

            'Get all properties
            Dim props As PropertyInfo() = obj.GetType.GetProperties()

            'Query string parts
            Dim sb As New List(Of String)()

            'Loop through properties and check if there is a value
            For Each p As PropertyInfo In props

                If p.GetValue(obj, Nothing) Is Nothing Then Continue For

                sb.Add(p.Name & "=" & HttpUtility.UrlEncode(p.GetValue(obj, Nothing).ToString))
            Next p

            'Build up the url
            strUrl = strUrl & String.Join("&", sb)

        Catch ex As Exception

            'There was an error converting object to string query value
            Return strUrl

        End Try

        'Everything was OK
        Return strUrl

    End Function


    ''' <summary>
    ''' Model for getting the token
    ''' </summary>
    Public Class AuthenticateModel

        Public Property access_token As String
        Public Property refresh_token As String
        Public Property expires_in As Date
        Public Property token_type As String
        Public Property raw_claim As String
        Public Property success As Boolean
        Public Property message As String

    End Class


#Region "Get token"

    ''' <summary>
    ''' Get API token
    ''' </summary>
    Private Async Sub BtnLogin_Click(sender As Object, e As EventArgs) Handles BtnLogin.Click

        Try

            'Set cursor and disable button
            Me.Cursor = Cursors.WaitCursor
            Me.BtnLogin.Enabled = False

            Dim intLicense As Integer = 191

            'Check API URL
            If String.IsNullOrEmpty(strApiURL) Then

                'Instructions
                MsgBox("API address is missing. Please check your settings and try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

                Exit Sub

            End If

            'Check username
            If String.IsNullOrEmpty(txtUsername.Text) Then

                'Instructions
                MsgBox("Username is required.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

                'Focus
                txtUsername.Focus()

                Exit Sub

            End If

            'Check password
            If String.IsNullOrEmpty(txtPassword.Text) Then

                'Instructions
                MsgBox("Password is required.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

                'Focus
                txtPassword.Focus()

                Exit Sub

            End If

            'Check licence name
            If cboLicense.SelectedIndex = 1 Then

                'Contributor
                intLicense = 190

            Else

                'Editor
                intLicense = 191

            End If

            'Prepare values
            Dim objAuthenticate = New With {.username = txtUsername.Text, .password = txtPassword.Text, .licenseId = intLicense}

            'Build Url for request, endpoint
            Dim strUrlRequest As String = GetUrlFromObject(Of Object)(objAuthenticate, "Authentication/Authenticate?")

            'New HttpClient
            Using cli As HttpClient = New HttpClient

            'New HttpRequestMessage
            Using req As HttpRequestMessage = New HttpRequestMessage
            req.Method = HttpMethod.Post
            req.RequestUri = New Uri(strUrlRequest)

            'HttpResponseMessage
            Using res As HttpResponseMessage = Await cli.SendAsync(req)

            'Check response
            If res.StatusCode = HttpStatusCode.OK Then

                Dim strResponseData As String = Await res.Content.ReadAsStringAsync()

                'Desirialize
                Dim objResponse As AuthenticateModel = JsonConvert.DeserializeObject(Of AuthenticateModel)(strResponseData)

                'Get token
                If (objResponse.success And Not String.IsNullOrEmpty(objResponse.access_token)) Then

                    'Success
                    strApiToken = objResponse.access_token

                Else

                    'Error
                    MsgBox(objResponse.message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strApplicationTitle)

                End If

                'Enable ui elements
                btnGetObjects.Enabled = True
                btnGetObjectRecords.Enabled = True

            Else

                'Generic error
                MsgBox("An error occurred. Please try again!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

            End If

            End Using
            End Using
            End Using

        Catch ex As Exception

            'Generic error
            MsgBox("An error occurred. Make sure the URL is correct.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strApplicationTitle)

        Finally

            'Reset cursor and enable button
            Me.Cursor = Cursors.Default
            Me.BtnLogin.Enabled = True

        End Try

        'Check login status
        If Not String.IsNullOrEmpty(strApiToken) Then
            lblLoginInfo.Text = "User is authenticated."
        Else
            lblLoginInfo.Text = "User is not authenticated."
        End If

    End Sub

#End Region


#Region "Get Objects"

    ''' <summary>
    ''' Get objects
    ''' </summary>
    Private Async Sub btnGetObjects_Click(sender As Object, e As EventArgs) Handles btnGetObjects.Click

        'Check login status
        If String.IsNullOrEmpty(strApiToken) Then

            'Instructions
            MsgBox("Please login first, to get a valid token.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

            'Exit
            Exit Sub

        End If

        'Check API URL
        If String.IsNullOrEmpty(strApiURL) Then

            'Instructions
            MsgBox("API address is missing. Please check your settings and try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

            'Exit
            Exit Sub

        End If

        Try

            'Set cursor
            Me.Cursor = Cursors.WaitCursor

            'Application events
            Application.DoEvents()

            'Build Url for request, endpoint
            Dim strUrlRequest As String = strApiURL & "Objects/Objects"

            'New HttpClient
            Using cli As HttpClient = New HttpClient

            'New HttpRequestMessage, used to set Http method, endpoint and header
            Dim req As HttpRequestMessage = New HttpRequestMessage
            req.Method = HttpMethod.Get
            req.RequestUri = New Uri(strUrlRequest)

            'Add token to header
            req.Headers.Add("Authorization", strApiToken)

            'HttpResponseMessage
            Using res As HttpResponseMessage = Await cli.SendAsync(req)

            'Check response
            If res.StatusCode = HttpStatusCode.OK Then

                Dim strResponseData As String = Await res.Content.ReadAsStringAsync()

                'Display result
                Me.txtGetObjects.Text = strResponseData

            Else

                'Generic error
                MsgBox("An error occurred. Please try again!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

            End If

            End Using
            End Using

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strApplicationTitle)

        Finally

            'Reset cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region


#Region "Get Object Records"

    ''' <summary>
    ''' Get object records
    ''' </summary>
    Private Async Sub btnGetObjectRecords_Click(sender As Object, e As EventArgs) Handles btnGetObjectRecords.Click

        'Check login status
        If String.IsNullOrEmpty(strApiToken) Then

            'Instructions
            MsgBox("Please login first, to get a valid token.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

            'Exit
            Exit Sub

        End If

        'Check API URL
        If String.IsNullOrEmpty(strApiURL) Then

            'Instructions
            MsgBox("API address is missing. Please check your settings and try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Simple Api Demo")

            'Exit
            Exit Sub

        End If

        Try

            'Set cursor
            Me.Cursor = Cursors.WaitCursor

            'Application events
            Application.DoEvents()

            'Variables
            Dim objPayload = New With {.object_id = numObjectID.Value, .show_all = True, .include_subfolders = True, .page_number = numPageNumber.Value, .page_size = numItemsPerPage.Value, .fields_name = "", .simple_text = ""}

            'Build Url for request, endpoint
            Dim strUrlRequest As String = GetUrlFromObject(Of Object)(objPayload, "Objects/ObjectRecords?")

            'New HttpClient
            Using cli As HttpClient = New HttpClient

            'New HttpRequestMessage, used to set Http method, endpoint and header
            Dim req As HttpRequestMessage = New HttpRequestMessage
            req.Method = HttpMethod.Get
            req.RequestUri = New Uri(strUrlRequest)

            'Add token to header
            req.Headers.Add("Authorization", strApiToken)

            'HttpResponseMessage
            Using res As HttpResponseMessage = Await cli.SendAsync(req)

            'Check response
            If res.StatusCode = HttpStatusCode.OK Then

                Dim strResponseData As String = Await res.Content.ReadAsStringAsync()

                'Display result
                Me.txtGetObjectRecords.Text = strResponseData

            Else

                'Generic error
                MsgBox("An error occurred. Please try again!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, strApplicationTitle)

            End If

            End Using
            End Using

        Catch ex As Exception

            'Display error
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strApplicationTitle)

        Finally

            'Reset cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

End Class
