' Lets the user pick a local folder, then exports chosen related files from the API into it.
' Executing needs a non-blank location and a token, and sends the record id, object id and file id
' text to the ExportRelatedFilesByIds endpoint. On an OK response with a body, it reads the file
' name from the Content-Disposition header and gets a subfolder path for the object id from
' Helpers. The response is then passed to Helpers.DownloadFiles, zipped if the checkbox is ticked.
Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Net
Public Class ctrExportRelatedFilesSpecific

    ReadOnly Helpers As New Helpers

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Using s = New FolderBrowserDialog()

            Dim r As DialogResult = s.ShowDialog()
            ' Cancelling or choosing a blank path keeps the previous location.
            If r = DialogResult.OK AndAlso Not String.IsNullOrWhiteSpace(s.SelectedPath) Then
                txtLocation.Text = s.SelectedPath
            End If
        End Using
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        If String.IsNullOrWhiteSpace(txtLocation.Text) = False Then
            txtLocation.Text = txtLocation.Text.Trim()
            txtJSON.Text = "Loading..."
            btnExecute.Enabled = False
            Try
                Dim token As String = Helpers.UToken
                If Not String.IsNullOrEmpty(token) Then
                    ' An emptied numeric box falls back to id 1 before its Value goes into the
                    ' request.
                    If String.IsNullOrWhiteSpace(numRecordId.Text) Then numRecordId.Value = 1
                    If String.IsNullOrWhiteSpace(numObjectId.Text) Then numObjectId.Value = 1
                    Dim p = New With {
                        Key .record_id = numRecordId.Value,
                        Key .object_id = numObjectId.Value,
                        Key .file_ids = txtFileIds.Text
                    }
                    Dim o As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(p, "File/ExportRelatedFilesByIds?", "Get", False)
                    If o.Body IsNot Nothing And o.Result.StatusCode = HttpStatusCode.OK Then
                        Dim name As String = Helpers.GetFileName("ExportRelatedFilesByIds", o.Result.Headers.Item("Content-Disposition"))
                        ' The request is sent even with no file ids, but nothing is downloaded
                        ' unless some were entered.
                        If Not String.IsNullOrWhiteSpace(txtFileIds.Text) Then
                            Dim folderpath As String = Await Helpers.GetPathToDownload(CLng(numObjectId.Value))
                            ' An empty path skips the download and leaves "Loading..." in the
                            ' output box.
                            If Not String.IsNullOrEmpty(folderpath) Then
                                Await Helpers.DownloadFiles(name, o, chkZipped.Checked, txtLocation.Text + "\\" + folderpath)
                                If String.IsNullOrWhiteSpace(o.Result.StatusDescription) = False Then
                                    txtJSON.Text = o.Result.StatusDescription
                                End If
                            End If
                        End If
                    Else
                        ' A non-OK status or a missing body clears the output and shows the status
                        ' description instead.
                        txtJSON.Text = ""
                        MsgBox(o.Result.StatusDescription, MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Catch ex As Exception
                txtJSON.Text = ""
                ' The full inner exception text is shown when there is one, otherwise only the
                ' outer message.
                If ex.InnerException IsNot Nothing Then
                    MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
                End If
            End Try
            ' This also runs after the catch, so the button comes back on when the request fails.
            btnExecute.Enabled = True
        Else
            txtJSON.Text = ""
            MsgBox("Please select a download location.", MsgBoxStyle.Information, g_ApplicationTile)
        End If
    End Sub
End Class
