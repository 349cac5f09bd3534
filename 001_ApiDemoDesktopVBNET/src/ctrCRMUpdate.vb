' Lets the user load a record's editable fields into a grid, fill in values and an optional
' thumbnail file, and send them as a CRM update. BtnGetFields_Click runs LoadFields, which fetches
' field settings for the object id and record guid, flattens them into the grid and adds an
' editable Values column. btnExecute_Click reads that grid back, so fields must be loaded first
' for the system_name and Values columns to exist. A right-click copy feature shares
' m_strSelectedCell between the grid's mouse handler and the context menu.
Imports System.Net.Http
Imports System.Web
Imports Newtonsoft
Imports Newtonsoft.Json
Public Class ctrCRMUpdate
    Private Helpers As New Helpers

    ''' <summary>
    ''' Set on every grid mouse-down from Helpers.GetCopyCellGrid and read by the context menu
    ''' click; an empty value means nothing is copied.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call. 
    End Sub

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Removing before adding keeps the handler subscribed once even if Load runs again, since
        ' the Handles clause already wires it.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)
    End Sub


    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    ''' <summary>
    ''' One field update sent in the request's fields list: key comes from a row's system_name and
    ''' value from its Values cell.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key() As String
        Public Property value() As String
    End Class

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim fileDialog As New OpenFileDialog() With {
            .InitialDirectory = "C:\",
            .Title = "Select an Image File",
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True,
            .ReadOnlyChecked = True,
            .ShowReadOnly = True
        }
        ' Only the chosen path is stored here; the file itself is read when Execute builds the
        ' request.
        If fileDialog.ShowDialog() = DialogResult.OK Then
            tblThumbnail.Text = fileDialog.FileName
        End If
    End Sub


    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Cleared first so a failed or rejected call does not leave the previous response on
        ' screen.
        txtJSON.Text = ""
        Try
            Dim token As String = Helpers.UToken
            ' Every request path below needs a token, so an empty one stops before any grid
            ' reading or network call.
            If Not String.IsNullOrEmpty(token) Then
                Dim fields As New List(Of PropertyCardFieldsParameters)

                For Each row As DataGridViewRow In grdResult.Rows()
                    ' Rows with a blank Values cell are skipped, so only filled-in fields are
                    ' sent; with three rows where one is blank, fields holds two entries.
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString()) Then
                        fields.Add(New PropertyCardFieldsParameters With {
                            .key = row.Cells("system_name").Value.ToString(),
                            .value = row.Cells("Values").Value.ToString()
                        })
                    End If
                Next

                ' The thumbnail text box is turned into bytes through ToFileBytes, so the path
                ' must point to a readable file or the call throws into the Catch below.
                Dim parameters = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .thumbnail = tblThumbnail.Text.ToFileBytes(), .fields = fields}
                Dim responseData As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(parameters, "PropertyCard/UpdateCRM", "", True)

                ' This call's outcome is read from ResultInsert, while LoadFields reads Body; a
                ' missing ResultInsert is treated as a failure.
                If Not responseData.ResultInsert Is Nothing Then
                    Dim responseContent As HttpContent = responseData.ResultInsert.Content
                    Dim result As String = Await responseContent.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(result) Then
                        ' The raw reply is shown indented before it is interpreted, so the user
                        ' sees it even if deserializing gives no message.
                        txtJSON.Text = (Linq.JToken.Parse(result).ToString(Newtonsoft.Json.Formatting.Indented))
                        Dim respMessage As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(result)
                        If Not respMessage Is Nothing Then
                            ' The Success flag in the reply picks the Information or Error icon
                            ' for the server's message.
                            MessageBox.Show(respMessage.Message, g_ApplicationTile, MessageBoxButtons.OK, If(respMessage.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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

    Private Async Sub LoadFields()
        Try
            Dim token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(token) Then

                Dim parameters = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .field_group_id = -1}
                ' GetResponse is called here with False as its last argument, whereas Execute
                ' passes True.
                Dim responseData As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(parameters, "PropertyCard/GroupsAndFieldsSettings?", "", False)

                If Not responseData.Body Is Nothing AndAlso responseData.Body <> "" Then
                    txtJSON.Text = (Linq.JToken.Parse(responseData.Body).ToString(Newtonsoft.Json.Formatting.Indented))
                    ' The reply is a list of groups, each carrying its own properties list.
                    Dim data As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(responseData.Body)
                    ' Flattens all groups into one list; two groups with three and two properties
                    ' give five rows.
                    Dim fields As List(Of PropertyFieldResourcesModel) = data.SelectMany(Function(x) x.properties).ToList()

                    If Not fields Is Nothing Then
                        If fields.Any() Then
                            ' Properties with an empty system_name are dropped, because Execute
                            ' uses system_name as the update key.
                            Dim dt As DataTable = Helpers.ConvertToDataTable(fields.Where(Function(x) x.system_name <> "").ToList(), "")

                            ' Added after conversion so every row starts with an empty, editable
                            ' cell for the user's new value.
                            dt.Columns.Add("Values", GetType(String))
                            grdResult.DataSource = dt
                            grdResult.ReadOnly = False
                            ' Everything is hidden first, so only the columns re-shown below stay
                            ' visible whatever else the conversion produced.
                            For Each col As DataGridViewColumn In grdResult.Columns

                                col.Visible = False
                            Next

                            For Each row As DataGridViewRow In grdResult.Rows()
                                ' Pre-filling Values from saved_value means untouched fields are
                                ' still non-blank and get resent unchanged on Execute.
                                If Not String.IsNullOrWhiteSpace(row.Cells("saved_value").Value.ToString()) Then
                                    row.Cells("Values").Value = row.Cells("saved_value").Value
                                End If
                            Next

                            For Each col As DataGridViewColumn In grdResult.Columns
                                ' Values is the only column left editable; the shown metadata
                                ' columns are locked so keys read back on Execute match the
                                ' server's.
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
            ' Any exception, including a reply that is not valid JSON, ends here and leaves the
            ' grid as it was.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        LoadFields()
    End Sub


End Class
