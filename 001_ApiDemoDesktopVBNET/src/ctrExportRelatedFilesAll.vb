' Lets the user pick a local folder and export the related files of one record through the API
' into it. The folder button fills txtLocation. The execute handler checks the inputs and calls
' File/ExportRelatedFiles with the record id, object id and revision flag. It takes the file name
' from the Content-Disposition header and a subfolder path for the object id, then passes the
' response to Helpers.DownloadFiles.
Imports System.Net

Public Class ctrExportRelatedFilesAll
  Private ReadOnly Helpers As New Helpers

  Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
    Using fld As New FolderBrowserDialog
      Dim result As DialogResult = fld.ShowDialog()
      ' Cancelling or choosing an empty path keeps the previous location.
      If result = DialogResult.OK AndAlso Not String.IsNullOrWhiteSpace(fld.SelectedPath) Then
        txtLocation.Text = fld.SelectedPath
      End If
    End Using
  End Sub
  Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
    If Not String.IsNullOrWhiteSpace(txtLocation.Text) Then
      txtLocation.Text = txtLocation.Text.Trim()
      txtJSON.Text = "Loading..."
      btnExecute.Enabled = False
      Try
        Dim Token As String = Helpers.UToken
        If Not String.IsNullOrEmpty(Token) Then
          ' Blank numeric boxes fall back to 1, so the request always carries both ids.
          If String.IsNullOrWhiteSpace(numRecordId.Text) Then
            numRecordId.Value = 1
          End If
          If String.IsNullOrWhiteSpace(numObjectId.Text) Then
            numObjectId.Value = 1
          End If
          ' Any text other than exactly "true" or "false" is reset to "false", so
          ' Convert.ToBoolean below gets a value it can parse.
          If cmbGetAllRevisions.Text <> "false" AndAlso cmbGetAllRevisions.Text <> "true" Then
            cmbGetAllRevisions.Text = "false"
          End If
          Dim getAllRevisions As Boolean = Convert.ToBoolean(If(cmbGetAllRevisions.Text = "", "false", cmbGetAllRevisions.Text))
          Dim args = New With {.record_id = numRecordId.Value, .object_id = numObjectId.Value, .get_all_revisions = getAllRevisions}
          Dim result = Await Helpers.GetResponse(Of Object)(args, "File/ExportRelatedFiles?", "Get", False)
          ' Files are saved only for a 200 response with a body; any other outcome shows the
          ' status description instead.
          If result.Body IsNot Nothing And result.Result.StatusCode = HttpStatusCode.OK Then
            Dim fileName As String = Helpers.GetFileName("ExportRelatedFiles", result.Result.Headers("Content-Disposition"))
            If Not String.IsNullOrWhiteSpace(numRecordId.Text) Then
              ' Files go into a subfolder under the chosen location, looked up from the object id;
              ' an empty path skips the download without a message.
              Dim objectPath As String = Await Helpers.GetPathToDownload(CLng(numObjectId.Value))
              If Not String.IsNullOrEmpty(objectPath) Then
                Await Helpers.DownloadFiles(fileName, result, chkZipped.Checked, txtLocation.Text & "\\" & objectPath)
                If Not String.IsNullOrWhiteSpace(result.Result.StatusDescription) Then txtJSON.Text = result.Result.StatusDescription
              End If
            End If
          Else
            txtJSON.Text = ""
            MsgBox(result.Result.StatusDescription, MsgBoxStyle.Information, g_ApplicationTile)
          End If
        Else
            MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
        End If

      Catch ex As Exception
        txtJSON.Text = ""
        ' Shows the inner exception's full text when there is one, otherwise only the message.
        If ex.InnerException IsNot Nothing Then
          MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
        Else
          MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        End If
      End Try
      ' Because this runs after the Try/Catch, the button is enabled again after failures too.
      btnExecute.Enabled = True
    Else
      txtJSON.Text = ""
      MsgBox("Please select a download location.", MsgBoxStyle.Information, g_ApplicationTile)
    End If
  End Sub

End Class
