''' <summary>
''' A user control that sends the values in its inputs to the BOM/Records REST endpoint, shows the
''' reply as indented JSON and binds the deserialized records to the objects grid. Clicking a row
''' there binds element 12 of that row's item array to the properties grid. A mouse-down on a cell
''' in either grid stores the text returned by Helpers.GetCopyCellGrid in a shared field, and a
''' click on the context menu copies that text to the clipboard. While a request runs, the execute
''' button is disabled and both grids' layout is suspended, and the Finally block restores both.
''' </summary>
Public Class ctrRecords

#Region "DECLARATIONS"
    Private ReadOnly Helpers As New Helpers
    ''' <summary>
    ''' Declared without a type, so it is an Object; it holds the text from the last cell mouse-down
    ''' on either grid, and an empty value means there is nothing to copy.
    ''' </summary>
    Private m_strSelectedCell = ""
#End Region

#Region "METHODS"

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click
        Try

            grvProperties.Columns.Clear()
            grvProperties.SuspendLayout()

            ' When no row is selected the handler returns at once, and the Finally block still
            ' resumes the grid's layout.
            Dim selectedRows = grvObjects.SelectedRows
            Dim selectedRow As New DataGridViewRow
            If selectedRows.Count > 0 Then
                selectedRow = selectedRows(0)
            Else
                Return
            End If

            If grvObjects.RowCount > 0 Then
                If selectedRow IsNot Nothing Then
                    ' TryCast gives Nothing for a bound item that is not a DataRowView, so the
                    ' .Row access throws; the Catch then clears the properties grid and shows the
                    ' message.
                    Dim items As Object = TryCast(selectedRow.DataBoundItem, DataRowView).Row.ItemArray(12)
                    grvProperties.DataSource = items
                End If
            End If

        Catch ex As Exception
            grvProperties.Columns.Clear()
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            grvProperties.ResumeLayout()
        End Try
    End Sub
    Private Sub ctrRecords_Load(sender As Object, e As EventArgs) Handles Me.Load
        With cmbGetLatest.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With
        ' Index 0 preselects "True".
        cmbGetLatest.SelectedIndex = 0


        RemoveHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        ' The properties grid shares the objects grid's handler, so both grids write to the same
        ' copy field.
        RemoveHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
    End Sub
    Private Sub grvObjects_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grvObjects.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        txtJSON.Clear()

        grvObjects.Columns.Clear()
        grvProperties.Columns.Clear()

        btnExecute.Enabled = False

        grvObjects.SuspendLayout()
        grvProperties.SuspendLayout()

        ' An empty combo text becomes "False" so Boolean.Parse below has a value it can parse; any
        ' other text that is not True or False throws, and the outer Catch reports it.
        If String.IsNullOrEmpty(cmbGetLatest.Text) Then
            cmbGetLatest.Text = "False"
        End If

        Try

            'Check that minimum data is set
            If Not String.IsNullOrEmpty(Helpers.UToken) Then

                'Call REST API
                Dim Params = New With {.config_id = numConfigId.Value, .object_id = numObjectId.Value, .record_id = numRecordId.Value, .record_guid = txtRecordGuid.Text, .version_index = numVersionIndex.Value, .get_latest = Boolean.Parse(cmbGetLatest.Text), .level = numLevel.Value, .format_view_id = numViewConfigId.Value, .view_name = txtViewName.Text}

                ' While the request is awaited the UI stays responsive, and the button disabled
                ' above blocks a second click.
                Dim response = Await Helpers.GetResponse(Of Object)(Params, "BOM/Records?", "Get", False)

                'Request response
                If Not response.Body Is Nothing And response.Body <> "" Then

                    'Display JSON
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    ' The JSON is already shown, so if the body is not a list of records, only the
                    ' grid binding fails.
                    Try

                        'convert the JSON string into specific object list
                        Dim colData = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of BillOfMaterialResourcesModel))(response.Body)

                        'Bind data to the grid
                        If colData IsNot Nothing Then

                            'Convert object list into datatable for the grid 
                            Dim collectionDT As DataTable = Helpers.ConvertToDataTable(colData, "")

                            'Bind DataTable to Grid
                            grvObjects.DataSource = collectionDT

                        End If


                    Catch ex As Exception
                        ' The text from Helpers.GetErrorMessage(response) is shown instead of the
                        ' exception's message.
                        MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)

                    End Try
                Else
                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                End If

            Else
                ' Only the token is checked; the other inputs are sent as they are.
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)

        Finally
            ' This runs on every path, so the button is re-enabled even after an error.
            btnExecute.Enabled = True
            grvObjects.ResumeLayout()
            grvProperties.ResumeLayout()

        End Try

    End Sub


#End Region


End Class
