' Sends the entered object and record ids to the BOM/Versions endpoint with a GET call through
' Helpers when the button is clicked, then shows the reply as indented JSON or shows an error box.
Imports System.Windows
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Public Class ctrVersions
    Private ReadOnly Helpers As New Helpers

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clearing first means a failed call leaves the box empty instead of showing a stale
        ' result.
        txtJSON.Clear()
        Try
            Dim Token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then
                Dim Input = New With {.object_id = numObjectId.Value, .record_id = numRecordId.Value}

                Dim Response = Await Helpers.GetResponse(Of Object)(Input, "BOM/Versions?", "Get", False)

                ' A missing or empty body counts as failure.
                If Response.Body IsNot Nothing And Response.Body <> "" Then
                    ' A body that is not JSON makes Parse throw, which the Catch block reports.
                    txtJSON.Text = JToken.Parse(Response.Body).ToString(Formatting.Indented)

                Else
                    MsgBox(Helpers.GetErrorMessage(Response), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            ' Exceptions without an inner exception show their own message.
            If ex.InnerException IsNot Nothing Then MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile) Else MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        End Try
    End Sub
End Class
