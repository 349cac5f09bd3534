' A user control that fetches bill-of-materials records from the API, lists them in grvObjects
' with the raw JSON in txtJSON, and posts property edits back. btnExecute_Click fills grvObjects
' from BOM/Records. Clicking an object row binds grvProperties to that row's nested property list.
' btnSave_Click sends the rows of grvProperties, together with the selected object's
' config_instance_id, to BOM/SaveBomChanges. Load wires one CellMouseDown handler to both grids,
' and it records the clicked cell's text so the context menu can copy it.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrBomSave

    ''' <summary>
    ''' Shared instance that supplies the token, sends the requests, converts results to tables and
    ''' builds error text for both buttons.
    ''' </summary>
    Private ReadOnly Helpers As New Helpers

    ''' <summary>
    ''' Text captured by the last CellMouseDown on either grid and copied by
    ''' ContextMenuStrip1_Click. An empty value means there is nothing to copy.
    ''' </summary>
    Dim m_strSelectedCell As String = ""

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click

        Try
            ' Columns are cleared first so columns from the previously shown record do not linger.
            ' The catch block clears them again if binding fails.
            grvProperties.Columns.Clear()
            grvProperties.SuspendLayout()

            Dim drSelectedRows As DataGridViewSelectedRowCollection = grvObjects.SelectedRows
            Dim drSelectedRow As New DataGridViewRow
            If drSelectedRows.Count > 0 Then
                drSelectedRow = drSelectedRows(0)
            Else
                ' Exiting inside Try still runs Finally, so ResumeLayout always pairs with the
                ' SuspendLayout above.
                Exit Sub
            End If

            If grvObjects.RowCount > 0 Then

                If drSelectedRow IsNot Nothing Then
                    'Retrieve selected objectID information and subsequently all assosiated properties
                    Dim objProperties = TryCast(drSelectedRow.DataBoundItem, DataRowView).Row.ItemArray(12)
                    ' The nested property collection is read by position 12 of the bound DataRow,
                    ' so it depends on the column order produced by ConvertToDataTable. If
                    ' DataBoundItem is not a DataRowView, TryCast yields Nothing, the .Row access
                    ' throws, and the catch below reports it.
                    grvProperties.DataSource = objProperties

                End If

            End If

        Catch ex As Exception
            grvProperties.Columns.Clear()
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            grvProperties.ResumeLayout()
        End Try

    End Sub

    Private Sub grvObjects_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        ' This method has no Handles clause. It is attached to both grids in ctrBomSave_Load.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText rejects null or empty text, so the copy is skipped when no cell text
        ' was captured.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If

    End Sub


    Private Sub ctrBomSave_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim online As Boolean = True

        Dim lstGetLatest As ComboBox.ObjectCollection = Me.cmbGetLatest.Items
        ' The list is cleared before adding so that a repeated Load does not duplicate entries.
        ' Index 0 makes "True" the default.
        lstGetLatest.Clear()
        lstGetLatest.Add("True")
        lstGetLatest.Add("False")
        Me.cmbGetLatest.SelectedIndex = 0

        ' Removing the handler before adding it keeps it from being attached twice if Load runs
        ' again.
        RemoveHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        RemoveHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Clear()
        grvObjects.Columns.Clear()
        grvProperties.Columns.Clear()
        ' The button stays disabled while the request is awaited, which prevents overlapping
        ' requests. Finally re-enables it on every path.
        btnExecute.Enabled = False
        grvObjects.SuspendLayout()
        grvProperties.SuspendLayout()

        ' An empty combo defaults to "False" so Boolean.Parse succeeds. Any other non-boolean text
        ' throws FormatException, which the outer catch reports.
        If String.IsNullOrEmpty(cmbGetLatest.Text) Then
            cmbGetLatest.Text = "False"
        End If

        Try
            Dim token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(token) Then
                ' The property names of this anonymous object become the request field names.
                Dim oFields = New With {
                    Key .config_id = numConfigId.Value,
                          .object_id = numObjectId.Value,
                          .record_id = numRecordId.Value,
                          .version_index = numVersionIndex.Value,
                          .get_latest = Boolean.Parse(cmbGetLatest.Text),
                          .level = numLevel.Value,
                          .format_view_id = numViewConfigId.Value,
                          .view_name = txtViewName.Text
                     }
                Dim response = Await Helpers.GetResponse(Of Object)(oFields, "BOM/Records?", "Get", False)
                ' IsNullOrWhiteSpace already covers the empty case. Any blank body falls through
                ' to the error message built from the response.
                If Not String.IsNullOrEmpty(response.Body) AndAlso Not String.IsNullOrWhiteSpace(response.Body) Then
                    'json body
                    Try
                        ' Parsing happens before deserializing. A non-JSON body throws here, and
                        ' the inner catch then shows the response-derived error instead.
                        txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)
                        'EXTRACT JSON DATA
                        Dim root As List(Of BillOfMaterialResourcesModel) =
                            JsonConvert.DeserializeObject(Of List(Of BillOfMaterialResourcesModel))(response.Body)
                        If root IsNot Nothing Then
                            grvObjects.DataSource = Helpers.ConvertToDataTable(root, "")
                        End If
                    Catch ex As Exception
                        MessageBox.Show(Helpers.GetErrorMessage(response), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                Else
                    MessageBox.Show(Helpers.GetErrorMessage(response), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' Alert User
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            btnExecute.Enabled = True
            grvObjects.ResumeLayout()
            grvProperties.ResumeLayout()
        End Try
    End Sub


    Private Async Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(token) Then
                Dim properties As List(Of BatchEditData) = New List(Of BatchEditData)
                Dim objData As List(Of BatchEditObjectsData) = New List(Of BatchEditObjectsData)
                ' Builds one BatchEditObjectsData per property row, including unsaved grid edits.
                ' Missing numeric or flag cells convert to 0 or False, but a missing system_name
                ' throws and is reported by the outer catch.
                For Each row As DataGridViewRow In grvProperties.Rows
                    Dim strValue As String = ""
                    If row.Cells("value").Value IsNot Nothing Then
                        strValue = row.Cells("value").Value.ToString()
                    End If
                    objData.Add(New BatchEditObjectsData() With {
                               .Id = Convert.ToInt64(row.Cells("Id").Value),
                               .Name = row.Cells("system_name").Value.ToString(),
                               .Value = strValue,
                           .TypeId = Convert.ToInt32(row.Cells("TypeId").Value),
                           .AllowMultipleItems = Convert.ToBoolean(row.Cells("AllowMultipleItems").Value),
                           .IsReference = Convert.ToBoolean(row.Cells("IsReference").Value),
                           .IsMapped = Convert.ToBoolean(row.Cells("IsMapped").Value),
                           .Required = Convert.ToBoolean(row.Cells("Required").Value)
                                    })
                Next

                ' The save needs the selected object's config_instance_id. With no selection the
                ' method exits without sending anything.
                Dim drSelectedRows As DataGridViewSelectedRowCollection = grvObjects.SelectedRows
                Dim drSelectedRow As New DataGridViewRow
                If drSelectedRows.Count > 0 Then
                    drSelectedRow = drSelectedRows(0)
                Else
                    Exit Sub
                End If

                Dim strId As Object = drSelectedRow.Cells("config_instance_id").Value
                ' All property edits travel inside a single BatchEditData entry named
                ' "configInstanceId".
                properties.Add(New BatchEditData() With {
                               .Name = "configInstanceId",
                               .Value = strId.ToString(),
                               .CustomProperties = objData
                               })

                ' Here version_index is taken from the control's Text, a string, whereas
                ' btnExecute_Click sends its numeric Value.
                Dim onfields = New With {
                    Key .config_id = numConfigId.Value,
                         .object_id = numObjectId.Value,
                         .record_id = numRecordId.Value,
                         .version_index = numVersionIndex.Text,
                         .list_items = properties,
                         .view_name = txtViewName.Text
                    }
                ' For this call the reply is read from ResultInsert, an HttpResponseMessage,
                ' rather than from Body.
                Dim response = Await Helpers.GetResponse(Of Object)(onfields, "BOM/SaveBomChanges", "", True)
                If response.ResultInsert IsNot Nothing Then
                    Dim content As HttpContent = response.ResultInsert.Content
                    Dim res As String = Await content.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(res) Then
                        'json body
                        txtJSON.Text = JToken.Parse(res).ToString(Formatting.Indented)
                        Dim resMessage As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(res)
                        If resMessage IsNot Nothing Then
                            ' Success selects the icon, Information for true and Error for false.
                            MessageBox.Show(resMessage.Message, g_ApplicationTile, MessageBoxButtons.OK, If(resMessage.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If


                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' Alert User
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Catches failures from row conversion, the request and JSON parsing alike, and shows
            ' the exception message.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub
End Class
