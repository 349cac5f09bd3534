' Queries the File/FileVersion endpoint for the object and record ids chosen in the numeric boxes,
' then shows the reply as indented JSON and binds the parsed version list to the grid. A
' mouse-down on a grid cell stores the value returned by Helpers.GetCopyCellGrid, and clicking the
' context menu copies that stored value to the clipboard.
Imports Newtonsoft.Json

Public Class ctrFileVersion
    Private ReadOnly Helpers As New Helpers

#Region "Variables"
    ''' <summary>
    ''' Set on each grid mouse-down and read by the context menu click; an empty value means nothing
    ''' is copied.
    ''' </summary>
    Private m_strSelectedCell As Object = ""
    Private Sub ctrFileVersion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Removing before adding keeps a single subscription if Load runs more than once.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As System.Object, e As System.EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
    End Sub

#End Region
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clearing first leaves no stale output from an earlier request if this one fails.
        txtJSON.Clear()
        grdResult.Columns.Clear()

        Try
            Dim strToken As String
            Dim response As AsyncMethods.WebRequest.Response
            Dim objVersion As List(Of VersionsData)

            strToken = Helpers.UToken
            If String.IsNullOrEmpty(strToken) Then
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim objParameters = New With {.object_id = numObjectId.Value, .record_id = numRecordId.Value}

                response = Await Helpers.GetResponse(Of Object)(objParameters, "File/FileVersion?", "", False)

                ' A missing body is treated as a failure, and the error text comes from the
                ' response.
                If response.Body IsNot Nothing Then
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    objVersion = JsonConvert.DeserializeObject(Of List(Of VersionsData))(response.Body)

                    ' The grid stays empty when the list has no entries, because its columns were
                    ' cleared above.
                    If objVersion.Any Then grdResult.DataSource = Helpers.ConvertToDataTable(objVersion, "")
                Else
                    MessageBox.Show(Helpers.GetErrorMessage(response), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ' Parse, deserialization and request exceptions all end here as a warning.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


End Class
