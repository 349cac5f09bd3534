' Lets the user pick a download folder and fetch template-generated files for the entered record
' ids, object id and template id. The execute handler checks the folder and token, then disables
' its button while the awaited request runs. On an OK response it names the file from the
' Content-Disposition header, asks for a subfolder for the object id, and passes the response to
' the download helper. Non-OK responses and exceptions are reported in message boxes.
Imports System.Net

Public Class ctrExportFilesWithTemplate
    Private ReadOnly Helpers As New Helpers

    ''' <summary>
    ''' Only a confirmed, non-blank selection replaces the location, so cancelling keeps the current
    ''' text.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Using dialog As FolderBrowserDialog = New FolderBrowserDialog()
            Dim result As DialogResult = dialog.ShowDialog()

            If result = DialogResult.OK AndAlso Not String.IsNullOrWhiteSpace(dialog.SelectedPath) Then
                txtLocation.Text = dialog.SelectedPath
            End If
        End Using
    End Sub
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Dim response As AsyncMethods.WebRequest.Response
        Dim fileName As String
        Dim fileContent As String

        If Not String.IsNullOrWhiteSpace(txtLocation.Text) Then
            ' The trimmed location is written back so it has no surrounding spaces when the
            ' download path is built from it.
            txtLocation.Text = txtLocation.Text.Trim

            txtJSON.Text = "Loading..."
            ' Every path through the Try, including a caught exception, reaches the re-enable
            ' after it, except the missing-token branch, which re-enables on its own.
            btnExecute.Enabled = False

            Try
                Dim Token As String = Helpers.UToken

                If Not String.IsNullOrEmpty(Token) Then
                    Dim json = New With {
                        .record_id = txtRecordIds.Text, 'one or more comma separated
                        .object_id = numObjectId.Value,
                        .template_id = numTemplateId.Value
                    }

                    ' record_id is sent as the raw text, so several comma separated ids go in one
                    ' request.
                    response = Await Helpers.GetResponse(Of Object)(json, "File/TemplateFiles?", "Get", False)

                    If response.Body IsNot Nothing And response.Result.StatusCode = HttpStatusCode.OK Then
                        fileName = Helpers.GetFileName("RelatedFiles", response.Result.Headers.Item("Content-Disposition"))

                        If Not String.IsNullOrWhiteSpace(txtRecordIds.Text) Then
                            ' Files are downloaded only when record ids are given and the helper
                            ' returns a non-empty subfolder name; otherwise the status box keeps
                            ' showing "Loading...".
                            fileContent = Await Helpers.GetPathToDownload(Convert.ToInt64(numObjectId.Value))

                            If Not String.IsNullOrEmpty(fileContent) Then
                                Await Helpers.DownloadFiles(fileName, response, chkZipped.Checked, txtLocation.Text + "\\" + fileContent)

                                If Not String.IsNullOrWhiteSpace(response.Result.StatusDescription) Then txtJSON.Text = response.Result.StatusDescription
                            End If
                        End If
                    Else
                        ' Clears the "Loading..." placeholder before the status message is shown.
                        txtJSON.Text = ""

                        MsgBox(response.Result.StatusDescription, MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
                    ' Needed here because Exit Sub skips the re-enable after the Try block.
                    btnExecute.Enabled = True
                    Exit Sub
                End If
            Catch ex As Exception
                txtJSON.Text = ""
                ' An inner exception is shown when present; otherwise the exception's own message.
                If ex.InnerException IsNot Nothing Then
                    MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
                End If
            End Try

            btnExecute.Enabled = True
        Else
            txtJSON.Text = ""

            MsgBox("Please select a download location.", MsgBoxStyle.Information, g_ApplicationTile)
        End If
    End Sub
End Class
