' Loads a project's property-card fields from the API into an editable grid, lets the user fill in
' values and choose a thumbnail file, and sends the filled values back as a project update.
' LoadFields, started by the Get Fields button, binds grdResult to a DataTable with an added
' "Values" column. btnExecute_Click later reads system_name and Values from that same grid, so
' fields must be loaded before an update carries any values. Both API calls stop early when
' Helpers.UToken is empty, and both show the raw JSON reply in txtJSON. A mouse-down on a cell
' stores text from Helpers.GetCopyCellGrid, and clicking the context menu copies that text to the
' clipboard.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrProjectUpdate

    ''' <summary>
    ''' One entry of the update body's fields list: key holds the row's system_name and value holds
    ''' the text the user typed in Values.
    ''' </summary>
    Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    Dim Helpers As New Helpers
    ''' <summary>
    ''' Cell text captured on the last mouse-down; the empty string means there is nothing to copy.
    ''' </summary>
    Private m_strSelectedCell As String = ""

#Region "   GRID EVENT   "

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handler before adding it stops repeated Load events from stacking extra
        ' subscriptions.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText rejects null or empty text, so an empty selection is skipped.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

#End Region

#Region "   BROWSE EVENT   "

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim l_OpenFile As OpenFileDialog = New OpenFileDialog()

        l_OpenFile.InitialDirectory = "C:\"
        l_OpenFile.Title = "Select an Image File"
        l_OpenFile.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*"
        l_OpenFile.CheckFileExists = True
        l_OpenFile.CheckPathExists = True
        l_OpenFile.RestoreDirectory = True
        l_OpenFile.ReadOnlyChecked = True
        l_OpenFile.ShowReadOnly = True

        If l_OpenFile.ShowDialog() = DialogResult.OK Then
            ' Only the path is kept here; the file is read into bytes when the update is sent.
            tblThumbnail.Text = l_OpenFile.FileName
        End If
    End Sub

#End Region

#Region "   UPDATE PROJECT   "

    ' UPDATE PROJECT
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        txtJSON.Text = ""

        Try

            Dim g_UserToken As String = Helpers.UToken

            If String.IsNullOrEmpty(g_UserToken) Then
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            Dim ListOfProperties As New List(Of PropertyCardFieldsParameters)
            ' A row whose Values text is empty or whitespace is left out of the update.
            For Each row As DataGridViewRow In grdResult.Rows

                If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString) Then
                    ListOfProperties.Add(New PropertyCardFieldsParameters With {.key = row.Cells("system_name").Value.ToString, .value = row.Cells("Values").Value.ToString})
                End If

            Next

            ' thumbnail is the byte content of the chosen file, produced by the ToFileBytes
            ' extension on the path text.
            Dim _body = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .thumbnail = tblThumbnail.Text.ToFileBytes, .fields = ListOfProperties}
            ' Passing True means the reply is read from ResultInsert's HTTP content, whereas
            ' LoadFields passes False and reads Body.
            Dim _response = Await Helpers.GetResponse(Of Object)(_body, "PropertyCard/UpdateProject", "", True)

            If _response.ResultInsert IsNot Nothing Then
                Dim _httpContent = _response.ResultInsert.Content

                Dim _resultInsert As String = Await _httpContent.ReadAsStringAsync

                If Not String.IsNullOrEmpty(_resultInsert) Then

                    ' JToken.Parse throws on a reply that is not JSON, and the Catch below reports
                    ' that exception.
                    txtJSON.Text = JToken.Parse(_resultInsert).ToString(Formatting.Indented)

                    Dim _responseModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(_resultInsert)
                    If _responseModel IsNot Nothing Then
                        ' The icon depends on the reply's Success flag: Information when it is
                        ' true, Error when it is false.
                        MessageBox.Show(_responseModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(_responseModel.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                    End If

                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            Else
                MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

#End Region

#Region "   LOAD FIELDS   "

    Private Async Sub LoadFields()

        ' LOAD PROPERTY CARD FIELDS
        Try

            'Calling API...
            Dim g_UserToken As String = Helpers.UToken

            If String.IsNullOrEmpty(g_UserToken) Then
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            Dim _jsonBody = New With {.object_id = CDec(numObjectId.Value), .record_guid = txtRecordGuid.Text, .field_group_id = -1}
            Dim _response = Await Helpers.GetResponse(Of Object)(_jsonBody, "PropertyCard/GroupsAndFieldsSettings?", "", False)

            If _response.Body IsNot Nothing AndAlso _response.Body <> "" Then

                txtJSON.Text = JToken.Parse(_response.Body).ToString(Formatting.Indented)

                Dim _responseList = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(_response.Body)
                Dim _properties = _responseList.SelectMany(Function(x) x.properties).ToList

                If _properties IsNot Nothing AndAlso _properties.Any Then

                    ' Properties with an empty system_name are dropped because system_name becomes
                    ' the key in the update. The added Values column holds what the user types.
                    Dim _dt As DataTable = Helpers.ConvertToDataTable(_properties.Where(Function(x) x.system_name <> "").ToList, "")
                    _dt.Columns.Add("Values", GetType(String))

                    grdResult.DataSource = _dt
                    grdResult.ReadOnly = False

                    ' Every column is hidden first, and the loop further down shows only the
                    ' chosen ones.
                    For Each _col As DataGridViewColumn In grdResult.Columns
                        _col.Visible = False
                    Next

                    For Each _row As DataGridViewRow In grdResult.Rows
                        ' Copying saved_value into Values shows the stored value. Unless the user
                        ' clears it, that value is sent again on update.
                        If Not String.IsNullOrWhiteSpace(_row.Cells("saved_value").Value.ToString) Then
                            _row.Cells("Values").Value = _row.Cells("saved_value").Value
                        End If
                    Next

                    ' Values is the only editable column; type_id, display_name, system_name,
                    ' is_system and required are shown read-only.
                    For Each _col As DataGridViewColumn In grdResult.Columns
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
                MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' LoadFields is an Async Sub and is not awaited; its errors are reported by its own Try
        ' block.
        LoadFields()
    End Sub

#End Region

End Class
