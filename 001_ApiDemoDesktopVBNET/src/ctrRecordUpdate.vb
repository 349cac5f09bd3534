' A user control that loads a record's property-card fields from a web API into an editable grid
' and sends the edited values back as an update. The Get Fields button runs LoadFields, which
' requests group and field settings for the object id and record GUID. It flattens every group's
' properties into a table with an added "Values" column, prefilled from saved values.
' btnExecute_Click then collects the non-blank "Values" cells keyed by system_name, adds the
' result of ToFileBytes on the thumbnail path, posts them and shows the reply's message. Both
' requests need a token from Helpers and echo the raw JSON into txtJSON.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Net.Http

Public Class ctrRecordUpdate
    Private Helpers As New Helpers
    ''' <summary>
    ''' Holds the text captured by Helpers.GetCopyCellGrid on the last mouse-down in the grid, which
    ''' the context menu click copies; an empty string means there is nothing to copy.
    ''' </summary>
    Private m_strSelectedCell As String = ""
#Region "Property Card Parameters Model"
    ''' <summary>
    ''' One entry of the "fields" list in the update request: key is the row's system_name cell and
    ''' value is its Values cell text.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class
#End Region
#Region "Form"
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handler before adding it keeps repeated Load events from stacking more
        ' subscriptions of this handler.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub
#End Region
#Region "Grid cells Copy/paste"
    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText throws on a null or empty string, so the guard skips the copy when no
        ' cell text was captured.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then System.Windows.Forms.Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
    End Sub
#End Region
#Region "Thumbnail"
    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim openDialog As New OpenFileDialog With {
            .InitialDirectory = "C:\",
            .Title = "Select an Image File",
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True,
            .ReadOnlyChecked = True,
            .ShowReadOnly = True
        }
        ' Only an OK result stores the chosen path, so cancelling keeps whatever path the text box
        ' already held.
        If openDialog.ShowDialog() = DialogResult.OK Then
            tblThumbnail.Text = openDialog.FileName
        End If
    End Sub
#End Region
#Region "Update Record Function"
    '===================================================================================
    ' Method            :   btnExecute_Click
    ' Description       :   Update Record
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clears the last response so old JSON is not left on screen if this request fails.
        txtJSON.Text = ""
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim m_Parameters As New List(Of PropertyCardFieldsParameters)
                For Each it As DataGridViewRow In grdResult.Rows
                    ' Rows with a blank Values cell are skipped, so only fields the user filled or
                    ' that were prefilled are sent; for example, a grid of 5 rows with 2 values
                    ' sends 2 fields.
                    If Not String.IsNullOrWhiteSpace(it.Cells("Values").Value.ToString) Then
                        m_Parameters.Add(
                            New PropertyCardFieldsParameters With {.key = it.Cells("system_name").Value.ToString, .value = it.Cells("Values").Value.ToString})
                    End If
                Next
                ' object_id takes the numeric control's Decimal value and record_guid the text box
                ' as typed, with no format check here.
                Dim Param = New With {
                    .object_id = numObjectId.Value,
                    .record_guid = txtRecordGuid.Text,
                    .thumbnail = tblThumbnail.Text.ToFileBytes(),
                    .fields = m_Parameters
                }

                ' This call passes True and reads ResultInsert, while LoadFields passes False and
                ' reads Body.
                Dim Resp As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(Param, "PropertyCard/UpdateRecord", "", True)
                If Resp.ResultInsert IsNot Nothing Then
                    Dim it As HttpContent = Resp.ResultInsert.Content
                    Dim strBody As String = Await it.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(strBody) Then
                        ' JToken.Parse throws if the body is not JSON, which ends in the Catch
                        ' block's message box instead of the success or error message.
                        txtJSON.Text = JToken.Parse(strBody).ToString(Formatting.Indented)
                        Dim objTemp As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strBody)
                        If objTemp IsNot Nothing Then
                            ' The reply's Success flag picks the icon: Information when true,
                            ' Error otherwise.
                            Dim iconIndicators As MessageBoxIcon = If(objTemp.Success = True, MessageBoxIcon.Information, MessageBoxIcon.Error)
                            MessageBox.Show(objTemp.Message, g_ApplicationTile, MessageBoxButtons.OK, iconIndicators)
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
#End Region
#Region "Load Fields"
    ''' <summary>
    ''' Clears nothing before loading, so a failed request leaves the previous grid and JSON in
    ''' place.
    ''' </summary>
    Private Async Sub LoadFields()
        Dim Response As AsyncMethods.WebRequest.Response
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim Param = New With {.object_id = numObjectId.Value, .record_guid = txtRecordGuid.Text, .field_group_id = -1}
                Response = Await Helpers.GetResponse(Of Object)(Param, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                If Response.Body IsNot Nothing AndAlso Response.Body <> "" Then
                    txtJSON.Text = JToken.Parse(Response.Body).ToString(Formatting.Indented)
                    Dim objTemp As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(Response.Body)
                    ' SelectMany joins the properties of all groups into one list; for example, 2
                    ' groups with 3 and 4 properties give 7 entries before filtering.
                    Dim properties = objTemp.SelectMany(Function(x) x.properties).ToList
                    If properties IsNot Nothing AndAlso properties.Any Then
                        ' Properties with an empty system_name are dropped, because system_name is
                        ' the key the update sends for each row.
                        Dim dt As DataTable = Helpers.ConvertToDataTable(properties.Where(Function(x) x.system_name <> "").ToList, "")
                        ' Values is added after the conversion, so each row starts with it empty
                        ' and the user fills it in.
                        dt.Columns.Add("Values", GetType(String))
                        grdResult.DataSource = dt
                        grdResult.ReadOnly = False
                        ' Hides every column first, so only the columns switched on below are
                        ' shown.
                        For Each column As DataGridViewColumn In grdResult.Columns
                            column.Visible = False
                        Next
                        For Each row As DataGridViewRow In grdResult.Rows
                            ' Copies a non-blank saved_value into Values, so existing data shows
                            ' up and is sent again on update unless cleared.
                            If Not String.IsNullOrWhiteSpace(row.Cells("saved_value").Value.ToString) Then
                                row.Cells("Values").Value = row.Cells("saved_value").Value
                            End If
                        Next
                        ' Makes Values editable and shows five descriptive columns as read-only.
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
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' LoadFields is not awaited; it catches its own exceptions and reports them in a message
        ' box.
        LoadFields()
    End Sub
#End Region
End Class
