' Fetches BOM configurations for the entered object id and record GUID through the shared Helpers
' request method when the button is clicked. It then shows the reply as indented JSON, or shows a
' message box for an empty reply, a missing token or an exception.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrConfigurations
    ReadOnly Helpers As New Helpers

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Output is cleared first so no earlier result stays visible if this request fails.
        txtJSON.Clear()

        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim parameters = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text}

                Dim response = Await Helpers.GetResponse(Of Object)(parameters, "BOM/Configurations?", "Get", False)


                ' A missing or empty body counts as a failure and goes to GetErrorMessage instead
                ' of being parsed.
                If Not response.Body Is Nothing And response.Body <> "" Then
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)
                Else
                    MsgBox(Helpers.GetErrorMessage(response), vbInformation, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", vbInformation, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' When an inner exception exists, its full text, stack trace included, is shown;
            ' otherwise only the outer message is.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try
    End Sub

End Class
