' Fetches the object tree for the chosen object id, shows the raw JSON indented, and rebuilds a
' tree view from the flat list it returns. The click handler stores the deserialized list in
' treeViewItems, which PopulateNode then reads. Items with no sub-object guid that are not filters
' become roots. The rest hang under the node whose key equals their parent_id, found in repeated
' passes.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrObjectTree

    Private Helpers As Helpers = New Helpers
    Private treeViewItems = New List(Of ObjectTreeModelList)()


    Private Sub PopulateNode()
        treeResult.Nodes.Clear()
        Dim remaingItems = New List(Of ObjectTreeModelList)()
        For Each itm In treeViewItems
            Dim tempId = itm.parent_id
            ' `And` evaluates both sides. Any item with a guid or filter flag waits for a parent
            ' node.
            If itm.sub_object_guid = "" And itm.is_filter = False Then
                treeResult.Nodes.Add(itm.section_id, GetDescription(itm))
            Else
                remaingItems.Add(itm)
            End If
        Next

        If remaingItems.Count > 0 Then
            ' Find searches the live tree, so a node added earlier in a pass is visible to later
            ' items. If C (parent B) precedes B (parent A), C attaches on the second pass; if it
            ' follows B, both attach on the first.
            Do
                Dim countBefore = remaingItems.Count
                remaingItems = AddChildren(remaingItems)
                ' A pass that attaches nothing means the leftover items' parents never appear, so
                ' those items are left out of the tree.
                If remaingItems.Count = countBefore Then Exit Do
            Loop While remaingItems.Count > 0
        End If
    End Sub

    ''' <summary>
    ''' The label falls back from description to section_name to section_id.
    ''' </summary>
    Private Function GetDescription(ObjectTreeModel As ObjectTreeModelList) As String
        Dim itemDetails As String = ObjectTreeModel.description
        If String.IsNullOrEmpty(itemDetails) Then
            itemDetails = ObjectTreeModel.section_name
            If String.IsNullOrEmpty(itemDetails) Then
                itemDetails = ObjectTreeModel.section_id
            End If
        End If

        If ObjectTreeModel.is_filter Then
            itemDetails = String.Format("(Filter) {0}", itemDetails)
        End If
        Return itemDetails
    End Function

    Private Function AddChildren(remaingItems As List(Of ObjectTreeModelList)) As List(Of ObjectTreeModelList)

        Dim itemsLeft = New List(Of ObjectTreeModelList)()
        For Each item In remaingItems
            ' Node keys are section_ids, and the `True` argument searches every level, not just
            ' the roots.
            Dim parentNode As TreeNode = treeResult.Nodes.Find(item.parent_id, True).FirstOrDefault()
            If parentNode IsNot Nothing Then
                Dim id = item.section_id
                ' Skips an id already present anywhere below this parent, so duplicates are not
                ' added twice.
                Dim cNode As TreeNode = parentNode.Nodes.Find(id, True).FirstOrDefault()
                If cNode Is Nothing Then
                    parentNode.Nodes.Add(id, GetDescription(item))
                End If
            Else
                itemsLeft.Add(item)
            End If
        Next

        Return itemsLeft
    End Function


    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Clear()
        Try

            Dim Token = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then

                Dim param1 As New ObjectIdParameter(Of Decimal)(numObjectId.Value)

                Dim iXRCResponse As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(param1, "Objects/ObjectTree?", "", False)

                ' A missing body is treated as an error response.
                If iXRCResponse.Body IsNot Nothing Then
                    '(Optional) Display Raw Json
                    txtJSON.Text = JToken.Parse(iXRCResponse.Body).ToString(Formatting.Indented)

                    'Iterate through our raw list
                    Dim ObjectTreeLst = JsonConvert.DeserializeObject(Of List(Of ObjectTreeModelList))(iXRCResponse.Body)
                    If ObjectTreeLst IsNot Nothing Then
                        ' PopulateNode clears the tree first, so each run replaces the previous
                        ' result.
                        treeViewItems = ObjectTreeLst
                        PopulateNode()
                    End If
                Else
                    'Errors returned in the Body of the Response are Base64 Encoded
                    MsgBox(Helpers.GetErrorMessage(iXRCResponse), vbInformation, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", vbInformation, g_ApplicationTile)
            End If
        Catch ex As Exception
            ' The inner exception is reported when present, otherwise the exception itself.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, vbExclamation, g_ApplicationTile)
            Else
                MsgBox(ex.ToString, vbExclamation, g_ApplicationTile)
            End If
        End Try
    End Sub


End Class
