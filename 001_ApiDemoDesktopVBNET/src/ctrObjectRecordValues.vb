' Queries the web API for the values of one object record and shows the result in two linked
' grids. The execute button sends the object and record numbers, prints the indented JSON reply
' and binds its records to grvObjects as a DataTable. Clicking a grvObjects row reads the list
' stored in that row's fourth column and fills grvProperties with name, description and value
' columns. Mouse-down on either grid stores a cell value that the context menu copies to the
' clipboard.
Imports System.Data.SqlClient
Imports System.Net.Http
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrObjectRecordValues

    ''' <summary>
    ''' Shared helper instance; it supplies the token, the HTTP call, the error text, the loading
    ''' indicator and the cell capture.
    ''' </summary>
    Private Helpers As New Helpers

    Private Sub grvObjects_Click(ByVal sender As Object, ByVal e As EventArgs) Handles grvObjects.Click
        Try
            ' Columns are cleared before the selection check, so a click with no selected row
            ' still leaves grvProperties empty.
            grvProperties.Columns.Clear()
            Dim obj_select_rows As DataGridViewSelectedRowCollection = grvObjects.SelectedRows
            Dim obj_selected_row As New DataGridViewRow
            If obj_select_rows.Count > 0 Then
                obj_selected_row = obj_select_rows(0) 'obtiene la primer fila del grvObjects
            Else
                Exit Sub
            End If

            grvProperties.SuspendLayout()

            If grvObjects.RowCount > 0 Then
                If obj_selected_row IsNot Nothing Then
                    ' The fourth column of the bound row is expected to hold the record's property
                    ' list; TryCast yields Nothing for anything else, the loop below then throws,
                    ' and the Catch clears the columns again.
                    Dim object_properties As List(Of ObjectRecordsResourceModel) = TryCast(obj_selected_row.DataBoundItem.Row.ItemArray(3), List(Of ObjectRecordsResourceModel))

                    Dim column_system_name = New DataGridViewTextBoxColumn()
                    column_system_name.HeaderText = "system_name"
                    column_system_name.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    grvProperties.Columns.Add(column_system_name)

                    Dim column_system_description = New DataGridViewTextBoxColumn()
                    column_system_description.HeaderText = "system_description"
                    column_system_description.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    grvProperties.Columns.Add(column_system_description)

                    ' The value column uses the custom cell below, so RTF values appear as their
                    ' plain text rather than raw control codes.
                    Dim column_value = New DataGridViewRichTextBoxColumn()
                    column_value.HeaderText = "value"
                    column_value.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    grvProperties.Columns.Add(column_value)

                    For Each oRow In object_properties
                        grvProperties.Rows.Add(oRow.system_name, oRow.system_description, oRow.value)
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

    Private Sub ctrObjectRecordValues_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'IMPORTANT PART FOR THE DEMO.
        'PLEASE REMOVE IT IN A REAL IMPLEMENTATION
        'set true or false
        With cmbDisplayRichText.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With

        ' Index 1 selects "False" as the starting choice.
        cmbDisplayRichText.SelectedIndex = 1

        'Detect selected cell
        RemoveHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        ' Remove then add keeps a single explicitly attached handler when Load runs more than
        ' once; grvProperties shares the same handler.
        AddHandler grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        RemoveHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
    End Sub

    ''' <summary>
    ''' Holds the result of the last mouse-down on either grid; it starts as an empty string, so the
    ''' context menu copies nothing until a cell has been pressed.
    ''' </summary>
    Private m_strSelectedCell As Object = ""
    Private Sub grvObjects_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grvObjects.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContextMenuStrip1.Click
        ' The Object value is converted to String for the check and for SetText.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    ''' <summary>
    ''' The template cell passed to the base constructor is cloned for every row, so each cell in
    ''' this column paints through DataGridViewRichTextBoxCell.
    ''' </summary>
    Public Class DataGridViewRichTextBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New DataGridViewRichTextBoxCell())
        End Sub

    End Class

    ''' <summary>
    ''' Text cell that paints its value as plain text, turning RTF markup into readable characters
    ''' through a temporary RichTextBox created and disposed on each paint.
    ''' </summary>
    Public Class DataGridViewRichTextBoxCell
        Inherits DataGridViewTextBoxCell

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            ' Paint the base class stuff.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, Nothing, Nothing, errorText, cellStyle, advancedBorderStyle, paintParts)

            Dim r As New RichTextBox()
            If value IsNot Nothing Then
                ' Strings beginning with "{\rtf" are loaded as RTF, so r.Text returns them without
                ' formatting codes; any other value is taken as literal text.
                If value.ToString().StartsWith("{\rtf") Then
                    r.Rtf = value
                Else
                    r.Text = value
                End If
            End If

            If r.Text <> String.Empty Then
                ' Drawn at the cell's top-left corner in the default font and black brush,
                ' ignoring the cell style's font and alignment.
                graphics.DrawString(r.Text, Control.DefaultFont, Brushes.Black, cellBounds.Left, cellBounds.Top)
            End If

            r.Dispose()
        End Sub

    End Class

    Private Async Sub btnExecute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExecute.Click
        Try
            txtJSON.Clear()
            grvObjects.Columns.Clear()
            grvProperties.Columns.Clear()
            grvObjects.SuspendLayout()
            grvProperties.SuspendLayout()
            Helpers.ShowLoading(True, Me)
            btnExecute.Enabled = False

            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then

                ' Anonymous type with Key fields whose names become the query parameters object_id
                ' and record_id.
                Dim arrHTTPQueryParameters = New With {Key .object_id = numObjectId.Value, Key .record_id = numRecordId.Value}

                Dim objWebResponse As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(arrHTTPQueryParameters, "Objects/ObjectRecordValues?", "", False)
                If objWebResponse.Body IsNot Nothing Then
                    ' JToken.Parse throws on a body that is not valid JSON, and the Catch reports
                    ' it.
                    txtJSON.Text = JToken.Parse(objWebResponse.Body).ToString(Formatting.Indented)

                    Dim objModulesParser As ObjectModulesModel = JsonConvert.DeserializeObject(Of ObjectModulesModel)(objWebResponse.Body)
                    If objModulesParser IsNot Nothing Then
                        'Display default values in grid
                        Dim objList As List(Of RecordDataModel) = objModulesParser.records
                        ' An empty or missing records list leaves grvObjects with no source, and
                        ' its columns were already cleared.
                        If objList IsNot Nothing AndAlso objList.Any Then
                            grvObjects.DataSource = Helpers.ConvertToDataTable(objList, "ObjectRecords")
                        End If

                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(objWebResponse), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

            If grvObjects IsNot Nothing Then
                ' Reports the grid's row count, which stays 0 when nothing was bound.
                lblTotal.Text = "Total items: " & grvObjects.RowCount
            End If
        Catch ex As Exception
            If ex.InnerException IsNot Nothing Then
                ' The inner exception's ToString includes its type and stack trace, not just the
                ' message.
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        Finally
            ' Runs on success and failure alike, so the button comes back, loading ends and both
            ' grids resume layout.
            btnExecute.Enabled = True
            Helpers.ShowLoading(False, Me)
            grvObjects.ResumeLayout()
            grvProperties.ResumeLayout()
        End Try
    End Sub

End Class
