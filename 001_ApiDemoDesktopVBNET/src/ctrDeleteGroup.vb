' Deletes one group by its numeric id when the delete button is clicked, and reports the outcome
' in a message box. The handler reads the shared token from Helpers and wraps the numeric field's
' value in an IdRequest. It then awaits Helpers.GetResponse against the UsersAndGroups/DeleteGroup
' endpoint, reads the HTTP body and deserializes it into a ResponseMessageModel, whose Message and
' Success values drive the dialog.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrDeleteGroup

    ' Instantiation of the Helper Class 
    Private Helpers As Helpers = New Helpers

    ''' <summary>
    ''' ctrDeleteGroup Constructor
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Deletes the Group matching the provided Group Id 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Async Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Try
            Dim accessToken As String = Helpers.UToken
            ' Without a token no request is sent, and the user is only asked to supply one.
            If Not String.IsNullOrEmpty(accessToken) Then

                ' The control's Decimal value is passed as it is, so any fractional part is not
                ' rounded or checked here.
                Dim ApiRequest = New IdRequest(Of Decimal)(numGroupId.Value)
                Dim ApiResponse = Await Helpers.GetResponse(Of Object)(ApiRequest, "UsersAndGroups/DeleteGroup", "", True)

                If ApiResponse.ResultInsert IsNot Nothing Then
                    Dim ApiResultContent As HttpContent = ApiResponse.ResultInsert.Content
                    Dim JsonContent As String = Await ApiResultContent.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(JsonContent) Then
                        Dim DeserializedResponse As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(JsonContent)
                        If DeserializedResponse IsNot Nothing Then
                            ' Success picks the icon: Information when it is true and Error
                            ' otherwise. A body that deserializes to Nothing shows no dialog at
                            ' all.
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
            ' Any exception from sending the request, reading the body or parsing the JSON ends up
            ' here, and its message is shown.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
