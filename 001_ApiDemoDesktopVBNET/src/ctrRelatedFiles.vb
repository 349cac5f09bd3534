' Queries the related-files endpoint for one record and object, shows the raw response as indented
' JSON, and turns it into a two-level tree of files and their related files. The click handler
' stores the deserialized list in treeViewItems before calling PopulateNode, which only reads that
' list; failures end in message boxes.
Imports Newtonsoft.Json

Public Class ctrRelatedFiles
    Dim Helpers As New Helpers
    Dim treeViewItems As List(Of RelatedFilesModel) = New List(Of RelatedFilesModel)
    Private Sub PopulateNode()
        ' Clearing first makes each query replace the tree instead of adding to it.
        Me.treeResult.Nodes.Clear()
        For Each rec As RelatedFilesModel In treeViewItems
            ' Each returned file becomes a root node keyed by its file_id text, and its related
            ' records become its child nodes.
            Dim parentNode As TreeNode = treeResult.Nodes.Add(rec.file_id.ToString, rec.file_name)
            For Each rela As RelatedRecordsModel In rec.related
                parentNode.Nodes.Add(rela.file_id.ToString, rela.file_name)
            Next
        Next
    End Sub
    'EXECUTE QUERY Async Method
    Private Async Sub btnExecute_Click(sender As System.Object, e As System.EventArgs) Handles btnExecute.Click
        Me.txtJSON.Clear()
        Try
            Dim m_Token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(m_Token) Then
                ' Empty combo text counts as false; text that Convert.ToBoolean cannot parse
                ' throws and is reported by the Catch below.
                Dim m_Show_All As Boolean = Convert.ToBoolean(If(Me.cmbShowAll.Text = "", "false", Me.cmbShowAll.Text))
                Dim parameters = New With {Key .record_id = Me.numRecordId.Value, Key .object_id = Me.numObjectId.Value, Key .show_all_revisions = m_Show_All}
                Dim response = Await Helpers.GetResponse(Of Object)(parameters, "Objects/RelatedFiles?", "", False)
                If response.Body IsNot Nothing Then
                    ' The JSON is shown before deserializing, so it stays visible even if building
                    ' the list fails.
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(response.Body).ToString(Formatting.Indented)
                    Dim deserializedData As List(Of RelatedFilesModel) = JsonConvert.DeserializeObject(Of List(Of RelatedFilesModel))(response.Body)
                    If deserializedData IsNot Nothing Then
                        treeViewItems = deserializedData
                        PopulateNode()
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
        Catch ex As Exception
            If (ex.InnerException IsNot Nothing) Then
                ' ToString of the inner exception gives its type, message and stack trace, not
                ' just the message.
                MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try
    End Sub
End Class
