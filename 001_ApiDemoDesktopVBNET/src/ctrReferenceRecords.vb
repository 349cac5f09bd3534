' Defines a control that looks up the records referenced by a record, object and folder ID through
' the web API, then shows the reply as indented JSON and as a grid. Pressing Execute needs a token
' from Helpers before it sends any request. Right-clicking a grid cell stores that cell's value,
' which the context menu then copies to the clipboard.
Imports API
Imports System.Net
Imports Newtonsoft.Json.Linq
Public Class ctrReferenceRecords
    Private Helpers As New Helpers
    ''' <summary>
    ''' Holds the value returned for the last pressed cell; the copy menu does nothing while it is
    ''' empty.
    ''' </summary>
    Dim m_strSelectedCell As Object = ""
#Region "Events"
    Private Sub ctrReferenceRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handler before adding it stops a repeated Load from attaching the
        ' AddHandler subscription twice.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Clear()
        grdResult.Columns.Clear()
        Try
            Dim l_objResponse As AsyncMethods.WebRequest.Response
            Dim l_strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(l_strToken) Then
                ' The three numeric inputs become the query parameters of the request.
                Dim l_valQueryParams = New With {.record_id = numRecordId.Value, .object_id = numObjectId.Value, .folder_id = numFolderId.Value}
                l_objResponse = Await Helpers.GetResponse(Of Object)(l_valQueryParams, "Objects/ReferenceRecords?", "", False)
                If l_objResponse.Body IsNot Nothing Then
                    txtJSON.Text = JToken.Parse(l_objResponse.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    Dim l_Entity As List(Of ReferencedRecordModel) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ReferencedRecordModel))(l_objResponse.Body)
                    If l_Entity IsNot Nothing Then
                        ' The grid is bound only when the list's capacity is positive; otherwise
                        ' it stays empty after the Columns.Clear above.
                        If l_Entity.Capacity > 0 Then
                            grdResult.DataSource = Helpers.ConvertToDataTable(l_Entity, "ReferenceRecords")
                        End If
                    Else
                        MsgBox(Helpers.GetErrorMessage(l_objResponse), vbInformation, g_ApplicationTile)
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(l_objResponse), vbInformation, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", vbInformation, g_ApplicationTile)
            End If
        Catch ex As Exception
            ' When an inner exception exists, its full ToString text is shown rather than the
            ' outer message.
            If ex.InnerException IsNot Nothing Then MsgBox(ex.InnerException.ToString(), vbExclamation, g_ApplicationTile) Else MsgBox(ex.Message, vbExclamation, g_ApplicationTile)
        End Try
    End Sub
#End Region
End Class
