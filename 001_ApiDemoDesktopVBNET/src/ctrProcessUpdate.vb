' Loads a record's property-card fields from the API into a grid, lets the user type new values,
' and posts them back as an update along with an optional thumbnail file. Get Fields runs
' LoadFields, which fetches groups and fields for the object id and record guid, flattens them
' into a DataTable and adds an editable Values column prefilled from saved values. Execute reads
' that grid and sends a key/value pair for each row whose Values cell is filled. Both paths write
' the response JSON, indented, into txtJSON. A mouse-down on a grid cell stores the text from
' Helpers.GetCopyCellGrid for the context-menu copy.
Imports Newtonsoft.Json

Public Class ctrProcessUpdate
    ''' <summary>
    ''' One entry of the update's fields list: key comes from the row's system_name cell and value
    ''' from its Values cell.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Text captured at the last grid mouse-down. An empty string means there is nothing to copy.
    ''' </summary>
    Dim m_strSelectedCell As String = ""
    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The Handles clause already wires this handler, so removing it before adding it leaves
        ' exactly one subscription, even if Load runs again.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown

        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)

    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Skipping empty text matters because Clipboard.SetText throws on a null or empty string.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub
    ''' <summary>
    ''' Only the chosen path is kept in tblThumbnail. The file is read into bytes later, when
    ''' Execute builds its parameters.
    ''' </summary>
    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim openFileDialog As New OpenFileDialog With {
            .InitialDirectory = "C:\",
            .Title = "Select an Image File",
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True,
            .ReadOnlyChecked = True,
            .ShowReadOnly = True
        }

        If openFileDialog.ShowDialog() = DialogResult.OK Then
            tblThumbnail.Text = openFileDialog.FileName
        End If
    End Sub
    Private Sub lblThumbnail_Click(sender As Object, e As EventArgs) Handles lblThumbnail.Click

    End Sub

    Private Sub tblThumbnail_TextChanged(sender As Object, e As EventArgs) Handles tblThumbnail.TextChanged

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""

        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim lstFields As New List(Of PropertyCardFieldsParameters)

                ' Rows with a blank Values cell are left out, so the server receives only filled
                ' fields. For example, with five rows where two have values, two pairs are sent. A
                ' new DBNull cell gives an empty string from ToString and counts as blank.
                For Each row As DataGridViewRow In grdResult.Rows
                    ' Check if the value is not null and convert it to string
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString()) Then
                        lstFields.Add(New PropertyCardFieldsParameters() With {
                            .key = row.Cells("system_name").Value.ToString(),
                            .value = row.Cells("Values").Value.ToString()
                        })
                    End If
                Next

                ' Thumbnail bytes come from FileExtensions.ToFileBytes on whatever path is in
                ' tblThumbnail when Execute runs.
                Dim Params = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .thumbnail = FileExtensions.ToFileBytes(tblThumbnail.Text), .fields = lstFields}
                ' Unlike LoadFields, this call passes True and reads the reply from ResultInsert,
                ' an HTTP response whose content is read as a string below.
                Dim objResult = Await Helpers.GetResponse(Of Object)(Params, "PropertyCard/UpdateProcess", "", True)
                If Not objResult.ResultInsert Is Nothing Then
                    Dim strBody = Await objResult.ResultInsert.Content.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(strBody) Then
                        ' JToken.Parse throws on a body that is not JSON. The outer Catch then
                        ' shows the exception message instead of the result.
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(strBody).ToString(Newtonsoft.Json.Formatting.Indented)
                        Dim apiResponse = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strBody)

                        If Not apiResponse Is Nothing Then
                            ' The icon follows the Success flag, so a failed update still shows
                            ' the server's message, with the error icon.
                            MessageBox.Show(apiResponse.Message, g_ApplicationTile, MessageBoxButtons.OK, If(apiResponse.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the GroupsAndFieldsSettings response. Execute depends on the grid
    ''' columns created here (system_name and Values).
    ''' </summary>
    Private Async Sub LoadFields()
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim Params = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .field_group_id = -1}
                Dim objResult As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(Params, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                ' A null or empty body is treated as a failure, and the grid keeps its previous
                ' contents.
                If Not objResult.Body Is Nothing AndAlso objResult.Body <> "" Then

                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(objResult.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    Dim apiResponse As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(objResult.Body)

                    ' SelectMany merges the properties of every group into one flat list of
                    ' fields.
                    Dim lstFields As List(Of PropertyFieldResourcesModel) = apiResponse.SelectMany(Function(x) x.properties).ToList()
                    If Not lstFields Is Nothing AndAlso lstFields.Any() Then
                        ' Fields whose system_name is empty are dropped. In Visual Basic a Nothing
                        ' string also equals "", so null names are removed too and never become
                        ' empty keys at Execute.
                        Dim dtSource As DataTable = Helpers.ConvertToDataTable(lstFields.Where(Function(x) x.system_name <> "").ToList(), "")
                        ' Values is added after conversion, so every row starts with DBNull in it
                        ' until the saved value is copied in.
                        dtSource.Columns.Add("Values", GetType(String))
                        grdResult.DataSource = dtSource

                        grdResult.ReadOnly = False

                        ' Every column is hidden first, so only the columns named in the loop
                        ' below end up visible.
                        For Each column As DataGridViewColumn In grdResult.Columns
                            column.Visible = False
                        Next

                        ' Prefilling Values from saved_value means Execute sends these unchanged
                        ' values back together with the user's edits.
                        For Each row As DataGridViewRow In grdResult.Rows
                            ' Check if the value is not null and convert it to string
                            If Not String.IsNullOrWhiteSpace(row.Cells("saved_value").Value.ToString()) Then
                                row.Cells("Values").Value = row.Cells("saved_value").Value
                            End If
                        Next

                        ' Values becomes the only editable visible column, and type_id,
                        ' display_name, system_name, is_system and required are shown read-only.
                        For Each coll As DataGridViewColumn In grdResult.Columns
                            grdResult.Columns("Values").ReadOnly = False
                            grdResult.Columns("Values").Visible = True
                            grdResult.Columns("type_id").ReadOnly = True
                            grdResult.Columns("type_id").Visible = True
                            grdResult.Columns("display_name").ReadOnly = True
                            grdResult.Columns("display_name").Visible = True
                            grdResult.Columns("system_name").ReadOnly = True
                            grdResult.Columns("system_name").Visible = True
                            grdResult.Columns("is_system").ReadOnly = True
                            grdResult.Columns("is_system").Visible = True
                            grdResult.Columns("required").ReadOnly = True
                            grdResult.Columns("required").Visible = True
                        Next
                    End If


                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' LoadFields is an Async Sub and is not awaited. Its errors are handled by its own Try
        ' block, not here.
        LoadFields()
    End Sub

End Class
