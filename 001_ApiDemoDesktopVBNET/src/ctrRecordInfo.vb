' A user control that asks the service for one record's details by object id and record id. It
' shows the raw response as indented JSON, and fills the grid with a single row when the response
' has a part number. A mouse-down on a grid cell stores that cell's text through a helper, and
' clicking the context menu copies the stored text to the clipboard. Errors from the request or
' parsing appear in a message box.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrRecordInfo

    Private Helpers As New Helpers
    Private m_strSelectedCell = ""

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Removing the handler before adding it keeps the handler subscribed only once if Load
        ' runs again.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)

        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)

    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        If Not String.IsNullOrEmpty(m_strSelectedCell) Then

            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)

        End If

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        txtJSON.Text = ""
        ' Clearing the output first stops a stale result from staying visible when this request
        ' fails or has no part number.
        grdResult.Columns.Clear()

        Try

            Dim strUToken As String = Helpers.UToken

            ' With no token the click shows a message and sends no request.
            If Not String.IsNullOrEmpty(strUToken) Then

                Dim oParams = New With {.object_id = numObjectId.Value, .record_id = numRecordId.Value}

                Dim oResponse As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(oParams, "PropertyCard/RecordInfo?", "", False)

                If oResponse.Body IsNot Nothing Then

                    ' Invalid JSON throws here and is reported by the Catch below.
                    txtJSON.Text = JToken.Parse(oResponse.Body).ToString(Formatting.Indented)

                    Dim oInfo As RecordInfoModel = JsonConvert.DeserializeObject(Of RecordInfoModel)(oResponse.Body)

                    ' A body without a part number still shows its JSON but leaves the grid empty.
                    If Not String.IsNullOrWhiteSpace(oInfo.part_number) Then

                        ' The single object is wrapped in a list so the helper can turn it into a
                        ' one-row table.
                        Dim oList As New List(Of RecordInfoModel)

                        oList.Add(oInfo)

                        grdResult.DataSource = Helpers.ConvertToDataTable(oList, "RecordInfo")

                    End If

                Else

                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If

            Else

                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch oEx As Exception

            MessageBox.Show(oEx.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

End Class
