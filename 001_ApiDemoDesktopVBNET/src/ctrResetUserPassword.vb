' Sends a password reset request for a chosen user ID to the UsersAndGroups/ResetPassword endpoint
' through the shared Helpers instance when the button is clicked. A stored token must be present
' first. The reply body is parsed as a ResponseMessageModel and its message is shown, and each
' failure path ends in a message box.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Partial Class ctrResetUserPassword
    Dim Helpers As New Helpers

    Public Sub New()

        ' Cette instruction est requise par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Async Sub BtnAddUser_Click(sender As Object, e As EventArgs) Handles BtnAddUser.Click
        Try
            ' An empty or missing token stops the handler before any request is sent.
            Dim oThisToken = Helpers.UToken

            If Not String.IsNullOrEmpty(oThisToken) Then
                Dim LoginCredentialForUserPasswordModel = New With {.user_id = numUserId.Value, .user_must_change_password_on_next_login = cheUserMustChangePasswordOnNextLogin.Checked}
                Dim oResponse = Await Helpers.GetResponse(Of Object)(LoginCredentialForUserPasswordModel, "UsersAndGroups/ResetPassword", "", True)

                ' A missing ResultInsert and an empty reply body both lead to the same generic
                ' error message.
                If oResponse.ResultInsert IsNot Nothing Then
                    Dim oContent As HttpContent = oResponse.ResultInsert.Content
                    Dim PlainResultUser As String = Await oContent.ReadAsStringAsync

                    If Not String.IsNullOrEmpty(PlainResultUser) Then
                        Dim DeserialResultUser As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(PlainResultUser)
                        If DeserialResultUser IsNot Nothing Then
                            ' The icon follows the Success flag: Information when true, Error when
                            ' false. If deserialization yields Nothing, no message is shown.
                            MessageBox.Show(DeserialResultUser.Message, g_ApplicationTile, MessageBoxButtons.OK, If(DeserialResultUser.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Failures in the awaited calls or in JSON parsing are caught here and shown as a
            ' warning, so they do not escape this Async Sub.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
