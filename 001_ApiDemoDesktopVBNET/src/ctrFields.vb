' Handles the Execute click by sending the config id, view name and format view id with the stored
' token to the BOM/Fields endpoint, then showing the body as indented JSON or an error box.
#Region " Imports "

Imports Newtonsoft.Json.Linq

#End Region

Public Class ctrFields

#Region "Private Read-only Fields"

    Private ReadOnly Helpers As New Helpers()

#End Region

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Clearing first keeps a skipped or failed call from leaving the previous result on
        ' screen.
        txtJSON.Clear()

        Try

            Dim Token As String = Helpers.UToken

            ' With no token, Exit Try skips the request without raising an exception.
            If String.IsNullOrEmpty(Token) Then MsgBox("You must provide a valid Token!", vbInformation + vbOKOnly, g_ApplicationTile) : Exit Try

            Dim Parameters = New With {.config_id = numConfigId.Value, .view_name = txtViewName.Text, .format_view_id = numViewConfigId.Value}

            Dim Response = Await Helpers.GetResponse(Of Object)(Parameters, "BOM/Fields?", "Get", False)

            ' A body that is not valid JSON makes JToken.Parse throw, which the Catch below
            ' reports.
            If Response.Body IsNot Nothing And Response.Body <> "" Then txtJSON.Text = JToken.Parse(Response.Body).ToString(Newtonsoft.Json.Formatting.Indented) Else MsgBox(Helpers.GetErrorMessage(Response), vbInformation + vbOKOnly, g_ApplicationTile)

        Catch ex As Exception
            ' Exceptions with an inner exception report that inner exception; any other failure
            ' reports its own message.
            If ex.InnerException IsNot Nothing Then MsgBox(ex.InnerException.ToString(), vbExclamation + vbOKOnly, g_ApplicationTile) Else MsgBox(ex.Message, vbExclamation + vbOKOnly, g_ApplicationTile)
        End Try

    End Sub

End Class
