''' <summary>
''' A user control that asks a web API for a file path by object id and shows the reply as indented
''' JSON. The click handler reads a token from its Helpers instance, fills in a default id, sends a
''' GET through Helpers.GetResponse, and reports any failure in a message box.
''' </summary>
Public Class ctrFilePath

    Private ReadOnly Helpers As New Helpers

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        Dim response As AsyncMethods.WebRequest.Response

        ' Cleared first so output from an earlier request doesn't stay on screen when this one
        ' fails.
        txtJSON.Text = ""

        Try

            Dim token = Helpers.UToken

            If Not String.IsNullOrEmpty(token) Then

                ' A blank id box is set to 1, so the request always carries an id.
                If String.IsNullOrWhiteSpace(numObjectId.Text) Then numObjectId.Value = 1

                Dim paramObject = New With {.ObjectId = numObjectId.Value}

                response = Await Helpers.GetResponse(Of Object)(paramObject, "File/FilePath?", "Get", False)

                ' Only a body with HTTP 200 is formatted; any other outcome shows the status
                ' description.
                If response.Body IsNot Nothing And response.Result.StatusCode = System.Net.HttpStatusCode.OK Then
                    ' A body that isn't valid JSON throws here and is reported by the Catch block.
                    Dim j = Newtonsoft.Json.Linq.JToken.Parse(response.Body)
                    txtJSON.Text = j.ToString(Newtonsoft.Json.Formatting.Indented)
                Else
                    MsgBox(response.Result.StatusDescription, MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' Exceptions that carry an inner exception report it; any other failure reports its
            ' own message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try

    End Sub

End Class
