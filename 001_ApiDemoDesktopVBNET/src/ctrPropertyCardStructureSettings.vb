' Requests a record's group and field settings from the PropertyCard/GroupsAndFieldsSettings
' endpoint, shows the reply as indented JSON and binds the deserialized list to the objects grid.
' Clicking a row there fills the properties grid from that row's nineteenth field, so Execute must
' run first. Both grids share one mouse-down handler that stores a cell's copy text in a field,
' which the context menu then puts on the clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrPropertyCardStructureSettings
    Private Helpers As New Helpers
    ''' <summary>
    ''' Starts empty, so the context menu copies nothing until a grid cell has been captured.
    ''' </summary>
    Dim m_strSelectedCell As Object = ""

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click
        ' Old rows and columns are cleared first so an empty selection leaves the properties grid
        ' blank.
        If grvProperties.DataSource IsNot Nothing Then
            grvProperties.DataSource.Clear()
        End If
        grvProperties.Columns.Clear()
        If grvObjects.SelectedRows.Count > 0 Then
            Dim row As DataGridViewRow = grvObjects.SelectedRows(0)
            If row IsNot Nothing Then
                ' Assumes the objects grid is bound to a DataTable, so DataBoundItem exposes a
                ' Row; index 18 is that row's nineteenth field.
                Dim arrPropertyCardId As Object = row.DataBoundItem.Row.ItemArray(18)
                If arrPropertyCardId IsNot Nothing Then
                    grvProperties.DataSource = Helpers.ConvertToDataTable(arrPropertyCardId, "")
                End If
            End If
        End If
    End Sub

    Private Sub grvObjects_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grvObjects.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ctrGroupsAndFieldsSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps a repeated Load from subscribing twice, and the properties
        ' grid reuses the same handler so either grid feeds the copy field.
        RemoveHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        RemoveHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""
        grvObjects.Columns.Clear()
        grvProperties.Columns.Clear()

        Try
            Dim strUToken As String = Helpers.UToken
            ' With an empty token nothing is requested and a message asks for one.
            If Not String.IsNullOrEmpty(strUToken) Then
                Dim Parameters = New With {.objectId = numObjectId.Value,
                                           .recordGuid = txtRecordGuid.Text,
                                           .fieldGroupId = numFieldGroupId.Value}
                ' Without a RecordGuid no request is made.
                If txtRecordGuid.Text IsNot Nothing AndAlso txtRecordGuid.Text <> "" Then
                    Dim resp = Await Helpers.GetResponse(Of Object)(Parameters, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                    If resp.Body IsNot Nothing AndAlso resp.Body <> "" Then
                        Me.txtJSON.Text = JToken.Parse(resp.Body).ToString(Formatting.Indented)

                        ' The same body is parsed a second time into typed items; a null or empty
                        ' list leaves the objects grid unbound.
                        Dim lstObjects As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(resp.Body)

                        If lstObjects IsNot Nothing Then
                            If lstObjects.Any Then
                                grvObjects.DataSource = Helpers.ConvertToDataTable(lstObjects, "")
                            End If
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("RecordGuid is required", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Failures in the request, parsing or deserialization end here as a warning instead of
            ' escaping the Async Sub.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
