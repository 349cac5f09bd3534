' Deletes a batch of users whose ids are typed into a text box as a comma-separated list. The
' click handler checks the shared token and parses the text into a list of Int64 ids. It wraps
' that list in a BatchRequest, awaits Helpers.GetResponse against UsersAndGroups/DeleteUsers, and
' shows the message from the deserialized ResponseMessageModel with an icon chosen by its Success
' flag.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrDeleteUsers

    ' Instantiation of the Helper Class 
    Private Helpers As Helpers = New Helpers

    ''' <summary>
    ''' ctrDeleteUsers Constructor
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Delete Users based on the provided User Ids 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Async Sub BtnDeleteUser_Click(sender As Object, e As EventArgs) Handles BtnDeleteUser.Click
        Try
            Dim accessToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(accessToken) Then
                ' The list stays empty when the text box is blank, and the empty list is still
                ' sent in the request.
                Dim lBtachOfUsersToDelete As New List(Of Int64)
                If Not String.IsNullOrEmpty(txtUserIds.Text) Then
                    ' For example, "12,34" splits into "12" and "34", giving [12, 34]. Text
                    ' without a comma yields one id, the same result Split would give for it.
                    If txtUserIds.Text.Contains(",") Then
                        Dim sBatchUserIds() As String = txtUserIds.Text.Split(","c)
                        For Each UserId As String In sBatchUserIds
                            ' Convert.ToInt64 accepts spaces around a number, so "12, 34" works.
                            ' An empty or non-numeric segment, as in "12,,34", throws and jumps to
                            ' the Catch block before any request is sent.
                            lBtachOfUsersToDelete.Add(Convert.ToInt64(UserId))
                        Next
                    Else
                        lBtachOfUsersToDelete.Add(Convert.ToInt64(txtUserIds.Text))
                    End If
                End If

                Dim vData As BatchRequest(Of List(Of Int64))
                vData = New BatchRequest(Of List(Of Int64))(lBtachOfUsersToDelete)

                Dim ApiResponse = Await Helpers.GetResponse(Of Object)(vData, "UsersAndGroups/DeleteUsers", "", True)

                If ApiResponse.ResultInsert IsNot Nothing Then
                    Dim ApiResultContent As HttpContent = ApiResponse.ResultInsert.Content
                    Dim JsonContent As String = Await ApiResultContent.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(JsonContent) Then
                        Dim DeserializedResponse As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(JsonContent)
                        If DeserializedResponse IsNot Nothing Then
                            ' The icon is Information when Success is true and Error otherwise. A
                            ' body that deserializes to Nothing shows no message.
                            MessageBox.Show(DeserializedResponse.Message, g_ApplicationTile, MessageBoxButtons.OK, If(DeserializedResponse.Success = True, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
