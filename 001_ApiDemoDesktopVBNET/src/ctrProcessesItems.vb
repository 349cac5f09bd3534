' Queries the Processes/GetAffectedItemsInProcess endpoint for an object and record id and shows
' the result in two linked grids. Execute sends the request through the shared Helpers instance,
' writes the indented JSON to a text box and binds one row per returned entry to grvProcessItems.
' Clicking a row then fills grvProperties with the fields of that entry's first affected record.
' Both grids share one mouse-down handler that stores the pressed cell's text, which the context
' menu copies to the clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrProcessesItems
    ''' <summary>
    ''' One instance serves every call in this control: the token, the request, the error text and
    ''' the loading indicator all go through it.
    ''' </summary>
    Dim Helpers As New Helpers()


    ''' <summary>
    ''' Text of the last pressed cell in either grid; header presses and cells without a value keep
    ''' the previous text, and an empty string means the menu copies nothing.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Private Sub grvProcessItems_Click(sender As Object, e As EventArgs) Handles grvProcessItems.Click

        Try
            Dim objSelectedRows As DataGridViewSelectedRowCollection = grvProcessItems.SelectedRows
            Dim objcurrentRow As New DataGridViewRow

            ' Count is used as a Boolean, so any nonzero count is true; with no selected row the
            ' handler leaves before the properties grid is cleared.
            If objSelectedRows.Count Then

                objcurrentRow = objSelectedRows(0)

            Else
                Exit Sub
            End If

            ' Old columns go first, so a row without records or a failure leaves the properties
            ' grid empty instead of showing the previous selection.
            grvProperties.Columns.Clear()
            grvProperties.SuspendLayout()
            If grvProcessItems.RowCount > 0 Then

                If objcurrentRow IsNot Nothing Then

                    ' Rows are bound to the AffectedItemsDataModel objects built in
                    ' btnExecute_Click, so DataBoundItem returns that entry with its
                    ' affected_items list.
                    Dim objRecords = TryCast(objcurrentRow.DataBoundItem, AffectedItemsDataModel)

                    If objRecords IsNot Nothing Then
                        Dim lstRecords As List(Of RecordDataModel) = objRecords.affected_items

                        If lstRecords.Any() _
                    Then

                            ' Only the first affected record is shown: an entry with three
                            ' affected items lists the record_fields of the first and ignores the
                            ' other two.
                            Dim currentRecord = lstRecords.FirstOrDefault()


                            grvProperties.Columns.Add(New DataGridViewTextBoxColumn() With {
                                                    .HeaderText = "system_name", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
                            grvProperties.Columns.Add(New DataGridViewTextBoxColumn() With {
                                                    .HeaderText = "system_description", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
                            ' The nested rich text column draws RTF values as their plain text
                            ' instead of raw markup.
                            grvProperties.Columns.Add(New DataGridViewRichTextBoxColumn() With {
                                                    .HeaderText = "value", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})

                            For Each Record In currentRecord.record_fields

                                grvProperties.Rows.Add(New Object() {Record.system_name,
                                                                     Record.system_description,
                                                                     Record.value
                                                   })
                            Next

                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            grvProperties.Columns.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, modGeneral.g_ApplicationTile)
        Finally
            ' Finally always runs, so layout is resumed whether the rebuild ends normally, early
            ' or with an error.
            grvProperties.ResumeLayout()
        End Try
    End Sub

    Private Sub ctrObjectRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The choices feed the show_all flag in btnExecute_Click, starting on True.
        With cmbShowAll.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With
        cmbShowAll.SelectedIndex = 0

        ' Removing before adding keeps a single subscription if Load runs more than once, so one
        ' press does not run the handler twice.
        RemoveHandler grvProcessItems.CellMouseDown, AddressOf DataGridView_CellMouseDown
        AddHandler grvProcessItems.CellMouseDown, AddressOf DataGridView_CellMouseDown

        RemoveHandler grvProperties.CellMouseDown, AddressOf DataGridView_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf DataGridView_CellMouseDown
    End Sub

    Private Sub DataGridView_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)

        Dim objDataGridView As System.Windows.Forms.DataGridView
        objDataGridView = TryCast(sender, System.Windows.Forms.DataGridView)
        objDataGridView.ContextMenuStrip = ContextMenuStrip1

        ' Negative indexes mean a row or column header was pressed, so there is no cell text to
        ' record.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If

        If e.Button = MouseButtons.Right Then
            ' A right press moves the current cell to the pressed one, so the highlighted cell
            ' matches the text the menu will copy.
            objDataGridView.CurrentCell = objDataGridView(e.ColumnIndex, e.RowIndex)
        End If

        ' Any failure while reading the value is ignored and the previously stored text is kept.
        Try
            If objDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing Then
                m_strSelectedCell = objDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(Me.m_strSelectedCell) Then
            My.Computer.Clipboard.SetText(Me.m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub


    ''' <summary>
    ''' Column whose cell template is DataGridViewRichTextBoxCell, so its cells use the custom
    ''' painting below.
    ''' </summary>
    Public Class DataGridViewRichTextBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New DataGridViewRichTextBoxCell())
        End Sub

    End Class

    Public Class DataGridViewRichTextBoxCell
        Inherits DataGridViewTextBoxCell

        Protected Overrides Sub Paint(graphics As Graphics,
                                      clipBounds As Rectangle,
                                      cellBounds As Rectangle,
                                      rowIndex As Integer,
                                      cellState As DataGridViewElementStates,
                                      value As Object,
                                      formattedValue As Object,
                                      errorText As String,
                                      cellStyle As DataGridViewCellStyle,
                                      advancedBorderStyle As DataGridViewAdvancedBorderStyle,
                                      paintParts As DataGridViewPaintParts)

            ' Value and formatted value are passed as Nothing so the base cell paints background,
            ' borders and selection without its own text, which is drawn below instead.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, Nothing, Nothing, errorText, cellStyle, advancedBorderStyle, paintParts)


            Dim objRichTextBox As New RichTextBox

            If value IsNot Nothing Then
                ' Values beginning with {\rtf are loaded as RTF so only their readable text
                ' remains; anything else is taken as plain text, and no formatting is drawn.
                If value.ToString().StartsWith("{\rtf") Then
                    objRichTextBox.Rtf = value
                Else
                    objRichTextBox.Text = value
                End If
            End If


            If objRichTextBox.Text <> String.Empty Then

                ' Text is drawn in black with the default control font from the cell's top-left
                ' corner; the cell style's font, color and alignment are not used.
                graphics.DrawString(objRichTextBox.Text,
                           System.Windows.Forms.Control.DefaultFont,
                           Brushes.Black,
                           cellBounds.Left,
                           cellBounds.Top)

            End If
            objRichTextBox.Dispose()
        End Sub

    End Class

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        Try

            ' Both grids are emptied and frozen before the request so a failed or empty call
            ' leaves no rows from an earlier run.
            grvProcessItems.Columns.Clear()
            grvProperties.Columns.Clear()
            grvProcessItems.SuspendLayout()
            grvProperties.SuspendLayout()
            Helpers.ShowLoading(True, Me)
            ' Disabled during the await so a second click cannot start an overlapping request;
            ' Finally enables it again.
            btnExecute.Enabled = False
            Dim strApiToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(strApiToken) Then


                ' Empty combo text counts as false; True or False parse without regard to case,
                ' and any other text throws a FormatException that Catch reports.
                Dim blnShowAll As Boolean = Convert.ToBoolean(If(cmbShowAll.Text = "", "false", cmbShowAll.Text))


                'Inputs for the Get Affected Items In Process Api Call
                Dim parameters = New With {.object_id = numObjectId.Value, .record_id = numRecordId.Value, .show_all = blnShowAll}

                '------ To call function to create URL query based on parameters defined within the parameters variable
                Dim objResponse = Await Helpers.GetResponse(Of Object)(parameters, "Processes/GetAffectedItemsInProcess?", "", False)
                If objResponse.Body IsNot Nothing Then
                    ' The body is re-indented only for display; it is parsed again below into
                    ' typed models.
                    txtJSON.Text = JToken.Parse(objResponse.Body).ToString(Formatting.Indented)

                    ' The body must be a JSON array; a literal null yields Nothing and the grid
                    ' stays unbound.
                    Dim objProcessItems As List(Of AffectedItemsDataModel) = JsonConvert.DeserializeObject(Of List(Of AffectedItemsDataModel))(objResponse.Body)

                    If objProcessItems IsNot Nothing Then

                        Dim lstProcessItems As New List(Of AffectedItemsDataModel)
                        Dim objProcessItemsToAdd As AffectedItemsDataModel

                        For Each objProcessItem As AffectedItemsDataModel In objProcessItems

                            objProcessItemsToAdd = New AffectedItemsDataModel()
                            ' Every id is taken from the first affected item. An entry with an
                            ' empty affected_items list keeps its ids unset.
                            Dim firstItem = objProcessItem.affected_items.FirstOrDefault()
                            If firstItem IsNot Nothing Then
                                objProcessItemsToAdd.object_id = firstItem.object_id
                                objProcessItemsToAdd.record_id = firstItem.record_id
                                objProcessItemsToAdd.record_guid = firstItem.record_guid
                            End If
                            ' The same list object is kept, so the click handler reads the
                            ' deserialized records directly.
                            objProcessItemsToAdd.affected_items = objProcessItem.affected_items
                            lstProcessItems.Add(objProcessItemsToAdd)

                        Next

                        grvProcessItems.DataSource = lstProcessItems

                    End If
                Else
                    ' A response without a body is reported with the text Helpers builds from it.
                    MsgBox(Helpers.GetErrorMessage(objResponse), MsgBoxStyle.Information, g_ApplicationTile)
                End If

            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)

            End If

            If grvProcessItems IsNot Nothing Then
                lblTotal.Text = "Total items: " & grvProcessItems.RowCount
            End If
        Catch ex As Exception

            grvProcessItems.Columns.Clear()
            grvProperties.Columns.Clear()

            ' An inner exception is reported when there is one; any other failure, such as
            ' invalid JSON in JToken.Parse, reports its own message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If

        Finally
            ' Runs on every path, so the button, the loading indicator and both grid layouts are
            ' restored even after an exception.
            btnExecute.Enabled = True
            Helpers.ShowLoading(False, Me)
            grvProcessItems.ResumeLayout()
            grvProperties.ResumeLayout()
        End Try
    End Sub
End Class
