' Calls a where-used endpoint for the object, record and version typed into the form, shows the
' raw JSON indented, and builds a TreeView from the returned rows, linking each row's key_id to
' its parent's p_key_id. The execute click makes a root node for each row not yet placed and fills
' its subtree through PopulateTreeView. Expanding a node with children calls a second endpoint
' keyed by that node, merges the rows into treeViewItems and places them under that node or,
' through repeated AddChildren passes, under any matching node. Shared lists track placed keys and
' already-expanded keys, and the version saved by the last execute must equal the current input
' before an expansion is fetched.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrWhereUsedTopLevels
    ''' <summary>
    ''' Defines an instance of the Helpers class.  
    ''' </summary>
    Private ReadOnly Helpers As New Helpers

    ''' <summary>
    ''' Every row received so far; replaced by a successful execute and extended by each expansion,
    ''' so the key lookup in BeforeExpand can find rows added by earlier expansions.
    ''' </summary>
    Dim treeViewItems As New List(Of BomGridViewModel)
    ''' <summary>
    ''' Keys already turned into nodes in the current load; reset at the start of each execute and
    ''' each expansion load.
    ''' </summary>
    Dim itemInserted As New List(Of String)
    Dim parentNode As TreeNode = Nothing
    Dim remainItems As New List(Of BomGridViewModel)
    ''' <summary>
    ''' Keys of nodes whose expansion was already handled; those nodes are not fetched again until
    ''' the next execute clears the list.
    ''' </summary>
    Dim expanded As New List(Of String)

    ''' <summary>
    ''' Normalized version from the last execute, compared with the current input before any
    ''' expansion fetch.
    ''' </summary>
    Dim version As Decimal

    ''' <summary>
    ''' Bases on parent id and current parent node, populates the Tree View component.
    ''' </summary>
    ''' <param name="parentId">Specifies the parent id provided by the endpoint</param>
    ''' <param name="parentNode">Specifies the current tree view parent node</param>
    Private Sub PopulateTreeView(parentId As String, parentNode As TreeNode)
        Dim childrenTreeNodes As TreeNode
        ' Depth-first: takes every row whose p_key_id equals parentId and recurses into each one;
        ' itemInserted is only written here, not checked.
        Dim childrenItems = treeViewItems.Where(Function(f) f.p_key_id = parentId).ToList()
        For Each item As BomGridViewModel In childrenItems
            Dim txt = String.Format("{0} - ({1})", item.system_obj_nbs, item.system_obj_description)
            If parentNode Is Nothing Then
                ' The key_id becomes the node's Name, which Nodes.Find and the Name lookup in
                ' BeforeExpand depend on.
                childrenTreeNodes = treeResult.Nodes.Add(item.key_id, txt)
            Else
                childrenTreeNodes = parentNode.Nodes.Add(item.key_id, txt)
            End If

            itemInserted.Add(item.key_id)

            Me.PopulateTreeView(item.key_id, childrenTreeNodes)
        Next
    End Sub

    ''' <summary>
    ''' Adds the remaining items under their parent nodes of the Tree View
    ''' </summary>
    ''' <param name="remaingItems">Specifies the items not inserted inside the Tree View component because there is no Parent node</param>
    ''' <returns>List of items whose parent node is not found inside the Tree View component</returns>
    Private Function AddChildren(remaingItems As List(Of BomGridViewModel)) As List(Of BomGridViewModel)
        Dim notInserted As New List(Of BomGridViewModel)

        For Each remainItem As BomGridViewModel In remaingItems
            ' Find with True searches the whole tree by Name, and the row is attached under the
            ' first match.
            Dim parentNode = treeResult.Nodes.Find(remainItem.p_key_id, True).FirstOrDefault()
            If parentNode IsNot Nothing Then
                ' The duplicate check covers only the subtree of that parent node.
                Dim itemNotExists = parentNode.Nodes.Find(remainItem.key_id, True).FirstOrDefault()
                If itemNotExists Is Nothing Then
                    parentNode.Nodes.Add(remainItem.key_id, String.Format("{0} - ({1})", remainItem.system_obj_nbs, remainItem.system_obj_description))
                End If
            Else
                notInserted.Add(remainItem)
            End If
        Next

        ' If this pass placed nothing, an empty list is returned so the caller's loop ends, and
        ' the unplaced rows are dropped. Example: 3 rows with no parent found gives 3 = 3, so the
        ' list is empty; if 1 of 3 is placed, 2 come back for another pass.
        If notInserted.Count = remaingItems.Count Then
            Return New List(Of BomGridViewModel)
        End If

        Return notInserted
    End Function

    ''' <summary>
    ''' Executes the Where Used Top Levels endpoint and gets the data needed
    ''' </summary>
    ''' <param name="sender">Specifies the current sender</param>
    ''' <param name="e">Specifies the current event parameters</param>
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""
        treeResult.Nodes.Clear()

        btnExecute.Enabled = False
        ' Paired with EndUpdate in Finally, so painting resumes even when the request throws.
        treeResult.BeginUpdate()

        itemInserted = New List(Of String)()
        ' Resetting expanded lets nodes be fetched again after a new execute.
        expanded = New List(Of String)()

        Helpers.ShowLoading(True, Me)

        Try
            Dim uToken = Helpers.UToken
            If Not String.IsNullOrEmpty(uToken) Then

                Dim numOfVersion = Me.numVersion.Value
                ' Any negative input is sent and stored as -100; for example, -1 and -7 both
                ' become -100.
                If numOfVersion < 0 Then numOfVersion = -100

                version = numOfVersion

                Dim bData = New With {.object_id = Me.numObjectId.Value, .record_id = Me.numRecordId.Value, .version = numOfVersion}
                Dim response = Await Helpers.GetResponse(Of Object)(bData, "BOM/WhereUsed?", "", False)

                If response.Body IsNot Nothing Then
                    ' JToken.Parse throws on a body that is not JSON, and the Catch block then
                    ' shows that message.
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)

                    Dim bomTree As List(Of BomGridViewModel) = JsonConvert.DeserializeObject(Of List(Of BomGridViewModel))(response.Body)
                    If bomTree IsNot Nothing Then
                        If bomTree.Capacity > 0 Then
                            ' Earlier rows, including those from expansions, are discarded here.
                            treeViewItems = bomTree

                            For Each item As BomGridViewModel In treeViewItems
                                ' Rows already placed under an earlier root by PopulateTreeView
                                ' are skipped; all other rows become roots.
                                If Not itemInserted.Contains(item.key_id) Then
                                    Dim txt = String.Format("{0} - ({1})", item.system_obj_nbs, item.system_obj_description)
                                    parentNode = treeResult.Nodes.Add(item.key_id, txt)

                                    itemInserted.Add(item.key_id)

                                    Me.PopulateTreeView(item.key_id, parentNode)
                                End If
                            Next
                        End If
                    End If
                Else
                    MessageBox.Show(Helpers.GetErrorMessage(response), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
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
    ''' Async Sub: the handler returns to WinForms at the first Await, so the node expands at once
    ''' and its children are replaced when the response arrives.
    ''' </summary>
    Private Async Sub treeResult_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles treeResult.BeforeExpand
        Try
            Dim parentTreeNode = e.Node

            treeResult.BeginUpdate()
            Helpers.ShowLoading(True, Me)

            ' Only nodes that already have children go on to a lookup and fetch.
            If parentTreeNode.Nodes.Count > 0 Then
                Dim keyId As String = parentTreeNode.Name

                Dim parentId = treeViewItems.Where(Function(f) f.key_id = keyId).FirstOrDefault().p_key_id

                ' The key is recorded before the request, so an empty or failed fetch is not
                ' retried until the next execute.
                If Not expanded.Contains(keyId) Then
                    expanded.Add(keyId)

                    ' Rows with an empty p_key_id (the roots from execute) are never fetched again
                    ' and keep the children they already have.
                    If Not String.IsNullOrEmpty(parentId) Then
                        Dim numOfVersion = Me.numVersion.Value
                        If numOfVersion < 0 Then numOfVersion = -100

                        ' Example: after an execute with -3 (stored as -100), an input of -7 still
                        ' matches and the fetch goes ahead, but an input of 2 does not match.
                        If version = numOfVersion Then

                            Dim bData = New With {.key = keyId, .object_id = Me.numObjectId.Value, .record_id = Me.numRecordId.Value, .version = numOfVersion}

                            btnExecute.Enabled = False
                            txtJSON.Text = ""

                            Dim response = Await Helpers.GetResponse(Of Object)(bData, "BOM/WhereUsedFromParentKey?", "", False)
                            If response.Body IsNot Nothing Then
                                txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)

                                Dim bomTree As List(Of BomGridViewModel) = JsonConvert.DeserializeObject(Of List(Of BomGridViewModel))(response.Body)
                                If bomTree IsNot Nothing Then
                                    If bomTree.Count > 0 Then
                                        itemInserted = New List(Of String)()
                                        ' The fetched rows replace the node's current children.
                                        parentTreeNode.Nodes.Clear()

                                        remainItems.Clear()

                                        ' Appending lets nodes added now be found by the key
                                        ' lookup when they are expanded later.
                                        treeViewItems.AddRange(bomTree)

                                        For Each item In bomTree
                                            If Not itemInserted.Contains(item.key_id) Then
                                                ' Only items whose p_key_id equals the expanded
                                                ' node's own key go directly under it. The rest
                                                ' are placed by AddChildren.
                                                If item.p_key_id = keyId Then
                                                    parentTreeNode.Nodes.Add(item.key_id, String.Format("{0} - ({1})", item.system_obj_nbs, item.system_obj_description))
                                                    itemInserted.Add(item.key_id)
                                                Else
                                                    remainItems.Add(item)
                                                End If
                                            End If
                                        Next

                                        ' AddChildren runs until every row is placed or a pass
                                        ' places none, and in both cases the result is an empty
                                        ' list.
                                        If remainItems.Count > 0 Then
                                            Do
                                                remainItems = AddChildren(remainItems)
                                            Loop While remainItems.Count > 0
                                        End If

                                        btnExecute.Enabled = True
                                    Else
                                        ' An empty response folds the node back up.
                                        parentTreeNode.Collapse()
                                    End If
                                End If
                            End If
                        Else
                            ' Cancel takes effect because this branch sets it before any Await.
                            e.Cancel = True

                            MessageBox.Show("Version changed! Please reload data with the new Version!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every path, so the button is enabled again and painting resumes even after
            ' an exception.
            btnExecute.Enabled = True
            treeResult.EndUpdate()

            Helpers.ShowLoading(False, Me)
        End Try
    End Sub
End Class
