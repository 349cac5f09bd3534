' Queries task records from a web API and shows the reply both as indented JSON and as a grid. The
' execute button turns the combo-box texts into booleans and gathers the form fields into an
' anonymous parameter object. It awaits the shared helper's GetResponse, then deserializes the
' body into RecordTaskModel rows for the grid. A mouse-down on a grid cell stores the text the
' helper returns for it, and the context menu's click later copies that text to the clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrTaskRecords
    Private ReadOnly Helpers As New Helpers
    Private m_strSelectedCell = ""

    Private Sub ctrTaskRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps one subscription if Load runs again, so a single mouse-down
        ' never runs the handler twice.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        m_strSelectedCell = Me.Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText throws on an empty string, so nothing is copied until a cell has
        ' supplied text.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clearing first means a failed request leaves no stale output from the previous run.
        txtJSON.Text = ""
        grdResult.Columns.Clear()

        Try
            ' An empty combo counts as false. Any other text must read as True or False, or
            ' Convert.ToBoolean throws a FormatException that the Catch shows.
            Dim showCompleted As Boolean = Convert.ToBoolean(If(cmbShowCompleted.Text = "", "false", cmbShowCompleted.Text))
            Dim fromSw As Boolean = Convert.ToBoolean(If(cmbFromSw.Text = "", "false", cmbFromSw.Text))
            Dim onlySwItems As Boolean = Convert.ToBoolean(If(cmbOnlySwItems.Text = "", "false",
                                                              cmbOnlySwItems.Text))
            Dim showCanceled As Boolean = Convert.ToBoolean(If(cmbShowCanceled.Text = "", "false", cmbShowCanceled.Text))

            Dim token As String = Helpers.UToken

            If Not String.IsNullOrEmpty(token) Then
                Dim parameters = New With {.filter_id = numFilterId.Value, .show_completed = showCompleted,
                                           .simple_search_for = txtSimpleSearchFor.Text,
                                           .limit_records = numLimitRecords.Value, .from_sw = fromSw,
                                           .only_switems = onlySwItems,
                                           .ipage_displayed = numPageDisplayed.Value, .show_cancelled = showCanceled}
                Dim r = Await Me.Helpers.GetResponse(Of Object)(parameters,
                                                                "Tasks/TaskRecords?", "", False)

                If r.Body IsNot Nothing Then
                    ' JToken.Parse throws on a body that is not valid JSON, so the grid is never
                    ' filled in that case.
                    txtJSON.Text = JToken.Parse(r.Body).ToString(Formatting.Indented)
                    Dim results = JsonConvert.DeserializeObject(Of List(Of RecordTaskModel))(r.Body)

                    If results IsNot Nothing Then
                        ' An empty JSON array gives a list with capacity zero, so the grid stays
                        ' without columns.
                        If results.Capacity > 0 Then
                            grdResult.DataSource = Helpers.ConvertToDataTable(results, "TaskRecords")
                        End If
                    Else
                        MsgBox(Me.Helpers.GetErrorMessage(r), MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox(Me.Helpers.GetErrorMessage(r), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            ' When an inner exception exists, its full text including the stack trace is shown
            ' instead of the outer message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            End If
        End Try
    End Sub
End Class
