' Runs an advanced search for object records through the API, shows the raw JSON reply, and binds
' the returned records to grvObjects. Selecting a record in grvObjects lists its properties in
' grvProperties, whose value column draws RTF or plain text through the nested cell class. The
' Load handler fills the True/False combo boxes and wires the mouse handlers; btnExecute_Click
' reads those combos and treats an empty choice as false. A right-click on either grid stores the
' clicked cell's text in m_strSelectedCell, and the context menu copies that text to the
' clipboard.
Imports Newtonsoft.Json

Public Class ctrObjectRecordsAdvancedSearch
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Text of the last non-header, non-null cell pressed in either grid. It starts empty, so the
    ''' context menu copies nothing until a cell has been pressed.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click
        Try
            ' Only the first selected row is used. With no selection the handler exits and
            ' grvProperties keeps its previous content.
            Dim seletedRows As DataGridViewSelectedRowCollection = grvObjects.SelectedRows

            Dim seletedRow As New DataGridViewRow

            If seletedRows.Count > 0 Then
                seletedRow = seletedRows(0)
            Else
                Exit Sub
            End If

            ' Clearing the columns also drops every row, so each click rebuilds the grid from
            ' scratch for the newly selected record.
            grvProperties.Columns.Clear()
            grvProperties.SuspendLayout()


            If grvObjects.RowCount > 0 Then

                If seletedRow IsNot Nothing Then

                    ' The fourth field of the bound DataRow must hold the record's property list.
                    ' If it holds another type, TryCast yields Nothing, the For Each below throws,
                    ' and the Catch clears the grid and shows the message.
                    Dim objLst = TryCast(seletedRow.DataBoundItem.Row.ItemArray(3), List(Of ObjectRecordsResourceModel))

                    'Define the columns
                    Dim ColumnSysName As New DataGridViewTextBoxColumn
                    ColumnSysName.HeaderText = "system_name"
                    ColumnSysName.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    grvProperties.Columns.Add(ColumnSysName)

                    Dim ColumnDesc As New DataGridViewTextBoxColumn
                    ColumnDesc.HeaderText = "system_description"
                    ColumnDesc.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    grvProperties.Columns.Add(ColumnDesc)

                    ' The value column uses the nested rich-text column, so values stored as RTF
                    ' are drawn as readable text instead of raw markup.
                    Dim ColumnValue As New DataGridViewRichTextBoxColumn
                    ColumnValue.HeaderText = "value"
                    ColumnValue.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    grvProperties.Columns.Add(ColumnValue)


                    ' Adds one grid row per property, in list order.
                    For Each modRes In objLst
                        grvProperties.Rows.Add(modRes.system_name,
                                               modRes.system_description,
                                               modRes.value
                                               )

                    Next

                End If

            End If
        Catch ex As Exception
            ' Removes any half-built columns, so a failed record never leaves a partial property
            ' list on screen.
            grvProperties.Columns.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        Finally
            grvProperties.ResumeLayout()
        End Try
    End Sub

    Private Sub ctrObjectRecords_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Fill in the comboboxes first
        With cmbShowAll.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With

        With cmbIncludeSubfolders.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With

        With cmbDisplayRichText.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With

        With cmbIncludeCustomFields.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With

        ' Default choices are ShowAll True, IncludeSubfolders True, DisplayRichText False and
        ' IncludeCustomFields True, with 100 items per page.
        Me.cmbShowAll.SelectedIndex = 0
        Me.cmbIncludeSubfolders.SelectedIndex = 0
        Me.cmbDisplayRichText.SelectedIndex = 1
        Me.cmbIncludeCustomFields.SelectedIndex = 0
        Me.numItemsPerPage.Value = 100

        'grids cell menu
        RemoveHandler grvObjects.CellMouseDown, AddressOf DataGridView_CellMouseDown
        ' Removing each handler before adding it keeps a repeated Load from attaching a second
        ' copy, which would otherwise run the handler twice per click.
        AddHandler grvObjects.CellMouseDown, AddressOf DataGridView_CellMouseDown
        RemoveHandler grvProperties.CellMouseDown, AddressOf DataGridView_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf DataGridView_CellMouseDown
    End Sub

    Private Sub DataGridView_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
        Dim multicolgrid As DataGridView = TryCast(sender, DataGridView)
        ' The context menu is attached on every mouse press, including presses on headers.
        multicolgrid.ContextMenuStrip = ContextMenuStrip1
        ' Header clicks (row or column -1) leave the last remembered value in place.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Return
        End If
        If e.Button = MouseButtons.Right Then
            ' A right-click moves the current cell to the clicked cell, so the highlighted cell
            ' matches the text the menu will copy.
            multicolgrid.CurrentCell = multicolgrid(e.ColumnIndex, e.RowIndex)
        End If

        Try
            ' A cell holding Nothing keeps the previous value.
            If Not multicolgrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing Then
                ' Stores the cell value's ToString. For an RTF value this is the raw RTF markup,
                ' not the text drawn on screen.
                m_strSelectedCell = multicolgrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ContextMenuStrip1_Click(sender As Object, e As System.EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            My.Computer.Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    ''' <summary>
    ''' Sets the template cell to DataGridViewRichTextBoxCell, so every row added to this column
    ''' gets that cell type.
    ''' </summary>
    Public Class DataGridViewRichTextBoxColumn
        Inherits DataGridViewColumn
        Public Sub New()
            MyBase.New(New DataGridViewRichTextBoxCell())
        End Sub
    End Class

    Public Class DataGridViewRichTextBoxCell
        Inherits DataGridViewTextBoxCell
        Public Sub New()
        End Sub

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            ' The base paint receives Nothing as the value, so it draws the background, borders
            ' and selection but no text. This keeps the text from being drawn twice.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, Nothing, Nothing, errorText, cellStyle, advancedBorderStyle, (paintParts))
            Dim richTextBox As New RichTextBox()

            If value IsNot Nothing Then
                ' A value that starts with "{\rtf" is loaded as RTF, so richTextBox.Text yields
                ' the text without markup. Any other value is shown as it is.
                If value.ToString.StartsWith("{\rtf") Then
                    richTextBox.Rtf = value
                Else
                    richTextBox.Text = value
                End If
            End If

            If (richTextBox.Text <> String.Empty) Then
                Dim textFont As Font = Control.DefaultFont
                ' The text is drawn in the default control font with a black brush from the cell's
                ' top-left corner, so the cellStyle font and colours do not affect it.
                graphics.DrawString(richTextBox.Text, textFont, Brushes.Black, cellBounds.Left, cellBounds.Top)
            End If

            ' Each paint creates a RichTextBox and disposes of it here.
            richTextBox.Dispose()
        End Sub
    End Class

    Private Async Sub btnExecute_Click(sender As System.Object, e As System.EventArgs) Handles btnExecute.Click
        grvObjects.Columns.Clear()
        grvProperties.Columns.Clear()
        grvObjects.SuspendLayout()
        grvProperties.SuspendLayout()
        Helpers.ShowLoading(True, Me)

        ' Disabling the button blocks a second request while this one is awaited. The Finally
        ' block turns it back on.
        Me.btnExecute.Enabled = False

        Try
            Dim ApiAccessToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(ApiAccessToken) Then
                ' Empty text becomes "false". Any text other than True or False (in any letter
                ' case) makes Convert.ToBoolean throw a FormatException, which the Catch below
                ' reports.
                Dim ShowAll As Boolean = Convert.ToBoolean(If(Me.cmbShowAll.Text = "", "false", Me.cmbShowAll.Text))
                Dim IncludeSubfolders As Boolean = Convert.ToBoolean(If(Me.cmbIncludeSubfolders.Text = "", "false", Me.cmbIncludeSubfolders.Text))
                Dim IncludeCustomFields As Boolean = Convert.ToBoolean(If(Me.cmbIncludeCustomFields.Text = "", "false", Me.cmbIncludeCustomFields.Text))

                ' The anonymous object's property names become the search parameters. The numeric
                ' fields pass the NumericUpDown Decimal values.
                Dim response = Await Helpers.GetResponse(Of Object)(New _
                                   With {.object_id = Me.numObjectId.Value _
                                        , .show_all = ShowAll _
                                        , .include_subfolders = IncludeSubfolders _
                                        , .page_number = Me.numPageNumber.Value _
                                        , .page_size = Me.numItemsPerPage.Value _
                                        , .fields = Me.txtSearchFor.Text _
                                        , .conditions = Me.txtSearchIn.Text _
                                        , .include_custom_fields = IncludeCustomFields _
                                        }, "Objects/ObjectRecordsAdvancedSearch?", "", False)

                If Not response.Body Is Nothing Then

                    ' Parsing and re-serializing the body indents the JSON for display. A body
                    ' that is not JSON throws here and is reported by the Catch.
                    Me.txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    'Convert the json to object, to be able to bind it to the grid.
                    Dim obj = JsonConvert.DeserializeObject(Of ObjectModulesModel)(response.Body)

                    If obj IsNot Nothing Then

                        If obj.records IsNot Nothing Then
                            ' The grid is rebound only when records is present. Otherwise it stays
                            ' without columns, because the columns were cleared at the start.
                            Me.grvObjects.DataSource = Helpers.ConvertToDataTable(obj.records, "ObjectRecordsAdvancedSearch")
                        End If

                    End If
                Else
                    ' A response with no body is treated as an error, and its message comes from
                    ' the helper.
                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
                ' Exit Sub inside the Try still runs the Finally block, so the button is
                ' re-enabled and the loading indicator is hidden.
                Exit Sub
            End If

            If grvObjects IsNot Nothing Then
                ' Counts the rows now in grvObjects, which covers only the requested page.
                Me.lblTotal.Text = "Total items: " & grvObjects.RowCount
            End If

        Catch ex As Exception
            grvObjects.Columns.Clear()
            grvProperties.Columns.Clear()
            ' When an inner exception exists, its full ToString is shown, including the stack
            ' trace. Otherwise only the outer message is shown.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        Finally
            'the end of the GET process; so enable the controls again
            Me.btnExecute.Enabled = True
            ' Runs on every path: success, error, or the missing-token exit.
            Helpers.ShowLoading(False, Me)
            grvObjects.ResumeLayout()
            grvProperties.ResumeLayout()
        End Try
    End Sub

End Class
