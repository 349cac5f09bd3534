' Fetches object field groups from the API, shows the raw JSON indented and binds the deserialized
' list to the upper grid. Clicking a row there fills the lower grid from that row's third column.
' A mouse-down on a cell in either grid stores the text the helper returns in m_strSelectedCell,
' and clicking the context menu copies that stored text to the clipboard.
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Net

Public Class ctrObjectFieldGroups
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Shared between the mouse-down handler and the menu click; while empty, the menu click copies
    ''' nothing.
    ''' </summary>
    Dim m_strSelectedCell = ""

    Private Sub grvObjects_Click(sender As Object, e As EventArgs) Handles grvObjects.Click
        ' Old rows and columns are cleared so the previous object's properties never mix with the
        ' new ones; before the first bind the source is Nothing.
        If Not grvProperties.DataSource Is Nothing Then
            grvProperties.DataSource.Clear
        End If
        grvProperties.Columns.Clear

        If Me.grvObjects.SelectedRows.Count > 0 Then
            Dim l_row = Me.grvObjects.SelectedRows(0)
            If NOt l_row Is Nothing Then
                ' Column index 2 of the bound DataTable row holds the nested data shown in the
                ' lower grid.
                Dim l_idObject = l_row.DataBoundItem.Row.ItemArray(2)
                If Not l_idObject Is Nothing Then
                    grvProperties.DataSource = Helpers.ConvertToDataTable(l_idObject, "")
                End If
            End If
        End If
    End Sub
    Private Sub ctrObjectFieldGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RemoveHandler Me.grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler Me.grvObjects.CellMouseDown, AddressOf grvObjects_CellMouseDown

        ' The properties grid reuses the same handler, so both grids share one copy menu; removing
        ' first keeps a repeated Load from adding a second handler.
        RemoveHandler Me.grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
        AddHandler Me.grvProperties.CellMouseDown, AddressOf grvObjects_CellMouseDown
    End Sub
    ' COPY CELL ON CONTECT MENU
    Private Sub grvObjects_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grvObjects.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)

    End Sub
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub
    ''''''''''''''''''''''''''''''
    ''''''' btnExecute_Click '''''''
    ''''''''''''''''''''''''''''''
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Clear()
        grvObjects.Columns.Clear()
        Try
            Dim l_Response As AsyncMethods.WebRequest.Response
            Dim l_strToken = Helpers.UToken
            If Not String.IsNullOrEmpty(l_strToken) Then
                l_Response = Await Helpers.GetResponse(Of Object)(Nothing, "Objects/ObjectFieldGroups?", "", False)
                If Not l_Response.Body Is Nothing Then
                    ' Invalid JSON throws here and is reported by the Catch below.
                    txtJSON.Text = JToken.Parse(l_Response.Body).ToString(Formatting.Indented)
                    Dim currencies As List(Of ObjectGroups)
                    currencies = JsonConvert.DeserializeObject(Of List(Of ObjectGroups))(l_Response.Body)

                    If Not currencies Is Nothing Then
                        grvObjects.DataSource = Helpers.ConvertToDataTable(currencies,"")
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(l_Response), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' The inner exception is shown when present because it usually carries the underlying
            ' request error.
            If Not ex.InnerException Is Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If

        End Try
    End Sub
End Class
