' Loads a module's object structure from the web service, shows the raw reply as indented JSON and
' builds a tree from its flat list of items linked by parent ids. Get All first asks the module
' list whether the chosen module is the documents module, and keeps that answer in a field. The
' answer decides whether nodes load lazily. In that mode, nodes with children get an empty
' placeholder child, and expanding a node asks for the next level of its section and merges the
' reply into the existing tree. Node keys are section ids, and parents are found by those keys.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web
Imports System.Net.Http
Imports System.Drawing

Public Class ctrObjectStructure
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Holds the last list the service returned; each reply replaces it before PopulateNode builds
    ''' nodes from it.
    ''' </summary>
    Dim treeViewItems = New List(Of ObjectTreeModelList)
    ''' <summary>
    ''' Set by each Get All from CheckForDocuments; expansions fetch children and placeholders are
    ''' added only while it is True.
    ''' </summary>
    Dim isDocuments = False
#Region "Tree"
    Private Sub treeResult_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles treeResult.BeforeExpand
        Dim selectedNode As TreeNode = e.Node
        Dim ModuleId As Decimal = numModuleId.Value

        If isDocuments Then
            ' Nodes are added with their section id as key, so the node name is the section whose
            ' children are requested.
            Dim sectionId As String = selectedNode.Name
            Dim level As Integer = selectedNode.Level + 1
            txtSectionId.Text = sectionId
            numLevel.Enabled = False
            numLevel.Text = CStr(level)
            ' True keeps the current tree. The call is not awaited, so the loop below runs once
            ' the request is under way and removes the empty placeholder from AddEmptyNode before
            ' the real children arrive.
            PopulateNodeOnDemand(ModuleId, sectionId, level, True)
            For Each objTreeNode As TreeNode In selectedNode.Nodes
                If objTreeNode IsNot Nothing Then
                    If objTreeNode.Text = "" Then
                        objTreeNode.Remove()
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub PopulateNode()
        If treeViewItems.Count > 0 Then
            Dim remaingItems = New List(Of ObjectTreeModelList)
            For Each item As ObjectTreeModelList In treeViewItems
                Dim parentid = item.parent_id
                ' An item is a root when its parent id is missing or is one of these three
                ' markers. Roots are added without checking for an existing key, unlike children
                ' in AddChildren.
                If parentid Is Nothing Or parentid = "-1" Or parentid = "0" Or parentid = "object-1" Then
                    treeResult.Nodes.Add(item.section_id, GetDescription(item))
                Else
                    remaingItems.Add(item)
                End If
            Next
            If remaingItems.Count > 0 Then
                ' Each pass attaches only items whose parent node is already in the tree, so the
                ' service may list children before parents; for example, a grandchild listed first
                ' is placed on the second pass. The loop stops when a pass places nothing, so items
                ' whose parent never appears are left out.
                Do
                    Dim pendingCount = remaingItems.Count
                    remaingItems = AddChildren(remaingItems)
                    If remaingItems.Count = pendingCount Then Exit Do
                Loop While remaingItems.Count > 0
            End If
        End If
    End Sub
    Private Function AddChildren(remaingItems As List(Of ObjectTreeModelList)) As List(Of ObjectTreeModelList)
        Dim NewRemaingItems = New List(Of ObjectTreeModelList)
        For Each item As ObjectTreeModelList In remaingItems
            ' Searches the whole tree, so a parent at any depth is found; the first node with that
            ' key is used.
            Dim parentnode = treeResult.Nodes.Find(item.parent_id, True).FirstOrDefault()
            If parentnode IsNot Nothing Then
                Dim key = item.section_id
                ' Skips an item already under this parent, so an on-demand reply that repeats
                ' known children adds no duplicates.
                Dim node = parentnode.Nodes.Find(key, True).FirstOrDefault()
                If node Is Nothing Then
                    parentnode.Nodes.Add(key, GetDescription(item))
                End If
                AddEmptyNode(item, parentnode)
            Else
                ' Left for the next pass in PopulateNode.
                NewRemaingItems.Add(item)
            End If
        Next
        Return NewRemaingItems
    End Function
    ''' <summary>
    ''' Falls back from description to section name to section id; for example, an empty description
    ''' with section name "Invoices" gives "Invoices".
    ''' </summary>
    Private Function GetDescription(ObjectTreeModel As ObjectTreeModelList) As String
        Dim description = ObjectTreeModel.description
        If String.IsNullOrEmpty(description) Then
            description = ObjectTreeModel.section_name
            If String.IsNullOrEmpty(description) Then
                description = ObjectTreeModel.section_id
            End If
        End If
        Return description
    End Function
    Private Sub AddEmptyNode(item As ObjectTreeModelList, ByVal parentnode As TreeNode)
        ' Placeholders are added only in documents mode and only when the parent is not a root
        ' node, so first-level children get none.
        If isDocuments And parentnode.Level > 0 Then
            Dim node = parentnode.Nodes.Find(item.section_id, True).FirstOrDefault()
            If item.has_children And node.Nodes.Count = 0 Then
                ' An empty-text child makes the node expandable; BeforeExpand later removes it by
                ' that empty text.
                node.Nodes.Add(New TreeNode(""))
            End If
        End If
    End Sub
#End Region

#Region "GET"
    Private Async Sub btnGetAll_Click(sender As Object, e As EventArgs) Handles btnGetAll.Click
        Dim populating = False
        Try
            Helpers.ShowLoading(True, Me)
            If Not String.IsNullOrEmpty(Helpers.UToken) Then
                isDocuments = Await CheckForDocuments(numModuleId.Value)
                If isDocuments Then
                    numLevel.Enabled = True
                Else
                    numLevel.Enabled = False
                End If
                ' CheckForDocuments has just cleared the section id box. False clears the tree
                ' before the reply is added.
                PopulateNodeOnDemand(numModuleId.Value, txtSectionId.Text, numLevel.Value, False)
                ' The load hides the loading indicator itself once its data has arrived.
                populating = True
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            ' Shows the whole inner exception, stack trace included, when there is one.
            ' CheckForDocuments catches nothing, so its errors end up here.
            If Not ex.InnerException Is Nothing Then
                MsgBox(ex.InnerException.ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        Finally
            If Not populating Then Helpers.ShowLoading(False, Me)
        End Try
    End Sub
    Private Async Sub PopulateNodeOnDemand(ByVal moduleId As Integer, ByVal sectionId As String, ByVal level As Integer, onDemand As Boolean)
        Dim parameters = New With {.module_id = moduleId, .section_id = sectionId, .level = level}
        Dim response As AsyncMethods.WebRequest.Response

        Try
            response = Await Helpers.GetResponse(Of Object)(parameters, "Objects/ObjectStructure?", "", False)

            ' A null body marks a failed call, and GetErrorMessage supplies the text shown.
            If response.Body IsNot Nothing Then
                txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)
                Dim items = JsonConvert.DeserializeObject(Of List(Of ObjectTreeModelList))(response.Body)
                If items IsNot Nothing Then
                    ' A full load starts from an empty tree, while an on-demand load adds to the
                    ' nodes already shown.
                    If Not onDemand Then
                        treeResult.Nodes.Clear()
                    End If
                    treeViewItems = items
                    PopulateNode()
                End If
            Else
                MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
        Finally
            ' Hides the loading indicator that btnGetAll_Click left on.
            Helpers.ShowLoading(False, Me)
        End Try
    End Sub
    Private Async Function CheckForDocuments(ByVal moduleId As Integer) As Task(Of Boolean)
        ' Cleared before the request, so the full load that follows sends an empty section id.
        txtSectionId.Text = ""
        Dim response = Await Helpers.GetResponse(Of Object)(Nothing, "Objects/Modules?", "", False)
        If response.Body IsNot Nothing Then
            Dim items As List(Of ItemsModel) = JsonConvert.DeserializeObject(Of List(Of ItemsModel))(response.Body)
            If items IsNot Nothing AndAlso items.Count > 0 Then
                ' Matches on id alone. The module counts as the documents module only if its key
                ' is exactly "ModuleName-Documents"; a missing module, an empty list or a null
                ' body all give False.
                Dim keys = items.Where(Function(m) m.id = moduleId).FirstOrDefault()
                If keys IsNot Nothing Then
                    If keys.key = "ModuleName-Documents" Then
                        Return True
                    End If
                End If
            End If
        End If
        Return False
    End Function
#End Region

End Class
