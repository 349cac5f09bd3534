' A user control for editing a record's property-card field values and sending them back. Get
' Fields loads the field settings for the chosen object id and record guid into a grid. Execute
' turns each row with a non-blank value into a key/value pair, adds the bytes of the chosen image
' file and posts the update. Both requests first read the token from the shared Helpers instance
' and stop with a message if it is empty. Both write the raw response, indented, into txtJSON.
' Execute reads the grid's system_name and Values columns, so the grid must be loaded first.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq

Public Class ctrCaseUpdate
    Private Helpers As New Helpers
    Private m_strSelectedCell As String = ""
    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The method also has a Handles clause. Removing before adding keeps repeated Load events
        ' from stacking more than one extra AddHandler subscription.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        ' GetCopyCellGrid gets the cell event and the context menu. The string it returns is what
        ' the menu's Click handler later copies.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' An empty string means no cell text was captured. Clipboard.SetText throws on an empty
        ' string.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim openFileDialog As New OpenFileDialog With {
            .InitialDirectory = "C:\", ' Set the initial directory
            .Title = "Select an Image File",
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*", ' Define file filters
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True, ' Restores the current directory before closing
            .ReadOnlyChecked = True,
            .ShowReadOnly = True
        }

        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' Only the path is stored here. The file's bytes are read when Execute runs, so a file
            ' changed in between is sent as it is then.
            tblThumbnail.Text = openFileDialog.FileName ' Display the selected file path in the TextBox
        End If
    End Sub

    ''' <summary>
    ''' One field update: key carries the row's system_name and value the text from its Values
    ''' column.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim lstParameters As New List(Of PropertyCardFieldsParameters)
                For Each row As DataGridViewRow In grdResult.Rows
                    ' A Values cell that was never filled holds DBNull, whose ToString is "", so
                    ' it counts as blank. For rows with values "5", "" and " ", only the first is
                    ' sent.
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString) Then
                        lstParameters.Add(New PropertyCardFieldsParameters() With {.key = row.Cells("system_name").Value.ToString, .value = row.Cells("Values").Value.ToString})
                    End If
                Next


                ' The thumbnail is read from the text box path at this moment through the
                ' ToFileBytes extension.
                Dim objectParameters = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .thumbnail = tblThumbnail.Text.ToFileBytes(), .fields = lstParameters}
                Dim objRes = Await Helpers.GetResponse(Of Object)(objectParameters, "PropertyCard/UpdateCase", "", True)
                If objRes.ResultInsert IsNot Nothing Then
                    Dim strResult = Await objRes.ResultInsert.Content.ReadAsStringAsync
                    If Not String.IsNullOrEmpty(strResult) Then
                        ' If the body is not JSON, JToken.Parse throws. The Catch shows that
                        ' message and skips the deserialization below.
                        txtJSON.Text = JToken.Parse(strResult).ToString(Formatting.Indented)
                        Dim objModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strResult)
                        ' The icon follows Success: true shows Information, false shows Error. A
                        ' body that deserializes to Nothing shows no message box.
                        If objModel IsNot Nothing Then MessageBox.Show(objModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objModel.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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

    Private Async Sub LoadFields()
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim objectparameters = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .field_group_id = -1}
                ' Unlike Execute, this call passes False as the last argument, and the reply is
                ' read from Body rather than ResultInsert.
                Dim objRes = Await Helpers.GetResponse(Of Object)(objectparameters, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                If objRes.Body IsNot Nothing AndAlso objRes.Body <> "" Then
                    txtJSON.Text = JToken.Parse(objRes.Body).ToString(Formatting.Indented)

                    Dim objBody = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(objRes.Body)
                    ' Flattens the properties of every returned group into a single list of
                    ' fields.
                    Dim nodesList = objBody.SelectMany(Function(x) x.properties).ToList()
                    If nodesList IsNot Nothing Then
                        If nodesList.Any Then
                            ' Fields with an empty system_name are left out, so every row has a
                            ' key for Execute.
                            Dim dt As DataTable = Helpers.ConvertToDataTable(Of PropertyFieldResourcesModel)(nodesList.Where(Function(x) x.system_name <> "").ToList(), "")
                            ' Values is added after the conversion, so it starts as DBNull in
                            ' every row until the saved values are copied in below.
                            dt.Columns.Add("Values", GetType(String))
                            grdResult.DataSource = dt
                            grdResult.ReadOnly = False
                            ' Every column is hidden first; the loop below shows only the six that
                            ' the user works with.
                            For Each column As DataGridViewColumn In grdResult.Columns
                                column.Visible = False
                            Next

                            For Each row As DataGridViewRow In grdResult.Rows
                                ' Prefilling Values with the saved value means unchanged fields
                                ' are sent again on Execute instead of being dropped as blank.
                                If Not String.IsNullOrWhiteSpace(row.Cells("saved_value").Value.ToString) Then
                                    row.Cells("Values").Value = row.Cells("saved_value").Value
                                End If
                            Next

                            ' Each pass sets the same six columns: Values is editable, and the
                            ' five descriptive columns are read-only. All six are visible.
                            For Each column As DataGridViewColumn In grdResult.Columns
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
        ' LoadFields is an Async Sub and is not awaited, so this handler returns at once. Its
        ' errors are shown by LoadFields' own Catch.
        LoadFields()
    End Sub
End Class
