' Queries a BOM where-used endpoint for a key and shows the returned rows both as indented JSON
' and as a tree whose links come from each row's p_key_id pointing at another row's key_id.
' btnExecute_Click replaces treeViewItems with the response and builds the tree from its roots
' through the recursive PopulateTreeView. treeResult_BeforeExpand fetches again for the expanded
' node's key, appends those rows to treeViewItems, attaches direct children itself and leaves the
' rest to repeated AddChildren passes. The lists and the stored version are reset or set by each
' Execute and then read by every later expansion.
Imports AsyncMethods
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Public Class ctrWhereUsedSingleLevel
    Private ReadOnly Helpers As New Helpers()
    ''' <summary>
    ''' Every row received so far: Execute replaces the list and each expansion appends to it, so a
    ''' lookup by key_id returns the earliest matching row.
    ''' </summary>
    Dim treeViewItems As New List(Of BomGridViewModel)
    ''' <summary>
    ''' Key ids already placed in the tree, so the same row is not added twice; Execute and each
    ''' expansion start it afresh.
    ''' </summary>
    Dim itemInserted As New List(Of String)
    Dim parentNode As TreeNode = Nothing
    Dim remainItems As New List(Of BomGridViewModel)
    ''' <summary>
    ''' Keys of nodes whose children were already fetched, so expanding the same node again makes no
    ''' further request until the next Execute.
    ''' </summary>
    Dim expanded As New List(Of String)
    ''' <summary>
    ''' Version sent by the last Execute, after negatives are mapped to -100; expansions must use
    ''' the same value.
    ''' </summary>
    Dim version As Decimal


    ''' <summary>
    ''' Adds each row whose parent key equals parentId, at the root when parentNode is Nothing, then
    ''' recurses into that row's key. With rows X (empty parent) and Y (parent X), Execute adds X,
    ''' this call adds Y under X, and the recursion into Y finds no rows.
    ''' </summary>
    Private Sub PopulateTreeView(parentId As String, parentNode As TreeNode)
        Dim parentTreeRem = treeViewItems.Where(Function(f) f.p_key_id = parentId).ToList()
        For Each item In parentTreeRem
            Dim newTreeNode As TreeNode
            Dim newNodeName = $"{item.system_obj_nbs} - ({item.system_obj_description})"
            If parentNode Is Nothing Then
                newTreeNode = treeResult.Nodes.Add(item.key_id, newNodeName)
            Else
                newTreeNode = parentNode.Nodes.Add(item.key_id, newNodeName)
            End If
            ' Recording the key stops Execute's outer loop from adding this row again as a root.
            itemInserted.Add(item.key_id)
            PopulateTreeView(item.key_id, newTreeNode)
        Next
    End Sub

    ''' <summary>
    ''' One placement pass: a row whose parent key exists anywhere in the tree goes under the first
    ''' such node, and a row whose parent is not yet present is returned for the next pass. With A
    ''' in the tree and input [C under B, B under A], pass one places B and returns [C], and pass
    ''' two places C and returns an empty list.
    ''' </summary>
    Private Function AddChildren(remaingItems As List(Of BomGridViewModel)) As List(Of BomGridViewModel)
        Dim returnList = New List(Of BomGridViewModel)
        For Each treeItem In remaingItems
            Dim findNode = treeResult.Nodes.Find(treeItem.p_key_id, True).FirstOrDefault()
            If findNode IsNot Nothing Then
                ' Passing True searches all descendants of the parent node, not just its direct
                ' children.
                Dim findChildrenInNode = findNode.Nodes.Find(treeItem.key_id, True).FirstOrDefault()
                If findChildrenInNode Is Nothing Then
                    findNode.Nodes.Add(treeItem.key_id, $"{treeItem.system_obj_nbs} - ({treeItem.system_obj_description})")
                End If
            Else
                returnList.Add(treeItem)
            End If
        Next
        ' If a pass placed nothing, the rows can never be placed, so an empty list is returned to
        ' end the caller's loop.
        If returnList.Count = remaingItems.Count Then
            Return New List(Of BomGridViewModel)
        Else
            Return returnList
        End If


    End Function


    ''' <summary>
    ''' Button, painting and loading indicator are turned off here and restored in Finally on every
    ''' path.
    ''' </summary>
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""
        treeResult.Nodes.Clear()
        btnExecute.Enabled = False
        treeResult.BeginUpdate()
        itemInserted = New List(Of String)
        expanded = New List(Of String)
        Helpers.ShowLoading(True, Me)
        Try
            Dim UToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(UToken) Then
                Dim keyVal = txtKey.Text
                If keyVal IsNot Nothing AndAlso keyVal <> "" Then
                    Dim versionVal = numVersion.Value
                    ' Negative versions become -100; the expand handler uses the same mapping so
                    ' the two values stay comparable.
                    If versionVal < 0 Then
                        versionVal = -100
                    End If
                    version = versionVal
                    Dim request = New With {.key = keyVal, .object_id = numObjectId.Value, .record_id = numRecordId.Value, .version = versionVal}
                    Dim postResult = Await Helpers.GetResponse(Of Object)(request, "BOM/WhereUsedFromParentKey?", "", False)

                    ' A missing body counts as a failure, and its message comes from
                    ' GetErrorMessage.
                    If postResult.Body IsNot Nothing Then
                        txtJSON.Text = JToken.Parse(postResult.Body).ToString(Formatting.Indented)

                        Dim resData = JsonConvert.DeserializeObject(Of List(Of BomGridViewModel))(postResult.Body)

                        If resData IsNot Nothing Then
                            If resData.Capacity > 0 Then
                                treeViewItems = resData

                                ' Rows already reached through an earlier root are skipped, so
                                ' only rows not yet placed start a new root.
                                For Each treeItem In treeViewItems
                                    Dim newNodeName = $"{treeItem.system_obj_nbs} - ({treeItem.system_obj_description})"
                                    If Not itemInserted.Contains(treeItem.key_id) Then
                                        parentNode = treeResult.Nodes.Add(treeItem.key_id, newNodeName)
                                        itemInserted.Add(treeItem.key_id)
                                        PopulateTreeView(treeItem.key_id, parentNode)
                                    End If
                                Next
                            End If
                        End If
                    Else
                        MessageBox.Show(Helpers.GetErrorMessage(postResult), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            btnExecute.Enabled = True
            treeResult.EndUpdate()
            Helpers.ShowLoading(False, Me)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for nodes that already show children. Checks that do not wait on the request run
    ''' before the first Await, so setting e.Cancel still takes effect.
    ''' </summary>
    Private Async Sub treeResult_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles treeResult.BeforeExpand
        Try
            Dim currentClickNode = e.Node
            treeResult.BeginUpdate()
            Helpers.ShowLoading(True, Me)
            If currentClickNode.Nodes.Count > 0 Then
                Dim selectedKey = currentClickNode.Name

                ' If the node's key is not among the stored rows, FirstOrDefault returns Nothing
                ' and reading p_key_id throws, which the Catch reports.
                Dim parentKey = treeViewItems.Where(Function(f) f.key_id = selectedKey).FirstOrDefault().p_key_id
                If Not expanded.Contains(selectedKey) Then
                    ' The key is marked before the request, so a failed request is not repeated
                    ' when the same node is expanded again.
                    expanded.Add(selectedKey)
                    If Not String.IsNullOrEmpty(parentKey) Then
                        txtKey.Text = parentKey
                        Dim versionVal = numVersion.Value
                        If versionVal < 0 Then
                            versionVal = -100
                        End If
                        ' Comparing with the version from the last Execute keeps the rows in one
                        ' tree from mixing versions.
                        If version = versionVal Then
                            Dim request = New With {.key = selectedKey, .object_id = numObjectId.Value, .record_id = numRecordId.Value, .version = versionVal}
                            btnExecute.Enabled = False
                            txtJSON.Text = ""
                            Dim postResult = Await Helpers.GetResponse(Of Object)(request, "BOM/WhereUsedFromParentKey?", "", False)

                            If postResult.Body IsNot Nothing Then
                                txtJSON.Text = JToken.Parse(postResult.Body).ToString(Formatting.Indented)

                                Dim resData = JsonConvert.DeserializeObject(Of List(Of BomGridViewModel))(postResult.Body)

                                If resData IsNot Nothing Then
                                    If resData.Count > 0 Then
                                        ' Clearing the node drops its earlier children before the
                                        ' fetched ones are added, and itemInserted then tracks
                                        ' only this response.
                                        itemInserted = New List(Of String)
                                        currentClickNode.Nodes.Clear()
                                        remainItems.Clear()

                                        ' Appending lets later expansions look up the parent keys
                                        ' of these rows.
                                        treeViewItems.AddRange(resData)
                                        'Insert all child

                                        For Each treeItem In resData
                                            If Not itemInserted.Contains(treeItem.key_id) Then
                                                ' Rows are matched against the expanded node's
                                                ' own key. Those rows go
                                                ' directly under the clicked node; the rest are
                                                ' placed by AddChildren.
                                                If (treeItem.p_key_id = selectedKey) Then
                                                    Dim newNodeName = $"{treeItem.system_obj_nbs} - ({treeItem.system_obj_description})"
                                                    currentClickNode.Nodes.Add(treeItem.key_id, newNodeName)
                                                    itemInserted.Add(treeItem.key_id)
                                                Else
                                                    ' Rows belonging deeper in the subtree wait here
                                                    ' until their parent node exists.
                                                    remainItems.Add(treeItem)
                                                End If
                                            End If
                                        Next

                                        'Check for not exists children
                                        If remainItems.Count > 0 Then
                                            ' Repeats placement passes, since each pass can only
                                            ' place rows whose parent is already in the tree.
                                            Do
                                                remainItems = AddChildren(remainItems)
                                            Loop While remainItems.Count > 0
                                        End If
                                        btnExecute.Enabled = True
                                    Else
                                        ' An empty response means the node has no further users,
                                        ' so it is folded back.
                                        currentClickNode.Collapse()
                                    End If
                                End If
                            End If
                        Else
                            e.Cancel = True
                            MessageBox.Show("Version changed! Please reload data with the new Version!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Also re-enables the button when a version mismatch or an error ended the handler
            ' early.
            btnExecute.Enabled = True
            treeResult.EndUpdate()
            Helpers.ShowLoading(False, Me)
        End Try
    End Sub

End Class
