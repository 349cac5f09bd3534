' A user control that fetches the field definitions for an object and field group from the API,
' lets the user type values into a grid, and posts those values with an optional thumbnail to
' create a record. LoadFields fills grdResult from the settings call, adding an editable Values
' column prefilled from each field's default. btnExecute_Click then reads that same grid, so
' fields must be loaded before executing, or nothing is sent. Both calls need a non-empty UToken
' and echo the raw JSON response into txtJSON. A context menu copies the last captured cell text
' to the clipboard.
Imports Newtonsoft.Json
Imports System.IO
Imports Newtonsoft.Json.Linq
Imports System.Windows.Forms
Imports AsyncMethods
Imports Helpers
Imports System.Web

Public Class ctrRecordSave
    Private Helpers As New Helpers
    ''' <summary>
    ''' Text captured on the latest grid mouse-down; while it is empty, the context menu click
    ''' copies nothing.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps this explicit subscription from stacking if Load runs more
        ' than once.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        ' Each mouse-down replaces the stored text with whatever the helper returns for that cell
        ' and menu.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        ' Create a new instance of the OpenFileDialog
        Dim fileDialog As New OpenFileDialog() With {
            .InitialDirectory = "C:\",
            .Title = "Select an Image File",
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
            .CheckFileExists = True,
            .CheckPathExists = True,
            .RestoreDirectory = True, ' Restores the current directory to the previous one if the user changes it but cancels
            .ReadOnlyChecked = True,
            .ShowReadOnly = True
        }

        ' Only OK changes the path; cancelling leaves the earlier path in tblThumbnail untouched.
        If fileDialog.ShowDialog() = DialogResult.OK Then
            ' The user selected a file
            tblThumbnail.Text = fileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' One entry of the fields array; the lowercase property names are serialized as-is into the
    ''' key and value JSON names.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""
        Try
            ' Disabling during the awaits stops a second click from starting a parallel request;
            ' Finally re-enables it on every path, including errors.
            btnExecute.Enabled = False
            Dim token As String = UToken

            If Not String.IsNullOrEmpty(token) Then
                Dim listParameters As New List(Of PropertyCardFieldsParameters)
                For Each row As DataGridViewRow In grdResult.Rows
                    ' Rows whose Values cell is blank or whitespace are skipped, so with Values
                    ' "A", "" and " " only one entry is sent. Each entry is keyed by system_name.
                    ' An unset cell holds DBNull, whose ToString is empty, so it is skipped too.
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString) Then listParameters.Add(New PropertyCardFieldsParameters With {.key = row.Cells("system_name").Value.ToString, .value = row.Cells("Values").Value.ToString})
                Next

                ' Object id and field group id come from the numeric inputs, and the thumbnail
                ' path is turned into bytes by the ToFileBytes extension. The result is read from
                ' ResultInsert here, while LoadFields reads Body.
                Dim resp As WebRequest.Response = Await Helpers.GetResponse(Of Object)(New With {
                    .object_id = numObjectId.Value,
                    .field_group_id = numRecordId.Value,
                    .thumbnail = tblThumbnail.Text.ToFileBytes(),
                    .fields = listParameters
                }, "PropertyCard/CreateRecord", "", True)

                ' A missing ResultInsert is reported with the generic error message instead of
                ' being read.
                If resp.ResultInsert IsNot Nothing Then
                    Dim content As System.Net.Http.HttpContent = resp.ResultInsert.Content
                    Dim result As String = Await content.ReadAsStringAsync

                    If Not String.IsNullOrEmpty(result) Then
                        ' JToken.Parse throws on non-JSON text, which lands in the Catch and is
                        ' shown as a warning.
                        Me.txtJSON.Text = JToken.Parse(result).ToString(Formatting.Indented)

                        Dim objMessage As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(result)
                        If Not objMessage Is Nothing Then
                            ' The server's Success flag picks an information or an error icon for
                            ' its own message.
                            MessageBox.Show(objMessage.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objMessage.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
        Finally
            btnExecute.Enabled = True
        End Try
    End Sub

    Private Async Sub LoadFields()
        Try
            Dim token As String = UToken

            If Not String.IsNullOrEmpty(token) Then
                ' Record id is sent as -1 alongside the chosen object and field group.
                Dim resp As WebRequest.Response = Await Helpers.GetResponse(Of Object)(New With {.object_id = numObjectId.Value, .record_id = -1, .field_group_id = numRecordId.Value}, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                If resp.Body IsNot Nothing AndAlso resp.Body <> "" Then
                    Me.txtJSON.Text = JToken.Parse(resp.Body).ToString(Formatting.Indented)

                    Dim Results As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(resp.Body)
                    ' Every group's properties are flattened into one list, so two groups with 3
                    ' and 2 properties yield 5 grid rows.
                    Dim properties As List(Of PropertyFieldResourcesModel) = Results.SelectMany(Function(x) x.properties).ToList
                    If Not properties Is Nothing Then
                        If properties.Any Then
                            ' Properties with an empty system_name are dropped, since system_name
                            ' is the key used when saving.
                            Dim dt As DataTable = ConvertToDataTable(properties.Where(Function(x) x.system_name <> "").ToList(), "")

                            ' Values is added after conversion, so it starts empty in every row
                            ' until defaults are copied in below.
                            dt.Columns.Add("Values", GetType(String))


                            grdResult.DataSource = dt
                            grdResult.ReadOnly = False

                            ' Hiding every column first means only the columns switched on below
                            ' stay visible.
                            For Each col As DataGridViewColumn In grdResult.Columns
                                col.Visible = False
                            Next


                            For Each row As DataGridViewRow In grdResult.Rows
                                ' A non-blank default_value is copied into Values so it is
                                ' submitted unless the user clears it.
                                If Not String.IsNullOrWhiteSpace(row.Cells("default_value").Value.ToString) Then row.Cells("Values").Value = row.Cells("default_value").Value
                            Next

                            ' The body ignores col and sets the same six columns each pass,
                            ' leaving Values as the only editable visible column.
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
        ' LoadFields is an Async Sub, so this call returns at its first await; its own Try handles
        ' any failure.
        LoadFields()
    End Sub
End Class
