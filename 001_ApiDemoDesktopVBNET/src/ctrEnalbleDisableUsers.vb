' A Windows Forms user control that turns a comma-separated list of user IDs and the enable
' checkbox into one request to the UsersAndGroups/EnableDisableUsers endpoint, sent through
' Helpers.GetResponse. It then shows the server's JSON reply in a message box. No request is sent
' unless the token stored on Helpers is non-empty.
Imports System
Imports System.Collections.Generic
Imports System.Net.Http
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Net.Http.Headers
Imports System.Linq

Public Class ctrEnalbleDisableUsers

    Private Helpers As New Helpers

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Async Sub BtnEnableDisableUser_Click(sender As Object, e As EventArgs) Handles BtnEnableDisableUser.Click
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim userId As New List(Of Long)()

                ' If the box is empty, the list stays empty and the request is still sent with no
                ' IDs.
                If Not String.IsNullOrEmpty(txtUserIds.Text) Then
                    If txtUserIds.Text.Contains(",") Then
                        Dim ids As String() = txtUserIds.Text.Split(","c)
                        For Each id As String In ids
                            ' Each segment goes through Convert.ToInt64, which accepts surrounding
                            ' spaces. So "5, 7" gives [5, 7], but "5,,7" or a trailing comma
                            ' throws a FormatException, which the Catch below reports.
                            userId.Add(Convert.ToInt64(id))
                        Next
                    Else
                        userId.Add(Convert.ToInt64(txtUserIds.Text))
                    End If
                End If
                Dim data = New With {
                                 Key .user_ids = userId,
                                 Key .enabled = chEnable.Checked}
                Dim result = Await Helpers.GetResponse(Of Object)(data, "UsersAndGroups/EnableDisableUsers", "", True)
                If result.ResultInsert IsNot Nothing Then
                    Dim content As HttpContent = result.ResultInsert.Content
                    Dim strMessage As String = Await content.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(strMessage) Then
                        Dim objResMessage As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strMessage)
                        ' A body that deserializes to Nothing shows no message at all.
                        If Not objResMessage Is Nothing Then
                            ' The icon follows the reply's Success flag: Information when true,
                            ' Error otherwise.
                            MessageBox.Show(objResMessage.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objResMessage.Success = True, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Parse failures and request exceptions both end up here as a warning.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
