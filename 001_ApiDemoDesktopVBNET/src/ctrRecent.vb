' A user control that, when Execute is clicked, fetches recently opened records from the API's
' Objects/Recent endpoint. It shows the raw JSON indented in a text box and binds the deserialized
' list to the grid as a table. A mouse-down on a grid cell stores the text returned by
' Helpers.GetCopyCellGrid in m_strSelectedCell, and the context menu's click copies that text to
' the clipboard. No request is sent unless Helpers.UToken is non-empty.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Public Class ctrRecent
    Dim Helpers As New Helpers()

    ''' <summary>
    ''' Holds the text captured by the last cell mouse-down; the context menu click copies nothing
    ''' while it is empty.
    ''' </summary>
    Dim m_strSelectedCell = ""

    Private Sub ctrRecents_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handler before adding it keeps a repeated Load from stacking another
        ' subscription.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Output is cleared first so a failed call leaves no earlier results on screen.
        txtJSON.Clear()
        grdResult.Columns.Clear()
        Try
            Dim uToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(uToken) Then
                'RestApi.GET/objects/recent/Gets all recents records that are open lately
                Dim response = Await Helpers.GetResponse(Of Object)(Nothing, "Objects/Recent?", "", False)
                If response.Body IsNot Nothing Then
                    ' The body is parsed twice: once as a generic token only for the indented
                    ' text, and once into typed models for the grid.
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)
                    ' A body that deserializes to Nothing, such as the literal null, goes to the
                    ' error message instead of the grid.
                    Dim lstRecents = JsonConvert.DeserializeObject(Of List(Of RecentsAndShortcutsModel))(response.Body)
                    If lstRecents IsNot Nothing Then
                        If lstRecents.Capacity > 0 Then
                            grdResult.DataSource = Helpers.ConvertToDataTable(Of RecentsAndShortcutsModel)(lstRecents, "Recent")
                        End If
                    Else
                        MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                    Exit Sub
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch exc As Exception
            ' The inner exception is reported when present; otherwise the exception's own message.
            If exc.InnerException IsNot Nothing Then MsgBox(exc.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile) Else MsgBox(exc.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        End Try


    End Sub

End Class
