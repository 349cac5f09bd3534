' Uploads a chosen local file to the "File/AddRelatedFileToFolder" API resource, along with the
' object, record and file-structure ids taken from numeric inputs. Browsing only fills the path
' text box, and executing reads whatever path that box holds, so a path must be chosen or typed
' first. The server reply is parsed as ResponseMessageModel, and its message is shown with an icon
' chosen by Success.
Imports AsyncMethods
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrAddRelatedFiles
    ''' <summary>
    ''' The same Helpers instance supplies the token and sends the request for every click.
    ''' </summary>
    Dim Helpers As New Helpers
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        Dim dialog As New OpenFileDialog With {
            .InitialDirectory = "C:\",
            .Title = "Browse Text Files",
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True,
            .ReadOnlyChecked = True,
            .ShowReadOnly = True
        }

        If dialog.ShowDialog() = DialogResult.OK Then
            textBox1.Text = dialog.FileName
        End If
    End Sub

    Private Async Sub btnExecute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExecute.Click
        Try
            Dim Token As String = Helpers.UToken

            ' A null or empty token stops here, before any file is read or request is sent.
            If String.IsNullOrEmpty(Token) = False Then

                Dim ApiPath As String = textBox1.Text
                ' Reads the whole file into memory. A blank or missing path throws here and ends
                ' in the Catch below as a warning box.
                Dim SimpleFile = IO.File.ReadAllBytes(ApiPath)

                '#Model
                Dim model = New With {.object_id = numObjectId.Value, .file = SimpleFile, .file_name = IO.Path.GetFileName(ApiPath), .record_id = numRecordId.Value, .file_structure_id = CInt(numFileStructureId.Value)}

                '#Resource Path
                Dim rsp As WebRequest.Response = Await Helpers.GetResponse(Of Object)(model, "File/AddRelatedFileToFolder", "", True)

                ' A null ResultInsert and an empty body both lead to the same generic message.
                If Not rsp.ResultInsert Is Nothing Then

                    Dim sys As HttpContent = rsp.ResultInsert.Content
                    Dim displayResult = Await sys.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(displayResult) Then

                        Dim result = JsonConvert.DeserializeObject(Of ResponseMessageModel)(displayResult)

                        ' A body that deserializes to Nothing shows no message at all.
                        If Not result Is Nothing Then
                            MessageBox.Show(result.Message, g_ApplicationTile, MessageBoxButtons.OK, If(result.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If

                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


End Class
