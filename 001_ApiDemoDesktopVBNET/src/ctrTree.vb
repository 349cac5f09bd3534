' Fetches a task tree from a web API and shows it both as indented JSON text and as a two-level
' tree view. The click handler checks for a token, requests the data, stores the deserialized
' list, then rebuilds the tree from it; failures go to message boxes.
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Public Class ctrTree

    Dim Helpers As New Helpers

    ''' <summary>
    ''' PopulateNode reads only this list, so it must be assigned before each rebuild.
    ''' </summary>
    Private treeViewItems As New List(Of FilterTasksModel)

    Private Sub PopulateNode()
        ' Clearing first makes each call replace the whole tree instead of appending duplicates.
        treeResult.Nodes.Clear()

        For Each Item As FilterTasksModel In treeViewItems
            ' The node key is the filter id as text.
            Dim root As TreeNode = treeResult.Nodes.Add(Item.filter_id.ToString, Item.filter_name)

            For Each child As TaskModel In Item.task
                root.Nodes.Add(child.filter_id.ToString, child.filter_name)
            Next

        Next
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        Try
            Dim Token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then
                Dim Response As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(Nothing, "Tasks/Tree?", "", False)
                If Response.Body IsNot Nothing Then
                    txtJSON.Text = JToken.Parse(Response.Body).ToString(Formatting.Indented)

                    Dim Data As List(Of FilterTasksModel) = JsonConvert.DeserializeObject(Of List(Of FilterTasksModel))(Response.Body)

                    If Data IsNot Nothing Then
                        treeViewItems = Data
                        PopulateNode()
                    Else
                        ' A body of JSON null deserializes to Nothing and is reported here.
                        MsgBox(Helpers.GetErrorMessage(Response), MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(Response), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try

    End Sub
End Class
