' Adds one or more users to a group through the web API from a WinForms user control. On button
' click it takes the token from its Helpers instance and turns the comma-separated text of
' txtUserIds into Int64 IDs. It sends those IDs with the group number through Helpers.GetResponse
' and reads the reply as a ResponseMessageModel, whose Message and Success decide the message box
' shown.
Imports System.Windows.Forms
Imports Newtonsoft.Json
Public Class ctrAddUserToGroup
    Private Helpers As New Helpers
    Sub New()
        InitializeComponent()
    End Sub

    Private Async Sub BtnAddUser_Click(sender As Object, e As EventArgs) Handles BtnAddUser.Click
        Try
            'here we verify the Token
            Dim UToken = Helpers.UToken
            If Not String.IsNullOrEmpty(UToken) Then
                Dim userIds As New List(Of Int64)
                ''VERIFY IF WE RECEIVE MORE THAN ONE USER
                If Not String.IsNullOrEmpty(txtUserIds.Text) Then
                    If txtUserIds.Text.Contains(",") Then
                        ' For example, "12, 7" splits into "12" and " 7"; Convert.ToInt64 accepts
                        ' the surrounding spaces, but a trailing comma leaves an empty piece that
                        ' throws into the Catch below.
                        Dim UserAux As String() = txtUserIds.Text.Split(","c)
                        For Each item In UserAux
                            userIds.Add(Convert.ToInt64(item))
                        Next
                    Else
                        userIds.Add(Convert.ToInt64(txtUserIds.Text))
                    End If
                End If

                '' Add to Group
                Dim userGroupAdd = New With {
                    Key .user_ids = userIds,
                    Key .group_id = numGroupId.Value
                }

                Dim response = Await Helpers.GetResponse(Of Object)(userGroupAdd, "UsersAndGroups/AddUsersToGroup", "", True)
                ' Only ResultInsert of the helper's result is read here; when it is Nothing, the
                ' generic error message is shown.
                If response.ResultInsert IsNot Nothing Then
                    Dim responseString = response.ResultInsert.Content
                    Dim value As String = Await responseString.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(value) Then
                        Dim result As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(value)
                        If result IsNot Nothing Then
                            ' Success picks the icon: Information when True, Error when False. A
                            ' reply that deserializes to Nothing shows nothing at all.
                            MessageBox.Show(result.Message, g_ApplicationTile, MessageBoxButtons.OK, If(result.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show($"An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show($"An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show($"You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Reports bad ID text, failed requests and JSON that cannot be parsed, using the
            ' exception's own message.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
