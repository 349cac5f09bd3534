' A WinForms user control that fetches a record's primary file from an API and saves it under a
' folder the user picks. The folder button fills txtLocation, the object id box accepts only
' digits, and the execute handler does the work. It checks the folder and token, sends a GET to
' "File/PrimaryFile?" with the record ids, object id and version, and reads the file name from the
' Content-Disposition header. It then asks for a subfolder name by object id and saves the
' response there, zipped if the checkbox is set.
Imports System.Net
Imports System.Windows.Forms

Public Class ctrPrimaryFile

#Region "Locals"
    ''' <summary>
    ''' The one Helpers instance gives the handler its token, request, file-name, path and download
    ''' calls.
    ''' </summary>
    ReadOnly Helpers As New Helpers
#End Region

#Region "Events"

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Using dlg As FolderBrowserDialog = New FolderBrowserDialog()
            Dim res As DialogResult = dlg.ShowDialog()
            If res = DialogResult.OK Then
                ' A blank selection leaves the earlier location in place.
                If (Not String.IsNullOrWhiteSpace(dlg.SelectedPath)) Then
                    txtLocation.Text = dlg.SelectedPath
                End If
            End If
        End Using
    End Sub

    Private Sub numObjectId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles numObjectId.KeyPress
        ' Only the characters '0' through '9' and Backspace reach the control; every other key
        ' press is discarded.
        If (Convert.ToInt32(e.KeyChar) < 48 Or Convert.ToInt32(e.KeyChar) > 57) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        If Not String.IsNullOrWhiteSpace(txtLocation.Text) Then
            txtLocation.Text = txtLocation.Text.Trim()
            txtJSON.Text = "Loading..."
            ' Disabled while awaiting so a second click can't start a parallel request; every path
            ' that gets past the token check ends at the re-enable below.
            btnExecute.Enabled = False
            Try
                Dim token = Helpers.UToken
                If String.IsNullOrEmpty(token) Then
                    MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
                    btnExecute.Enabled = True
                    Return
                End If

                Dim versionNumber = 0
                If (Not String.IsNullOrWhiteSpace(numVersion.Text)) Then
                    ' Decimal.ToInt32 truncates toward zero, so 2.7 becomes 2; a blank box sends
                    ' version 0.
                    versionNumber = Decimal.ToInt32(numVersion.Value)
                End If

                Dim parameters = New With {.record_id = txtRecordIds.Text, .object_id = numObjectId.Value, .file_version = versionNumber}
                Dim response = Await Helpers.GetResponse(Of Object)(parameters, "File/PrimaryFile?", "Get", False)
                ' The response is saved only when a body exists and the status is 200.
                If (response.Body IsNot Nothing) And (response.Result.StatusCode = HttpStatusCode.OK) Then
                    Dim fileName = Helpers.GetFileName("PrimaryFiles", response.Result.Headers("Content-Disposition"))

                    ' With blank record ids nothing is saved and the output box keeps
                    ' "Loading...".
                    If (Not String.IsNullOrWhiteSpace(txtRecordIds.Text)) Then
                        ' An empty or null subfolder name skips the download silently.
                        Dim version As String = Await Helpers.GetPathToDownload(CLng(numObjectId.Value))
                        If (Not String.IsNullOrEmpty(version)) Then
                            Await Helpers.DownloadFiles(fileName, response, chkZipped.Checked, txtLocation.Text & "\\" & version)

                            If (Not String.IsNullOrWhiteSpace(response.Result.StatusDescription)) Then
                                txtJSON.Text = response.Result.StatusDescription
                            End If
                        End If
                    End If


                Else
                    ' Any other response clears the output and shows the server's status
                    ' description.
                    txtJSON.Text = ""
                    MsgBox(response.Result.StatusDescription, MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Catch ex As Exception
                ' The inner exception is shown when there is one, otherwise the exception itself;
                ' the button is re-enabled either way.
                If ex.InnerException IsNot Nothing Then
                    MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
                Else
                    txtJSON.Text = ""
                    MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
                End If
            End Try
            btnExecute.Enabled = True
        Else
            txtJSON.Text = ""
            MsgBox("Please select a download location.", MsgBoxStyle.Information, g_ApplicationTile)
        End If
    End Sub
#End Region
End Class
