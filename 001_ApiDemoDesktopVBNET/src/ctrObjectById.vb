' Fetches one object by the numeric id in numObjectId from the web API and shows the raw response
' both as indented JSON and as a one-row grid. A right-click menu copies a grid cell: the cell
' mouse-down handler stores text returned by Helpers.GetCopyCellGrid, and the menu click copies
' that stored text to the clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrObjectById
    Private Helpers As New Helpers

    Private m_strSelectedCell = ""

    Private Sub ctrObjectById_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding leaves a single subscription of this handler if Load runs more
        ' than once.
        RemoveHandler grdResult.CellMouseDown, AddressOf Me.grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf Me.grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        ' Clipboard.SetText rejects null or empty text, so nothing is copied until a cell has been
        ' captured.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then

            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)

        End If

    End Sub


    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Old output is cleared first so a failed request leaves no stale result.
        txtJSON.Clear()

        grdResult.Columns.Clear()

        Try

            Dim strToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(strToken) Then

                Dim objParameter As New ObjectIdParameter(Of Decimal)(numObjectId.Value)

                Dim objResponse As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(objParameter, "Objects/ObjectById?", "", False)

                ' A missing body is treated as an error and reported through
                ' Helpers.GetErrorMessage.
                If Not objResponse.Body Is Nothing Then

                    txtJSON.Text = JToken.Parse(objResponse.Body).ToString(Formatting.Indented)


                    Dim objObjectById As ObjectByIdModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ObjectByIdModel)(objResponse.Body)

                    If Not objObjectById Is Nothing Then

                        ' The single model goes into a list so ConvertToDataTable produces a
                        ' one-row table.
                        Dim objList As New List(Of ObjectByIdModel)
                        objList.Add(objObjectById)

                        grdResult.DataSource = Helpers.ConvertToDataTable(objList, "ObjectById?")

                    End If

                Else

                    MsgBox(Helpers.GetErrorMessage(objResponse), MsgBoxStyle.Information, g_ApplicationTile)

                End If

            Else

                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)

            End If

        Catch ex As Exception
            ' The inner exception is shown in full, with its stack trace, when present.
            If Not ex.InnerException Is Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try

    End Sub


End Class
