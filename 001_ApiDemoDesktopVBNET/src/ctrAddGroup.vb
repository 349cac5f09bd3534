' Adds a group through the web API when the button is clicked and reports the outcome in message
' boxes. The click handler takes the token from the shared Helpers instance, sends the group name
' and enabled flag to "UsersAndGroups/AddGroup" through Helpers.GetResponse, then reads the body
' of ResultInsert as JSON into ResponseMessageModel.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrAddGroup

    ''' <summary>
    ''' One Helpers instance per control supplies both the token and the request call.
    ''' </summary>
    Private Helpers As New Helpers
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Async Sub BtnEnableDisableUser_Click(sender As Object, e As EventArgs) Handles BtnEnableDisableUser.Click
        Try
            Dim TokenUid As String = Helpers.UToken
            ' A null or empty token stops here, so no request is sent.
            If Not String.IsNullOrEmpty(TokenUid) Then
                'Llamada Asincrona
                Dim Params = New With {.group_name = txtGroupName.Text, .enabled = chEnable.Checked}
                Dim Response = Await Helpers.GetResponse(Of Object)(Params, "UsersAndGroups/AddGroup", "", True)

                ' A null ResultInsert and an empty body both end with the same generic retry
                ' message.
                If Response.ResultInsert IsNot Nothing Then
                    Dim content As HttpContent = Response.ResultInsert.Content
                    Dim stringContent As String = Await content.ReadAsStringAsync

                    If Not String.IsNullOrEmpty(stringContent) Then
                        Dim rs As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(stringContent)
                        If rs IsNot Nothing Then
                            ' The icon follows rs.Success, showing Information when it is true and
                            ' Error when it is false.
                            MessageBox.Show(rs.Message, g_ApplicationTile, MessageBoxButtons.OK, If(rs.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            ' Exceptions are caught here so they do not escape the Async Sub. This includes a body
            ' that is not valid JSON.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
