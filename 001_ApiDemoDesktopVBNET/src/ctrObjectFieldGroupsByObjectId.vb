' A WinForms user control that requests the field groups for the object id entered in a numeric
' box. It shows the response body as indented JSON and binds the same body, deserialized as a list
' of GroupObject, to a grid. A mouse-down on a grid cell stores whatever the helper returns, and
' the context menu's click copies that value to the clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrObjectFieldGroupsByObjectId

    Private Helpers As New Helpers
    ''' <summary>
    ''' Starts empty, so the copy menu does nothing until a cell has been captured.
    ''' </summary>
    Private m_strSelectedCell As Object = ""

    Private Sub ctrObjectFieldGroupsByObjectId_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Handles clause already subscribes this method, so removing before adding leaves
        ' exactly one subscription.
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
        ' Earlier output is cleared first, so a failed call leaves no stale results.
        txtJSON.Clear()
        grdResult.Columns.Clear()

        Try
            Dim strToken = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim objParameters As New With {
                 .ObjectId = numObjectId.Value
                }

                Dim objResponse = Await Helpers.GetResponse(Of Object)(objParameters, "Objects/ObjectFieldGroupsByObjectId?", "", False)

                If objResponse.Body IsNot Nothing Then
                    ' JToken.Parse throws on a body that is not valid JSON, and the Catch block
                    ' below reports it.
                    txtJSON.Text = JToken.Parse(objResponse.Body).ToString(Formatting.Indented)

                    ' A JSON null body deserializes to Nothing, which leaves the grid empty.
                    Dim objArray = JsonConvert.DeserializeObject(Of List(Of GroupObject))(objResponse.Body)
                    If objArray IsNot Nothing Then
                        grdResult.DataSource = Helpers.ConvertToDataTable(objArray, "")
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(objResponse), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' The inner exception's full text is shown when it exists, otherwise only the outer
            ' message.
            If ex.InnerException IsNot Nothing Then MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile) Else MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        End Try
    End Sub

End Class
