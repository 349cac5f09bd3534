' A user control whose execute button posts five numeric field values to the
' Objects/AddReferencesToFolder endpoint and shows the server's reply in a message box. A stored
' token must exist first. The reply body is parsed as a ResponseMessageModel, and its Success flag
' picks the dialog icon.
Imports System.Net.Http
Imports Newtonsoft.Json
Public Class ctrAddReferences
    Private Helpers As New Helpers

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Buttons"
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            Dim tk As String = Helpers.UToken

            If Not String.IsNullOrEmpty(tk) Then
                ' Each value is the Decimal Value of a numeric input, read at click time.
                Dim param = New With {.record_id = numRefRecordId.Value, .object_id = numObjectId.Value, .source_object_id = numRecObjectId.Value, .source_record_id = numRecRecordId.Value, .folder_id = numPrFolderId.Value}

                Dim resp As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(param, "Objects/AddReferencesToFolder", "", True)
                ' A Nothing ResultInsert and an empty body both end in the same generic error
                ' message.
                If resp.ResultInsert IsNot Nothing Then
                    Dim v_Content As HttpContent = resp.ResultInsert.Content
                    Dim v_ResponseBody As String = Await v_Content.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(v_ResponseBody) Then
                        Dim responseModel As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(v_ResponseBody)

                        ' If the body deserializes to Nothing, for example the JSON literal null,
                        ' no message is shown.
                        If responseModel IsNot Nothing Then
                            MessageBox.Show(responseModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(responseModel.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Any exception from the request, the read or the parse ends up here, so it never
            ' escapes the Async Sub handler.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

End Class
