' Fetches the BOM views for the configuration id chosen in the numeric box and shows the JSON
' reply, re-indented, in the text box. When the token is blank, the reply body is empty, or a call
' throws, it shows a message box instead.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrViews
    Private ReadOnly Helpers As New Helpers
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Cleared first so that a failed request never leaves the previous result on screen.
        txtJSON.Clear()
        Try
            Dim body As AsyncMethods.WebRequest.Response
            Dim Token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then
                ' The request wraps the numeric box's Decimal value as the configuration id.
                Dim request As New ConfigIdParameter(Of Decimal)(numConfigId.Value)
                body = Await Helpers.GetResponse(Of Object)(request, "BOM/Views?", "Get", False)
                If body.Body IsNot Nothing And body.Body <> "" Then
                    ' A body that is not valid JSON makes the parse throw, which the Catch
                    ' reports.
                    txtJSON.Text = JToken.Parse(body.Body).ToString(Formatting.Indented)
                Else
                    MsgBox(Helpers.GetErrorMessage(body), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, g_ApplicationTile)
                    Exit Sub
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, g_ApplicationTile)
                Exit Sub
            End If
        Catch ex As Exception
            ' Inner exceptions are reported in full; others by their message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            End If
        End Try
    End Sub
End Class
