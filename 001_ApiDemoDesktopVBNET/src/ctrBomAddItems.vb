' Sends this control's inputs to the BOM/AddItemsInBom endpoint as one BOM item request when the
' execute button is clicked, then reports the server's reply in a message box. The steps run in
' order: check the token, send the request through the Helpers field, then parse the JSON reply.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrBomAddItems
    Dim Helpers As New Helpers
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Dim UToken As String
        Dim sResultInsert As String

        Try
            UToken = Helpers.UToken

            ' Without a token no request is made, and the user is asked to supply one.
            If Not String.IsNullOrEmpty(UToken) Then

                ' Numeric inputs are sent as their Decimal values, and the view name is the only
                ' text field.
                Dim bom = New With {.config_id = numConfigId.Value, .parent_object_id = numParentObjectId.Value, .parent_record_id = numParentRecId.Value, .child_object_id = numChildObjId.Value, .quantity = numQuantity.Value, .view_name = txtViewName.Text, .child_record_id = numChildRecordId.Value}
                Dim responseResult As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(bom, "BOM/AddItemsInBom", "", True)

                ' A missing ResultInsert and an empty reply body both end in the same generic
                ' error message.
                If Not responseResult.ResultInsert Is Nothing Then
                    Dim content As HttpContent = responseResult.ResultInsert.Content
                    sResultInsert = Await content.ReadAsStringAsync
                    If String.IsNullOrEmpty(sResultInsert) = False Then
                        Dim obj As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(sResultInsert)

                        If Not obj Is Nothing Then
                            ' The reply's Success flag picks the icon: Information on success,
                            ' Error otherwise. A body that deserializes to Nothing shows no
                            ' message at all.
                            MessageBox.Show(obj.Message, g_ApplicationTile, MessageBoxButtons.OK, If(obj.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Failures from the awaited request or from JSON parsing land here and are shown as a
            ' warning.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
