' Posts a comma-separated list of configuration instance ids, with an object id and a child record
' id, to the BOM/RemoveItemsBom endpoint through the Helpers instance when the execute button is
' clicked. The reply body is deserialized into ResponseMessageModel and its message shown; a
' missing token, an empty reply or an exception each end in a message box.
Imports System.IO.Compression
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrBomRemoveItems

    Dim Helpers As New Helpers

    Private Async Sub btnExecute_Click_1(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            Dim uToken As String = Helpers.UToken


            ' Without a token nothing is sent.
            If Not String.IsNullOrEmpty(uToken) Then
                'Get Parameters                
                Dim listBomItems As New List(Of Int64)

                'Bom Item Object
                'Data
                If Not String.IsNullOrEmpty(txtConfigInstaceIds.Text) Then

                    If txtConfigInstaceIds.Text.Contains(",") Then

                        ' Convert.ToInt64 accepts surrounding spaces, so "5, 6" yields 5 and 6,
                        ' but an empty or non-numeric entry such as "5,,6" throws a
                        ' FormatException that the Catch reports.
                        Dim strArr As String() = txtConfigInstaceIds.Text.Split(","c)
                        For Each item As String In strArr
                            listBomItems.Add(Convert.ToInt64(item))
                        Next
                    Else
                        listBomItems.Add(Convert.ToInt64(txtConfigInstaceIds.Text))
                    End If
                End If

                ' An empty text box leaves the list empty, and the request is still sent with no
                ' ids.
                Dim objParam = New With {.list_of_config_ids = listBomItems, .object_id = numObjectId.Value, .record_id = numChildRecordId.Value}

                'Run Post Web Command
                Dim response As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(objParam, "BOM/RemoveItemsBom", "", True)


                ' A Nothing ResultInsert is treated as a failed call.
                If response.ResultInsert IsNot Nothing Then
                    Dim myHttpContent As HttpContent = response.ResultInsert.Content
                    Dim strResponse As String = Await myHttpContent.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(strResponse) Then
                        Dim objResponse As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strResponse)
                        If objResponse IsNot Nothing Then
                            ' The server's Success flag picks the Information or Error icon.
                            MessageBox.Show(objResponse.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objResponse.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Parsing errors and request failures both end here, showing the exception's own
            ' message.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
