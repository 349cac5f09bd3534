' Fetches shortcuts from the "Objects/Shortcuts?" endpoint, shows the raw reply as indented JSON
' and rebuilds a two-level tree from the deserialized list. The click handler stores the parsed
' list in treeViewItems before calling PopulateNode, so the tree mirrors the last response that
' deserialized to a list.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrShortcuts

    Dim Helpers As New Helpers

    Dim treeViewItems As New List(Of ShortcutsResourceModel)

    ''' <summary>
    ''' Clears the tree, then adds one root per top-level shortcut and one child per entry in its
    ''' shortcutsobject, each keyed by shortcut_id; deeper levels are not shown.
    ''' </summary>
    Private Sub PopulateNode()

        treeResult.Nodes.Clear()

        For Each item In treeViewItems
            Dim mainNodes As TreeNode = treeResult.Nodes.Add(item.shortcut_id.ToString, item.display_name)
            For Each item2 In item.shortcutsobject
                mainNodes.Nodes.Add(item2.shortcut_id.ToString, item2.display_name)
            Next
        Next

    End Sub

    Private Sub ctrShortcuts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With cmbIncludeEmailFolders.Items
            .Clear()
            .Add("True")
            .Add("False")
        End With

        ' Index 1 selects "False", so email folders are excluded by default.
        cmbIncludeEmailFolders.SelectedIndex = 1

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        txtJSON.Clear()

        Try
            Dim uToken As String = Helpers.UToken

            If String.IsNullOrEmpty(uToken) = False Then

                ' Empty combo text falls back to "false". Any text other than "True" or "False"
                ' makes Convert.ToBoolean throw, and the Catch then shows the error.
                Dim mIncludeEmailFolders As Boolean = Convert.ToBoolean(If(cmbIncludeEmailFolders.Text = "", "false", cmbIncludeEmailFolders.Text))

                Dim reqParams As New RequestParameter(Of Boolean)(mIncludeEmailFolders)

                Dim wres As AsyncMethods.WebRequest.Response = Await (Helpers.GetResponse(Of Object)(reqParams, "Objects/Shortcuts?", "", False))

                If wres.Body IsNot Nothing Then

                    'JSON
                    txtJSON.Text = JToken.Parse(wres.Body).ToString(Formatting.Indented)

                    'JSON to result model objects
                    Dim result As List(Of ShortcutsResourceModel) = JsonConvert.DeserializeObject(Of List(Of ShortcutsResourceModel))(wres.Body)

                    ' A body of literal "null" deserializes to Nothing; the old tree is kept and
                    ' the error text is shown.
                    If result IsNot Nothing Then
                        treeViewItems = result
                        'Populate the tree view
                        PopulateNode()
                    Else
                        MsgBox(Helpers.GetErrorMessage(wres), vbInformation, g_ApplicationTile)
                    End If

                End If

            Else
                MsgBox("You must provide a valid Token!", vbInformation, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' Shows the full inner exception text when there is one, otherwise only the outer
            ' message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, vbExclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, vbExclamation, g_ApplicationTile)
            End If
        End Try

    End Sub

End Class
