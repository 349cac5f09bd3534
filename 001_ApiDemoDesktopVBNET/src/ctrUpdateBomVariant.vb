' Sends the BOM line picked by the four ids, with the text of txtSourceConfiguration, to the
' BOM/UpdateBomVariant call and reports the result. The flow matches the quantity panel: it checks
' the token, builds an anonymous object whose property names are the body's fields, awaits
' Helpers.GetResponse, and reads ResultInsert as text. That text is parsed into a
' ResponseMessageModel and its Message is shown.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrUpdateBomVariant
    Dim Helpers As New Helpers()

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try

            Dim uToken = Helpers.UToken
            ' Without a token, no request is made and only a prompt is shown.
            If Not String.IsNullOrEmpty(uToken) Then
                ' config_instance_id picks the Bom line under the record.
                Dim values = New With {.config_id = numConfigId.Value, .object_id = numObjectId.Value, .record_id = numRecordId.Value, .config_instance_id = numConfigInstanceId.Value, .source_configuration = txtSourceConfiguration.Text}

                Dim resultVar = Helpers.GetResponse(Of Object)(values, "BOM/UpdateBomVariant", "", True)
                Dim result = Await resultVar
                ' A ResultInsert of Nothing and an empty reply body both lead to the same generic
                ' error text.
                If Not result.ResultInsert Is Nothing Then
                    Dim content = result.ResultInsert.Content
                    Dim stringResult = Await content.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(stringResult) Then
                        Dim resultDes = JsonConvert.DeserializeObject(Of ResponseMessageModel)(stringResult)
                        If Not resultDes Is Nothing Then
                            ' An error icon marks a reply whose Success is False. A body that
                            ' parses to Nothing shows nothing.
                            MessageBox.Show(resultDes.Message, g_ApplicationTile, MessageBoxButtons.OK, If(resultDes.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Any exception thrown after an Await, including a JSON parse failure, is caught here
            ' and shown with a warning icon.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
