' A user control for a CRM property card. A load request fills an editable grid with the fields of
' the chosen object and field group, and pre-fills a Values column from each field's default. An
' execute request then posts the object id, the group id, the bytes of a chosen thumbnail file and
' every non-blank Value keyed by its system_name. Both requests go through the shared Helpers
' instance, need a non-empty Helpers.UToken, and show the raw JSON reply indented in txtJSON.
' Execute reads the "Values" and "system_name" grid columns, so the fields must be loaded first.
Imports System.Net.Http
Public Class ctrCRMSave
    Dim Helpers As New Helpers
    ''' <summary>
    ''' Holds the string Helpers.GetCopyCellGrid returned for the last clicked cell. Empty means the
    ''' context menu has nothing to copy.
    ''' </summary>
    Dim m_strSelectedCell As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub


    Private Sub ctrCRMSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps this explicit subscription single if Load runs more than
        ' once.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

#Region "Property Card"
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText throws on a null or empty string, so copying is skipped until a cell
        ' has supplied text.
        If (Not String.IsNullOrEmpty(m_strSelectedCell)) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim o = New OpenFileDialog() With {
            .InitialDirectory = "C:\",
            .Title = "Select an Image File",
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True,
            .ReadOnlyChecked = True, ' Read-only is checked by default
            .ShowReadOnly = True     ' Ensure the read-only checkbox is shown
        }

        If (o.ShowDialog() = DialogResult.OK) Then
            ' The chosen path is only stored here; btnExecute_Click reads the file through
            ' ToFileBytes when the card is sent.
            tblThumbnail.Text = o.FileName
        End If
    End Sub

#Region "Property Card - Set field Value"

    ''' <summary>
    ''' One entry per filled grid row: key comes from system_name and value from the Values cell.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' LoadFields is an Async Sub and is not awaited; its own Try/Catch reports its errors.
        LoadFields()
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""
        Try

            Dim uToken = Helpers.UToken

            If (Not String.IsNullOrEmpty(uToken)) Then
                Dim PropertyCardFieldsParameters As New List(Of PropertyCardFieldsParameters)

                For Each row1 As DataGridViewRow In grdResult.Rows
                    ' Rows whose Values cell is blank are left out, so only fields the user or a
                    ' default filled in are sent. A DBNull cell turns into "" through ToString and
                    ' counts as blank.
                    If Not (String.IsNullOrWhiteSpace(row1.Cells("Values").Value.ToString)) Then
                        PropertyCardFieldsParameters.Add(
                          New PropertyCardFieldsParameters() With {
                            .key = row1.Cells("system_name").Value.ToString,
                            .value = row1.Cells("Values").Value.ToString
                          })
                    End If
                Next

                ' numRecordId supplies field_group_id here and in LoadFields, so both requests
                ' target the same group.
                Dim createParameters = New With {
                  .object_id = numObjectId.Value,
                  .field_group_id = numRecordId.Value,
                  .thumbnail = tblThumbnail.Text.ToFileBytes,
                  .fields = PropertyCardFieldsParameters
                }

                ' Here the last argument is True and the reply is read from ResultInsert.
                ' LoadFields passes False and reads Body instead.
                Dim res = Await Helpers.GetResponse(Of Object)(createParameters, "PropertyCard/CreateCRM", "", True)

                If (res.ResultInsert IsNot Nothing) Then
                    Dim resultJSON = Await res.ResultInsert.Content.ReadAsStringAsync

                    If (Not String.IsNullOrEmpty(resultJSON)) Then
                        ' A reply that is not valid JSON makes JToken.Parse throw, which ends in
                        ' the warning box of the Catch.
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(resultJSON).ToString(Newtonsoft.Json.Formatting.Indented)

                        Dim spd = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResponseMessageModel)(resultJSON)

                        If (spd IsNot Nothing) Then
                            ' The Success flag only picks the icon; the server's Message is shown
                            ' either way.
                            MessageBox.Show(spd.Message, g_ApplicationTile, MessageBoxButtons.OK, If(spd.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Async Sub LoadFields()
        Try
            Dim uToken = Helpers.UToken

            If (Not String.IsNullOrEmpty(uToken)) Then
                ' record_id is sent as a fixed -1 alongside the same object and group ids that
                ' execute uses.
                Dim createParameters = New With {
                  .object_id = numObjectId.Value,
                  .record_id = -1,
                  .field_group_id = numRecordId.Value
                }

                'Groups and properties

                Dim res = Await Helpers.GetResponse(Of Object)(createParameters, "PropertyCard/GroupsAndFieldsSettings?", "", False)

                If (res.Body IsNot Nothing AndAlso res.Body <> "") Then
                    Dim o = Newtonsoft.Json.Linq.JToken.Parse(res.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    txtJSON.Text = o
                    Dim groupfields As List(Of GroupsAndFieldsResourceModel) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(res.Body)
                    ' Flattens the properties of every group into one list. For example, groups
                    ' with 3 and 2 properties give 5 rows.
                    Dim fields As List(Of PropertyFieldResourcesModel) = groupfields.SelectMany(Function(x) x.properties).ToList


                    If (fields IsNot Nothing AndAlso fields.Any) Then
                        ' Fields with an empty or Nothing system_name are dropped, since VB treats
                        ' Nothing <> "" as False. Execute uses system_name as the key.
                        Dim dt = Helpers.ConvertToDataTable(fields.Where(Function(x) x.system_name <> "").ToList, "")
                        ' An extra string column, initially DBNull, that holds the values the user
                        ' will send.
                        dt.Columns.Add("Values", GetType(String))

                        grdResult.DataSource = dt

                        grdResult.ReadOnly = False

                        'Hide columns
                        For Each col As DataGridViewColumn In grdResult.Columns
                            ' Every column is hidden first; the loop further down re-shows just
                            ' the six that are needed.
                            col.Visible = False
                        Next

                        For Each row As DataGridViewRow In grdResult.Rows
                            ' Seeds Values with the field's default, so execute sends the default
                            ' for any row the user leaves unchanged.
                            If (Not String.IsNullOrWhiteSpace(row.Cells("default_value").Value.ToString)) Then
                                row.Cells("Values").Value = row.Cells("default_value").Value
                            End If
                        Next

                        ' The body never uses col, so each pass repeats the same settings. For any
                        ' column count, six columns end up visible and only Values is editable.
                        For Each col As DataGridViewColumn In grdResult.Columns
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
                    ' An empty or missing Body leaves the grid and txtJSON as they were.
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#End Region

End Class
