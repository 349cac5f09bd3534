Imports Newtonsoft.Json

Public Class ctrSpecialObjects

    Private Helpers As New Helpers
    Private treeViewItems As New List(Of SpecialObjectsResourceModel)

    Private Sub PopulateNode()
        'clear the treeview before re-populating
        treeResult.Nodes.Clear()

        For Each x In treeViewItems
            'create each group node as a TreeNode named with the filter Id and Text set to the group name
            Dim m = treeResult.Nodes.Add(x.filter_id.ToString(), x.group_name)

            For Each f In x.filters
                'add each filter to the parent group node
                m.Nodes.Add(f.filter_id.ToString(), f.group_name)
            Next
        Next
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Only the JSON text is cleared here; the tree keeps the previous result until a reply
        ' deserializes, so a reply without a usable list leaves old groups showing.
        txtJSON.Clear()
        Try
            Dim token As String = Helpers.UToken

            If Not String.IsNullOrEmpty(token) Then

                ' The numeric control keeps the id between 1 and 1,000,000.
                Dim objectId As New ObjectIdParameter(Of Decimal)(numObjectId.Value)

                'each of these correspond to the .action/.method in our controller 
                Dim response As AsyncMethods.WebRequest.Response =
                    Await Helpers.GetResponse(Of Object)(
                        objectId,
                        "Objects/SpecialObjects?", "", False)

                If response.Body IsNot Nothing Then

                    'load the JSON result in the TextBox contol
                    txtJSON.Text = Linq.JToken.Parse(response.Body).ToString(Formatting.Indented)

                    'deserialize the response body into a .NET list 
                    Dim specialObjectsResult As List(Of SpecialObjectsResourceModel) =
                        JsonConvert.DeserializeObject(Of List(Of SpecialObjectsResourceModel))(response.Body)

                    ' A body of JSON null deserializes to Nothing; an empty array gives an empty
                    ' list and clears the tree.
                    If specialObjectsResult IsNot Nothing Then
                        treeViewItems = specialObjectsResult
                        PopulateNode()
                    Else
                        MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' The tree is cleared and the inner exception is shown when present; otherwise the
            ' exception itself is shown.
            treeResult.Nodes.Clear()
            MsgBox(If(ex.InnerException, ex).ToString(), MsgBoxStyle.Exclamation, g_ApplicationTile)
        End Try
    End Sub
End Class
