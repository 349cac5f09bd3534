' A user control that sends filter and paging values to the ObjectRecords API endpoint, shows the
' response as indented JSON and binds the returned records to grvObjects. Clicking a record row
' reads the nested property list from the fourth column of its bound data row and fills
' grvProperties, whose value column paints through a custom rich text cell. Both grids share one
' CellMouseDown handler, which stores the clicked cell's text in m_strSelectedCell. The context
' menu click then copies that text to the clipboard.
Imports System.Drawing.Printing
Imports System.Web
Imports Newtonsoft.Json.Linq
Public Class ctrObjectRecords
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Holds the text of the last clicked cell with a non-null value in either grid; an empty
    ''' string means there is nothing to copy.
    ''' </summary>
    Dim m_strSelectedCell As String = ""

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click
        Try
            ' Only the first selected row is used; with no selection the property grid is left
            ' unchanged.
            Dim selectedrows As DataGridViewSelectedRowCollection = grvObjects.SelectedRows
            Dim row As New DataGridViewRow

            If selectedrows.Count > 0 Then
                row = selectedrows.Item(0)
            Else
                Exit Sub
            End If

            ' Columns are cleared before being rebuilt so that repeated clicks do not stack
            ' duplicate columns; ResumeLayout in Finally pairs with this SuspendLayout.
            grvProperties.Columns.Clear()
            grvProperties.SuspendLayout()

            If (grvObjects.RowCount > 0) Then
                Dim Rec As List(Of ObjectRecordsResourceModel)
                If row IsNot Nothing Then
                    ' Column index 3 of the bound DataRow is expected to hold the record's
                    ' property list. If it holds another type, TryCast yields Nothing, the loop
                    ' raises an exception, and the Catch clears the grid and shows the message.
                    Rec = TryCast(row.DataBoundItem.Row.ItemArray(3), List(Of ObjectRecordsResourceModel))
                    grvProperties.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "system_name", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
                    grvProperties.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "system_description", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
                    ' The value column uses the rich text column so RTF values appear as readable
                    ' text.
                    grvProperties.Columns.Add(New DataGridViewRichTextBoxColumn With {.HeaderText = "value", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
                    For Each r In Rec
                        Me.grvProperties.Rows.Add(r.system_name, r.system_description, r.value)
                    Next
                End If
            End If

        Catch ex As Exception
            grvProperties.Columns.Clear()

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)

        Finally
            grvProperties.ResumeLayout()
        End Try
    End Sub


    Private Sub ctrObjectRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The items are the strings "True" and "False" so that Convert.ToBoolean in
        ' btnExecute_Click can parse the selected text. The defaults below are True, True, False
        ' and True, with 100 items per page.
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

        cmbShowAll.SelectedIndex = 0
        cmbIncludeSubfolders.SelectedIndex = 0
        cmbDisplayRichText.SelectedIndex = 1
        cmbIncludeCustomFields.SelectedIndex = 0
        numItemsPerPage.Value = 100

        'Copy values off of the properties gridview:
        RemoveHandler grvObjects.CellMouseDown, AddressOf DataGridView_CellMouseDown
        ' Removing each handler before adding it keeps a single subscription if Load runs more
        ' than once.
        AddHandler grvObjects.CellMouseDown, AddressOf DataGridView_CellMouseDown
        RemoveHandler grvProperties.CellMouseDown, AddressOf DataGridView_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf DataGridView_CellMouseDown
    End Sub

    ''' <summary>
    ''' Its cell template is the rich text cell, so every cell in this column paints through the
    ''' override below.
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
            ' The base paint receives Nothing for both values, so it draws the background, borders
            ' and selection without the default text; the text is drawn afterwards.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, Nothing, Nothing, errorText, cellStyle, advancedBorderStyle, paintParts)
            Dim rtb As New RichTextBox
            If value IsNot Nothing Then
                ' A value starting with "{\rtf" is loaded as RTF, so rtb.Text returns it without
                ' the control words; any other value is shown as it is.
                If value.ToString().StartsWith("{\rtf") Then
                    rtb.Rtf = value
                Else
                    rtb.Text = value
                End If
            End If

            'Populate the gridview cell with the RichText
            If rtb.Text <> String.Empty Then
                ' Text is drawn from the cell's top-left corner in the control's default font and
                ' a black brush.
                graphics.DrawString(rtb.Text, DefaultFont, Brushes.Black, cellBounds.Left(), cellBounds.Top())
            End If
            ' A new RichTextBox is created and disposed on every paint call.
            rtb.Dispose()
        End Sub
    End Class

    Private Sub DataGridView_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        ' The menu is attached to whichever grid raised the event.
        dgv.ContextMenuStrip = ContextMenuStrip1
        ' Header clicks have a row or column index of -1 and leave the stored value unchanged.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
        ' A right click moves the current cell to the clicked cell, so the menu acts on that cell.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            dgv.CurrentCell = dgv(e.ColumnIndex, e.RowIndex)
        End If
        Try
            ' A cell with a Nothing value keeps the previously stored text, and any exception is
            ' ignored.
            If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing Then
                m_strSelectedCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText rejects null or empty text, so the copy is skipped in that case.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            My.Computer.Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            'clear the grid
            grvObjects.Columns.Clear()
            grvProperties.Columns.Clear()
            grvObjects.SuspendLayout()
            grvProperties.SuspendLayout()

            'Show loading images:
            Helpers.ShowLoading(True, Me)

            'disable button
            btnExecute.Enabled = False

            ' An empty token shows a message and exits; the Finally block still re-enables the
            ' button and hides the loading indicator.
            Dim l_strToken = Helpers.UToken

            If Not String.IsNullOrEmpty(l_strToken) Then
                'Build values to transfer to request object
                Dim bbShowAll As Boolean = Convert.ToBoolean(If(cmbShowAll.Text = "", "false", cmbShowAll.Text))
                Dim bbIncludeSubfolders As Boolean = Convert.ToBoolean(If(cmbIncludeSubfolders.Text = "", "false", cmbIncludeSubfolders.Text))
                Dim bbIncludeCustomFields As Boolean = Convert.ToBoolean(If(cmbIncludeCustomFields.Text = "", "false", cmbIncludeCustomFields.Text))
                ' The property names of this anonymous object become the request's field names,
                ' and the NumericUpDown values are passed as Decimal.
                Dim objBody = New With {.object_id = numObjectId.Value, .show_all = bbShowAll, .include_subfolders = bbIncludeSubfolders, .page_number = numPageNumber.Value, .page_size = numItemsPerPage.Value, .fields_name = txtSearchIn.Text, .simple_text = txtSearchFor.Text, .include_custom_fields = bbIncludeCustomFields}

                'Make async API request
                Dim response = Await Helpers.GetResponse(Of Object)(objBody, "Objects/ObjectRecords?", "", False)

                ' A response with no Body is treated as an error, and Helpers builds the message.
                If response.Body IsNot Nothing Then
                    'Format the Json
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    'Deserialize the json response
                    Dim jJSON As ObjectModulesModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ObjectModulesModel)(response.Body)
                    'load item info in controls
                    If jJSON IsNot Nothing Then
                        If jJSON.records IsNot Nothing Then
                            ' The new DataTable replaces the grid's source; if records is Nothing,
                            ' the grid keeps the columns cleared above.
                            grvObjects.DataSource = Helpers.ConvertToDataTable(jJSON.records, "ObjectRecords")
                        End If
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)

                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
                Exit Sub
            End If

            If grvObjects IsNot Nothing Then
                lblTotal.Text = "Total items: " & grvObjects.RowCount
            End If

        Catch ex As Exception
            grvObjects.Columns.Clear()
            grvProperties.Columns.Clear()

            ' When an inner exception exists, its full ToString is shown, including its stack
            ' trace, instead of the outer message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        Finally
            ' The Finally block also runs after Exit Sub and after handled exceptions, so the
            ' button and layout are always restored.
            btnExecute.Enabled = True
            Helpers.ShowLoading(False, Me)
            grvObjects.ResumeLayout()
            grvProperties.ResumeLayout()
        End Try
    End Sub
End Class
