' Removes users from a group through a web API. The handler takes the token from the shared
' Helpers instance and parses the comma-separated user ids in the text box. It then sends the ids
' and the group id to the "UsersAndGroups/RemoveUsersFromGroup" endpoint and shows the message
' from the reply. Any exception, including a failed id parse, ends in a warning message box.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrRemoveUsersFromGroup
    Dim Helpers As New Helpers
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Async Sub BtnRemoveUser_Click(sender As Object, e As EventArgs) Handles BtnRemoveUser.Click
        Try
            Dim UserTokenAccessed = Helpers.UToken
            ' Without a token no request is sent, and only the token prompt is shown.
            If Not String.IsNullOrEmpty(UserTokenAccessed) Then

                Dim UserIds As New List(Of Long)
                ' An empty box leaves the list empty, and the request is still sent with no ids.
                If Not String.IsNullOrEmpty(txtUserIds.Text) Then
                    If txtUserIds.Text.Contains(",") Then
                        ' Each piece is parsed on its own, so "5, 7" gives 5 and 7, while "5,,7"
                        ' or a trailing comma throws and goes to the Catch.
                        Dim StringIds() As String = txtUserIds.Text.Split(","c)
                        For Each userId As String In StringIds
                            UserIds.Add(Convert.ToInt64(userId))
                        Next
                    Else
                        UserIds.Add(Convert.ToInt64(txtUserIds.Text))
                    End If

                End If

                Dim InputInserUserstoGroup = New With {.user_ids = UserIds, .group_id = numGroupId.Value}
                Dim ResponsRemoveUsersfromGroup = Await Helpers.GetResponse(Of Object)(InputInserUserstoGroup, "UsersAndGroups/RemoveUsersFromGroup", "", True)

                ' A missing response and an empty body show the same retry message.
                If ResponsRemoveUsersfromGroup.ResultInsert IsNot Nothing Then
                    Dim Content As HttpContent = ResponsRemoveUsersfromGroup.ResultInsert.Content
                    Dim JsonContent As String = Await Content.ReadAsStringAsync
                    If Not String.IsNullOrEmpty(JsonContent) Then
                        Dim InsertRespos = JsonConvert.DeserializeObject(Of ResponseMessageModel)(JsonContent)
                        If InsertRespos IsNot Nothing Then
                            ' The icon follows Success: Information when true, Error otherwise.
                            MessageBox.Show(InsertRespos.Message, g_ApplicationTile, MessageBoxButtons.OK, If(InsertRespos.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
