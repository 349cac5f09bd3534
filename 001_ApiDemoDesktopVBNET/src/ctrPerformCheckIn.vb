' Sends a check-in request with the form's object id, record GUID and BOM level to the
' PropertyCard/CheckIn endpoint when the execute button is clicked, then reports the outcome in a
' message box. The request goes out only when Helpers holds a non-empty token.
Imports Newtonsoft.Json

Public Class ctrPerformCheckIn
  Private Helpers As New Helpers

  Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
    Try
      Dim uToken As String = Helpers.UToken
      If (Not String.IsNullOrEmpty(uToken)) Then
        Dim objData = New With {.object_id = numObjId.Value, .record_guid = txtRecordGuid.Text, .bom_level = numBomLevel.Value}
        Dim objResponse As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(objData, "PropertyCard/CheckIn", "", True)
        ' A missing ResultInsert gets the same generic error as an empty body.
        If objResponse.ResultInsert IsNot Nothing Then
          Dim objContent = objResponse.ResultInsert.Content
          Dim strMessage = Await objContent.ReadAsStringAsync()
          If (Not String.IsNullOrEmpty(strMessage)) Then
            ' If the body deserializes to Nothing, no message is shown; otherwise the Success flag
            ' chooses the Information or Error icon.
            Dim objInfo = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strMessage)
            If objInfo IsNot Nothing Then
              MessageBox.Show(objInfo.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objInfo.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Any exception, including a JSON parse failure, is shown as a warning with its
            ' message.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Try
  End Sub

End Class
