' Looks up the reference folders for a numeric object id through the web API and shows the reply
' both as indented JSON and in a grid. A click on the execute button clears old output, checks the
' token, sends the request and fills both views. A mouse-down on a grid cell stores that cell's
' text, and a click on the context menu copies it to the clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrReferenceFolder

    Private Helpers As Helpers = New Helpers
    Private m_strSelectedCell = ""

    Private Sub ctrReferenceFolder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps exactly one subscription even if Load runs again.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        ' The stored text is kept until the next cell is pressed, so the menu copies the last
        ' pressed cell.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Old output is cleared first so a failed call leaves nothing stale on screen.
        txtJSON.Clear()
        grdResult.Columns.Clear()

        Try

            Dim strToken = Helpers.UToken

            If Not String.IsNullOrEmpty(strToken) Then

                Dim objParams As New ObjectIdParameter(Of Decimal)(numObjectId.Value), oResponse As AsyncMethods.WebRequest.Response

                oResponse = Await Helpers.GetResponse(Of Object)(objParams, "Objects/ReferenceFolder?", "", False)

                If oResponse.Body IsNot Nothing Then

                    ' If the body is not valid JSON, parsing throws and the catch below reports
                    ' it.
                    txtJSON.Text = JToken.Parse(oResponse.Body).ToString(Formatting.Indented)

                    Dim objResponse As List(Of ReferenceFolderModel) = JsonConvert.DeserializeObject(Of List(Of ReferenceFolderModel))(oResponse.Body)

                    If objResponse IsNot Nothing Then
                        If objResponse.Capacity > 0 Then
                            grdResult.DataSource = Helpers.ConvertToDataTable(objResponse, "ReferenceFolder")
                        End If
                    End If

                Else
                    ' A missing body means the call failed, so the response is turned into an
                    ' error text.
                    MsgBox(Helpers.GetErrorMessage(oResponse), vbInformation, g_ApplicationTile)
                End If

            Else
                MsgBox("You must provide a valid Token!", vbInformation, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' The inner exception is shown in full, with its stack trace, because it usually holds
            ' the real cause.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString(), vbExclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, vbExclamation, g_ApplicationTile)
            End If
        End Try

    End Sub

End Class
