Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrVariants

    Private ReadOnly Helpers As New Helpers

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Cleared first so an error leaves no JSON from an earlier run.
        txtJSON.Clear()
        Try

            ' Check for a valid token
            Dim Token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then

                ' Prepare the parameters for the request
                Dim Parameter As New ObjectIdParameter(Of Decimal)(numObjectId.Value)

                ' Execute the request & Get the response
                Dim Response As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(Parameter, "BOM/Variants?", "Get", False)

                ' And evaluates both sides, but VB compares Nothing as equal to "", so both tests
                ' reject a missing body; an empty body is treated as an error.
                If Response.Body IsNot Nothing And Response.Body <> "" Then

                    ' If the response is successful, Formats & Print it
                    txtJSON.Text = JToken.Parse(Response.Body).ToString(Formatting.Indented)

                Else

                    ' Handle errors
                    MsgBox(Helpers.GetErrorMessage(Response), MsgBoxStyle.Information, g_ApplicationTile)

                End If

            Else

                ' Handle no token provided
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)

            End If

        Catch ex As Exception

            ' The inner exception is shown when present; otherwise the exception itself is shown.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If

        End Try

    End Sub

End Class
