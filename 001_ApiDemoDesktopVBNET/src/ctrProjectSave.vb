' A user control that asks the API for the fields of an object and field group, lets the user fill
' them in on an editable grid, and posts the filled values with an optional thumbnail to create a
' project. BtnGetFields runs LoadFields, which builds the grid and adds a "Values" column seeded
' from each field's default. btnExecute reads that same grid back, so fields must be loaded first
' or nothing is sent. Both requests stop early unless Helpers.UToken is non-empty, and each shows
' its raw JSON reply, indented, in txtJSON. Right-clicking a cell stores its text, which the
' context menu then copies.
Imports System.Net.Http
Imports Newtonsoft.Json
Public Class ctrProjectSave
    Private Helpers As New Helpers
    ''' <summary>
    ''' Last cell text captured by a right-click; empty means the context menu has nothing to copy.
    ''' </summary>
    Private m_strSelectedCell As String = ""
    ''' <summary>
    ''' One key/value entry of the fields list sent on save: key comes from the row's system_name,
    ''' value from its Values cell.
    ''' </summary>
    Class PropertyCardFieldsParameters
        Property key As String
        Property value As String
    End Class
    Public Sub New()
        ' Initialize the Component Designer
        InitializeComponent()
    End Sub
    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Removing before adding keeps a single subscription even though the Handles clause has
        ' already wired this handler and Load may fire more than once.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        ' Whatever this returns becomes the text the context menu copies.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText throws on a null or empty string, so a click with nothing captured
        ' does nothing.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim openFileDialog As New OpenFileDialog()

        ' Set filter options and filter index.
        openFileDialog.InitialDirectory = "C:\"
        openFileDialog.Title = "Select an Image File"
        openFileDialog.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*"
        openFileDialog.CheckFileExists = True
        openFileDialog.CheckPathExists = True
        openFileDialog.RestoreDirectory = True
        openFileDialog.ReadOnlyChecked = True
        openFileDialog.ShowReadOnly = True

        ' Call the ShowDialog method to show the dialog box.
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' The chosen path is only stored here; btnExecute turns it into bytes at send time,
            ' and cancelling keeps the previous path.
            tblThumbnail.Text = openFileDialog.FileName

        End If
    End Sub

    Private Sub lblThumbnail_Click(sender As Object, e As EventArgs) Handles lblThumbnail.Click

    End Sub

    Private Sub tblThumbnail_TextChanged(sender As Object, e As EventArgs) Handles tblThumbnail.TextChanged

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Cleared first so an earlier reply is not left on screen when this request fails.
        txtJSON.Text = ""
        Try
            Dim token = Helpers.UToken
            If Not String.IsNullOrEmpty(token) Then
                'Get Fields and Group
                Dim lstPropertyCardFieldsParameters As New List(Of PropertyCardFieldsParameters)
                For Each row As DataGridViewRow In grdResult.Rows
                    ' Only rows with a non-blank value are sent: with five rows of which two are
                    ' filled, the fields list holds two entries.
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString()) Then
                        lstPropertyCardFieldsParameters.Add(New PropertyCardFieldsParameters() With {
                            .key = row.Cells("system_name").Value.ToString(),
                            .value = row.Cells("Values").Value.ToString()
                         })
                    End If
                Next

                Dim arg = New With {
                    .object_id = numObjectId.Value,
                    .field_group_id = numRecordId.Value,
                    .fields = lstPropertyCardFieldsParameters,
                    .template_id = numTemplateId.Value,
                    .thumbnail = FileExtensions.ToFileBytes(tblThumbnail.Text)
                }
                ' Unlike LoadFields, which passes False and reads Body, this call passes True and
                ' its reply is read from ResultInsert.
                Dim response As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(arg, "PropertyCard/CreateProject", "", True)
                If Not response.ResultInsert Is Nothing Then
                    Dim content As HttpContent = response.ResultInsert.Content
                    Dim returnBodyString As String

                    returnBodyString = Await content.ReadAsStringAsync

                    If Not String.IsNullOrEmpty(returnBodyString) Then
                        ' JToken.Parse throws on a body that is not JSON, which lands in the Catch
                        ' below and shows the parser's message.
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(returnBodyString).ToString(Formatting.Indented)
                        Dim returnResult = JsonConvert.DeserializeObject(Of ResponseMessageModel)(returnBodyString)
                        If returnResult IsNot Nothing Then
                            ' The icon follows the reply's Success flag: Information when true,
                            ' Error when false.
                            MessageBox.Show(returnResult.Message, g_ApplicationTile, MessageBoxButtons.OK, If(returnResult.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))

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
    ''' An Async Sub cannot be awaited, so the caller returns at once while the request runs;
    ''' failures are reported here by message box.
    ''' </summary>
    Private Async Sub LoadFields()
        Try
            Dim token = Helpers.UToken
            If Not String.IsNullOrEmpty(token) Then
                Dim arg = New With {
                    .object_id = numObjectId.Value,
                    .record_id = -1,
                    .field_group_id = numRecordId.Value
                }
                Dim responseMessage As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(arg, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                If responseMessage.Body IsNot Nothing AndAlso responseMessage.Body <> "" Then
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(responseMessage.Body).ToString(Formatting.Indented)
                    Dim deserializesGroupsAndFieldsResourceModel = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(responseMessage.Body)
                    ' Flattens every group's properties into one list, so two groups with three
                    ' and four properties give seven rows.
                    Dim deserializesPropertyFieldResourcesModel = deserializesGroupsAndFieldsResourceModel.SelectMany(Function(x) x.properties).ToList()
                    If deserializesPropertyFieldResourcesModel IsNot Nothing Then
                        If deserializesPropertyFieldResourcesModel.Any Then
                            ' Properties whose system_name is Nothing or empty are dropped,
                            ' because VB compares Nothing as an empty string and system_name
                            ' becomes the key on save.
                            Dim dt As DataTable = Helpers.ConvertToDataTable(Of PropertyFieldResourcesModel)(deserializesPropertyFieldResourcesModel.Where(Function(x) x.system_name <> "").ToList(), "")

                            ' Added after conversion, so the editable column is not backed by any
                            ' model property.
                            dt.Columns.Add("Values", GetType(System.String))

                            grdResult.DataSource = dt
                            grdResult.ReadOnly = False
                            ' Everything is hidden first; the loop below then shows only the
                            ' columns the user needs.
                            For Each column As DataGridViewColumn In grdResult.Columns
                                column.Visible = False
                            Next
                            For Each row As DataGridViewRow In grdResult.Rows
                                ' Pre-filling Values with the default means defaults are sent on
                                ' save unless the user clears them.
                                If Not String.IsNullOrWhiteSpace(row.Cells("default_value").Value.ToString()) Then
                                    row.Cells("Values").Value = row.Cells("default_value").Value

                                End If
                            Next
                            ' Leaves Values as the only editable column; type_id, display_name,
                            ' system_name, is_system and required are shown read-only, and every
                            ' other column stays hidden.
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
                    ' Reached when the reply body is Nothing or empty.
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
        ' Not awaited: the click handler ends immediately and LoadFields fills the grid when the
        ' reply arrives.
        LoadFields()
    End Sub
End Class
