' Fetches the users-and-groups list when a token is set, shows the raw JSON indented in a text box
' and binds the deserialized list to a grid. A mouse-down handler on the grid stores a cell value
' from Helpers.GetCopyCellGrid, and the copy menu item later puts that stored value on the
' clipboard.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrGetUserAndGroups
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Shared between the mouse-down handler and the copy menu; an empty value means nothing is
    ''' copied.
    ''' </summary>
    Dim m_strSelectedCell As String = ""

    Private Sub ctrGetUserAndGroups_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Add handers for a custom written context menu
        RemoveHandler grdResult.CellMouseDown, AddressOf Me.grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf Me.grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        'Get a cell value
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Async Sub menuCopySelectedValue1_Click(sender As Object, e As EventArgs) Handles menuCopySelectedValue1.Click
        'Copy the selected cell value to the clipboard
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        'Clear dataGridView 
        txtJSON.Clear()
        ' Dropping old columns keeps the previous result's layout from mixing with the new
        ' binding.
        grdResult.Columns.Clear()

        Try
            Dim strToken As String = Helpers.UToken

            'Check for a valid token
            If Not String.IsNullOrEmpty(strToken) Then
                Dim objResponse As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(Nothing, "UsersAndGroups/GetUsersAndGroups?", "", False)

                ' A missing body is treated as a failed call, and the response itself supplies the
                ' error text.
                If Not objResponse.Body Is Nothing Then
                    txtJSON.Text = JToken.Parse(objResponse.Body).ToString(Formatting.Indented)

                    Dim listUsers As List(Of UsersAndGroupsResourceModel) =
                        JsonConvert.DeserializeObject(Of List(Of UsersAndGroupsResourceModel))(objResponse.Body)

                    If Not listUsers Is Nothing Then
                        If listUsers.Capacity > 0 Then
                            ' The list becomes a DataTable named "UsersAndGroups" for grid
                            ' binding.
                            grdResult.DataSource = Helpers.ConvertToDataTable(listUsers, "UsersAndGroups")
                        End If
                    End If
                Else
                    MessageBox.Show(Helpers.GetErrorMessage(objResponse), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch exp As Exception
            ' Request, parse and deserialize failures all end here as a warning.
            MessageBox.Show(exp.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
