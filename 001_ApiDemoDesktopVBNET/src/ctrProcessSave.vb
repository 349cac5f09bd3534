' A WinForms control for testing a property card API. Pressing the get-fields button loads the
' field settings for the chosen object and field group into a grid. Each field can then be given a
' value in an editable Values column. Execute sends those values with an optional thumbnail file
' to the create-process endpoint and shows the reply as indented JSON and a message box. Both
' requests read the same numeric inputs, so the grid matches the request only while those inputs
' stay unchanged between the two steps.
Imports System.Net.Http

Public Class ctrProcessSave

    Private Helpers As Helpers = New Helpers()
    ''' <summary>
    ''' Holds the text of the last grid cell picked by a mouse-down, so the context menu click can
    ''' copy it to the clipboard; empty means there is nothing to copy.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One entry per filled grid row, sent in the save request's fields list as a key/value pair
    ''' taken from system_name and Values.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Handles clause already attaches this handler, so removing it before adding it leaves
        ' exactly one subscription instead of two.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click

        Dim fileDialog As New OpenFileDialog()
        fileDialog.InitialDirectory = "C:\"
        fileDialog.Title = "Select an Image File"

        fileDialog.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*"
        fileDialog.CheckFileExists = True
        fileDialog.CheckPathExists = True
        fileDialog.RestoreDirectory = True
        fileDialog.ReadOnlyChecked = True
        fileDialog.ShowReadOnly = True

        If fileDialog.ShowDialog() = DialogResult.OK Then
            ' Only the path is stored here; the file itself is read when Execute runs, so a later
            ' change to this text changes what gets sent.
            tblThumbnail.Text = fileDialog.FileName
        End If

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Clearing the output first keeps an earlier reply from showing if this attempt fails.
        Me.txtJSON.Text = ""

        Try

            Dim strUToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strUToken) Then

                Dim fieldsAndValuesList As New List(Of PropertyCardFieldsParameters)

                For Each row As DataGridViewRow In Me.grdResult.Rows
                    ' Blank or whitespace values are skipped, so only the fields the user filled
                    ' or that kept a default value are sent. A DataTable-bound empty cell holds
                    ' DBNull, whose text is empty.
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString()) Then
                        fieldsAndValuesList.Add(New PropertyCardFieldsParameters With {
                            .key = row.Cells("system_name").Value.ToString(),
                            .value = row.Cells("Values").Value.ToString()
                        })
                    End If
                Next

                Dim modelSave = New With {
                    .object_id = Me.numObjectId.Value,
                    .field_group_id = Me.numRecordId.Value,
                    .thumbnail = FileExtensions.ToFileBytes(Me.tblThumbnail.Text),
                    .fields = fieldsAndValuesList
                }

                ' This call reads its reply from ResultInsert, while LoadFields reads Body from
                ' its own call.
                Dim objResponse As AsyncMethods.WebRequest.Response = Await Me.Helpers.GetResponse(Of Object)(modelSave, "PropertyCard/CreateProcess", "", True)
                If Not objResponse.ResultInsert Is Nothing Then
                    Dim content As HttpContent = objResponse.ResultInsert.Content
                    Dim result As String = Await content.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(result) Then
                        ' A reply that is not valid JSON makes Parse throw, which ends in the
                        ' Catch warning and not in the success message.
                        txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(result).ToString(Newtonsoft.Json.Formatting.Indented)
                        Dim itemList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResponseMessageModel)(result)
                        If Not itemList Is Nothing Then
                            ' The icon follows the reply's Success flag: Information when true,
                            ' Error otherwise.
                            MessageBox.Show(itemList.Message, g_ApplicationTile, MessageBoxButtons.OK, If(itemList.Success = True, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception here ends the method with a warning message, and the grid may already be partly set
    ''' up.
    ''' </summary>
    Private Async Sub LoadFields()

        Try
            Dim strUToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strUToken) Then

                Dim config = New With {
                    .object_id = Me.numObjectId.Value,
                    .record_id = -1,
                    .field_group_id = Me.numRecordId.Value
                }

                ' The record id is fixed at -1 here, while the object and field group come from
                ' the same inputs Execute uses.
                Dim objResponse As AsyncMethods.WebRequest.Response = Await Me.Helpers.GetResponse(Of Object)(config, "PropertyCard/GroupsAndFieldsSettings?", "", False)

                If objResponse.Body IsNot Nothing AndAlso objResponse.Body <> "" Then
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(objResponse.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    Dim itemList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(objResponse.Body)
                    ' Flattens the properties of every returned group into one list, so the grid
                    ' shows the fields of all groups together.
                    Dim list As List(Of PropertyFieldResourcesModel) = itemList.SelectMany(Function(x) x.properties).ToList()


                    If list IsNot Nothing AndAlso list.Any() Then

                        ' Rows without a system name are dropped, because that name becomes the
                        ' key sent by Execute. In VB, Nothing compares equal to "", so null names
                        ' are dropped too.
                        Dim dataTable As DataTable = Helpers.ConvertToDataTable(Of PropertyFieldResourcesModel)(list.Where(Function(x) x.system_name <> "").ToList(), "")

                        ' The input column is added after conversion. It is the only column
                        ' Execute reads values from, besides system_name.
                        dataTable.Columns.Add("Values", GetType(String))

                        Me.grdResult.DataSource = dataTable
                        Me.grdResult.ReadOnly = False

                        ' Hide every column first, so only the columns named in the loop below end
                        ' up shown.
                        For Each column As DataGridViewColumn In Me.grdResult.Columns
                            column.Visible = False
                        Next

                        For Each row As DataGridViewRow In Me.grdResult.Rows
                            ' Prefills Values with the field's default. A default is therefore
                            ' sent by Execute unless the user clears it. For example, a row with
                            ' default_value "0" starts with Values "0".
                            If Not String.IsNullOrWhiteSpace(row.Cells("default_value").Value.ToString()) Then
                                row.Cells("Values").Value = row.Cells("default_value").Value
                            End If
                        Next

                        For Each column As DataGridViewColumn In Me.grdResult.Columns
                            ' Each name here must match a column of the converted table. A missing
                            ' name makes the lookup return Nothing, and the rest of the setup
                            ' stops at the Catch, which shows a warning.
                            Me.grdResult.Columns("Values").ReadOnly = False
                            Me.grdResult.Columns("Values").Visible = True
                            ' Every shown column except Values is made read-only, so the user can
                            ' edit only the values that will be sent.
                            Me.grdResult.Columns("type_id").ReadOnly = True
                            Me.grdResult.Columns("type_id").Visible = True
                            Me.grdResult.Columns("display_name").ReadOnly = True
                            Me.grdResult.Columns("display_name").Visible = True
                            Me.grdResult.Columns("system_name").ReadOnly = True
                            Me.grdResult.Columns("system_name").Visible = True
                            Me.grdResult.Columns("is_system").ReadOnly = True
                            Me.grdResult.Columns("is_system").Visible = True
                            Me.grdResult.Columns("required").ReadOnly = True
                            Me.grdResult.Columns("required").Visible = True
                        Next

                    End If

                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' LoadFields runs without being awaited. Its own Try/Catch reports any failure, so this
        ' handler returns as soon as the request has started.
        LoadFields()
    End Sub

End Class
