' Requests the module list from the API, shows the raw reply as indented JSON and binds the parsed
' items to the grid as a table. A right-click on a grid cell stores that cell's text via a helper,
' and clicking the context menu copies the stored text to the clipboard. A request is sent only
' when the current user token is non-empty.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrModules

    Dim Helpers As New Helpers
    Dim m_strSelectedCell = ""

    Private Sub ctrModules_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Grid popup menu
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        ' Removing first cancels the Handles subscription, so the handler runs once per
        ' mouse-down.
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub
    Private Sub grdResult_CellMouseDown(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown

        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)

    End Sub
    Private Sub ContextMenuStrip1_Click(sender As Object, e As System.EventArgs) Handles ContextMenuStrip1.Click

        ' Clipboard.SetText rejects empty text, so an empty selection leaves the clipboard
        ' unchanged.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)

    End Sub

    Private Async Sub btnExecute_Click(sender As System.Object, e As System.EventArgs) Handles btnExecute.Click

        Dim response As AsyncMethods.WebRequest.Response

        txtJSON.Clear()
        ' Cleared before the request so a failed call leaves no stale results.
        grdResult.Columns.Clear()

        Try

            Dim collData As List(Of ItemsModel)

            ' Get current user token
            Dim strToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(strToken) Then

                response = Await Helpers.GetResponse(Of Object)(Nothing, "Objects/Modules?", "", False)

                If response.Body IsNot Nothing Then

                    ' Invalid JSON throws here and is reported by the Catch below.
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)

                    ' Deserialize JSON data
                    collData = JsonConvert.DeserializeObject(Of List(Of ItemsModel))(response.Body)

                    ' A JSON "null" body deserializes to Nothing, which leaves the grid empty.
                    If collData IsNot Nothing Then grdResult.DataSource = Helpers.ConvertToDataTable(Of ItemsModel)(collData, "Modules")

                Else

                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)

                End If

            Else

                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)

            End If

        Catch ex As Exception

            ' Shows the inner exception's full text when one exists, otherwise the outer message.
            If ex.InnerException IsNot Nothing Then MsgBox(ex.InnerException.ToString, vbExclamation + vbOKOnly, g_ApplicationTile) Else MsgBox(ex.Message, vbExclamation + vbOKOnly, g_ApplicationTile)

        End Try

    End Sub

End Class
