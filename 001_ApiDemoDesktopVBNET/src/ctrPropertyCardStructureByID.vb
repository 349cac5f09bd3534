''' <summary>
''' Queries the PropertyCard/GroupsAndFieldsById endpoint with four numeric inputs, shows the reply
''' as indented JSON and binds the deserialized list to grvObjects. Clicking an object row binds
''' that row's nested data to grvProperties, so Execute must run before any details appear. Both
''' grids share one mouse-down handler that stores a cell's text in m_strSelectedCell, which the
''' context menu then copies to the clipboard.
''' </summary>
Public Class ctrPropertyCardStructureByID
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Text captured by the last grid mouse-down; empty means there is nothing to copy.
    ''' </summary>
    Private m_strSelectedCell = ""

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click
        ' Clear the old details first, so a row with no nested data leaves the grid empty.
        If Not grvProperties.DataSource Is Nothing Then Call grvProperties.DataSource.Clear()
        grvProperties.Columns.Clear()
        If grvObjects.SelectedRows.Count > 0 Then
            Dim _Row As DataGridViewRow
            _Row = grvObjects.SelectedRows(0)
            If Not _Row Is Nothing Then
                ' Column index 18 of the bound DataRow holds the nested collection for this row.
                Dim Responses = _Row.DataBoundItem.Row.ItemArray(18)
                If Not Responses Is Nothing Then
                    grvProperties.DataSource = Helpers.ConvertToDataTable(Responses, "")
                End If
            End If
        End If

    End Sub

    Private Sub grvObjects_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grvObjects.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ctrGroupsAndFieldsById_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps each grid at a single subscription, even if Load runs
        ' again.
        RemoveHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        RemoveHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown


    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        ' Clipboard.SetText rejects null or empty text.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Call System.Windows.Forms.Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If

    End Sub
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        txtJSON.Text = ""
        grvObjects.Columns.Clear()
        grvProperties.Columns.Clear()

        Try


            Dim Token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then

                ' The Key fields carry the current numeric control values as object_id, record_id,
                ' field_group_id and tab_id.
                Dim Parameters = New With {Key .object_id = numObjectId.Value, Key .record_id = numRecordId.Value, Key .field_group_id = numFieldGroupId.Value, Key .tab_id = numTabId.Value}
                Dim strResponse = Await Helpers.GetResponse(Of Object)(Parameters, "PropertyCard/GroupsAndFieldsById?", "", False)
                Dim GroupsAndFieldsResources As List(Of GroupsAndFieldsResourceModel)
                ' An empty body is treated as a failed call.
                If Not strResponse.Body Is Nothing AndAlso strResponse.Body <> "" Then
                    ' Invalid JSON throws here and is reported by the Catch.
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(strResponse.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    GroupsAndFieldsResources = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(strResponse.Body)
                    If Not GroupsAndFieldsResources Is Nothing Then
                        ' An empty list leaves grvObjects without columns, since they were cleared
                        ' above.
                        If GroupsAndFieldsResources.Any Then
                            grvObjects.DataSource = Helpers.ConvertToDataTable(GroupsAndFieldsResources, "")
                        End If
                    End If
                Else
                    Call MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                Call MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If
        Catch ex As Exception
            ' Network, parse and deserialize failures all end here as a warning.
            Call MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub


End Class
