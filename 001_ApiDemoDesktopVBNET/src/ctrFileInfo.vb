''' <summary>
''' A user control that looks up file information for an object ID and record ID pair. It shows the
''' raw response as indented JSON, and fills the grid with one row when a file name comes back. A
''' mouse press on a grid cell stores the text returned by Helpers.GetCopyCellGrid, and clicking the
''' context menu copies that text to the clipboard.
''' </summary>
Public Class ctrFileInfo
    Dim Helpers As New Helpers
    Dim m_strSelectedCell = ""

    Private Sub ctrFileInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handler before adding it keeps it attached only once, even if Load runs
        ' again.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clearing the old output first means an error or a missing file name leaves nothing from
        ' the last lookup on screen.
        txtJSON.Text = ""
        grdResult.Columns.Clear()

        Try
            Dim l_strToken = Helpers.UToken

            If Not String.IsNullOrEmpty(l_strToken) Then
                Dim ObjectParameters = New With {.object_id = numObjectId.Value, .record_id = numRecordId.Value}
                Dim Resp = Await Helpers.GetResponse(Of Object)(ObjectParameters, "PropertyCard/FileInfo?", "", False)

                If Not Resp.Body Is Nothing Then
                    ' JToken.Parse throws on a body that is not JSON, which sends control to the
                    ' Catch below.
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(Resp.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    Dim objResult As FileInfoModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FileInfoModel)(Resp.Body)

                    ' A blank file_name leaves the grid empty while the JSON text is still shown.
                    If Not String.IsNullOrWhiteSpace(objResult.file_name) Then
                        Dim l_collData As New List(Of FileInfoModel)

                        ' The single result is wrapped in a list because ConvertToDataTable builds
                        ' its table from a list.
                        l_collData.Add(objResult)
                        grdResult.DataSource = Helpers.ConvertToDataTable(l_collData, "RecordInfo")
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
