' A user control that loads the field definitions for an object and field group from the API,
' shows them in an editable grid, and then posts the filled-in values with an optional thumbnail
' to create a case. LoadFields fetches the groups, flattens their properties into grid rows and
' pre-fills a Values column from each default; btnExecute_Click later reads that column, which
' only exists after fields have been loaded. Both calls need a non-empty token from Helpers and
' show the raw JSON reply, indented, in txtJSON. Pressing a grid cell stores its text so the
' context menu can copy it.
Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrCaseSave

    Private Helpers As New Helpers

    ''' <summary>
    ''' Text of the last grid cell pressed; the context menu copies it, and an empty value means
    ''' there is nothing to copy.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Text = ""

        Try
            Dim strToken As String = Helpers.UToken

            If String.IsNullOrEmpty(strToken) = False Then
                Dim lstFields As New List(Of PropertyCardFieldsParameters)

                For Each Row As DataGridViewRow In grdResult.Rows
                    ' Only rows whose Values cell holds non-whitespace text are sent, so a field
                    ' left blank is omitted rather than sent as an empty string.
                    If String.IsNullOrWhiteSpace(Row.Cells("Values").Value.ToString()) = False Then
                        lstFields.Add(
                        New PropertyCardFieldsParameters With {
                            .key = Row.Cells("system_name").Value.ToString(),
                            .value = Row.Cells("Values").Value.ToString()
                        }
                        )
                    End If

                Next

                ' The field group id comes from numRecordId, and the thumbnail is read from the
                ' path in tblThumbnail at this moment, not when the file was picked.
                Dim objRequest = New With {
                    .object_id = numObjectId.Value,
                    .field_group_id = numRecordId.Value,
                    .thumbnail = tblThumbnail.Text.ToFileBytes,
                    .fields = lstFields
                }
                ' With the last argument True the reply is read from ResultInsert, while
                ' LoadFields passes False and reads Body instead.
                Dim objResponse = Await Helpers.GetResponse(Of Object)(objRequest, "PropertyCard/CreateCase", "", True)

                If objResponse.ResultInsert IsNot Nothing Then
                    Dim myContent As HttpContent = objResponse.ResultInsert.Content
                    Dim strJSONContent As String = Await myContent.ReadAsStringAsync()

                    If String.IsNullOrEmpty(strJSONContent) = False Then
                        ' JToken.Parse throws on a reply that is not JSON; the Catch below then
                        ' shows that parser message instead.
                        txtJSON.Text = JToken.Parse(strJSONContent).ToString(Newtonsoft.Json.Formatting.Indented)

                        Dim objResponseMessageModel As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strJSONContent)

                        If objResponseMessageModel IsNot Nothing Then

                            ' The icon follows Success: True shows Information and False shows
                            ' Error, with the server's Message as the text.
                            MessageBox.Show(objResponseMessageModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objResponseMessageModel.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))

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
            ' Any failure in building, sending or parsing the request ends here and is shown as a
            ' warning.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Removing before adding keeps a repeated Load from stacking another AddHandler subscription
    ''' to the same handler.
    ''' </summary>
    Private Sub ctrCaseSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub
    ''' <summary>
    ''' Clipboard.SetText throws on an empty string, so the copy is skipped until a cell has been
    ''' pressed.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        If String.IsNullOrEmpty(m_strSelectedCell) = False Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If

    End Sub
    Private Sub grdResult_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown

        ' The helper returns the text to keep for copying and is given the context menu to work
        ' with.
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)

    End Sub
    ''' <summary>
    ''' Only the chosen path is stored in tblThumbnail; the file's bytes are read later, when the
    ''' case is executed.
    ''' </summary>
    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        ' Create an instance of OpenFileDialog
        Dim openFileDialog As New OpenFileDialog()

        ' Set initial directory
        openFileDialog.InitialDirectory = "C:\"

        ' Set dialog title
        openFileDialog.Title = "Select an Image File"

        ' Filter to show only image files
        openFileDialog.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*"

        ' Specify properties
        openFileDialog.CheckFileExists = True
        openFileDialog.CheckPathExists = True
        openFileDialog.RestoreDirectory = True
        openFileDialog.ReadOnlyChecked = True
        openFileDialog.ShowReadOnly = True

        ' Show the dialog and check if the user selected a file
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' Set the path to the textbox
            tblThumbnail.Text = openFileDialog.FileName
        End If
    End Sub

    Private Sub lblThumbnail_Click(sender As Object, e As EventArgs) Handles lblThumbnail.Click

    End Sub

    Private Sub tblThumbnail_TextChanged(sender As Object, e As EventArgs) Handles tblThumbnail.TextChanged

    End Sub

    ''' <summary>
    ''' LoadFields is an Async Sub and cannot be awaited, so it runs on its own and handles its own
    ''' errors.
    ''' </summary>
    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        LoadFields()
    End Sub

    ''' <summary>
    ''' One entry per filled grid row: key holds the row's system_name and value holds the user's
    ''' text, sent together as the fields list.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Property key As String
        Property value As String
    End Class

    Private Async Sub LoadFields()
        Try
            Dim strToken As String = Helpers.UToken

            If String.IsNullOrEmpty(strToken) = False Then
                Dim objRequest = New With {
                    .object_id = numObjectId.Value,
                    .record_id = -1,
                    .field_group_id = numRecordId.Value
                }
                Dim objResponse = Await Helpers.GetResponse(Of Object)(objRequest, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                If objResponse.Body IsNot Nothing AndAlso objResponse.Body <> "" Then
                    txtJSON.Text = JToken.Parse(objResponse.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    ' The reply is expected to be a JSON array of groups, each carrying its own
                    ' properties.
                    Dim resultsObject As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(objResponse.Body)

                    ' Properties of all groups are flattened into one list; for example, groups
                    ' with 3 and 2 properties give 5 grid rows.
                    Dim propertyFields = resultsObject.SelectMany(Function(x) x.properties).ToList()

                    ' ToList never yields Nothing, so an empty list is the only case that skips
                    ' this block, leaving the grid unchanged with no message.
                    If propertyFields IsNot Nothing AndAlso propertyFields.Any() Then
                        'Set DataSource of table

                        Dim table As DataTable = Helpers.ConvertToDataTable(propertyFields.Where(Function(x) x.system_name <> "").ToList(), "")
                        ' Values is added after conversion as a plain string column, so it starts
                        ' empty unless a default fills it below.
                        table.Columns.Add("Values", GetType(String))

                        grdResult.DataSource = table
                        ' The grid as a whole is made editable; the column settings below then
                        ' limit editing to Values.
                        grdResult.ReadOnly = False

                        'Hides all columns
                        For Each column As DataGridViewColumn In grdResult.Columns
                            ' Every column is hidden first, so only the six columns named below
                            ' are shown again, including any that the converter produced.
                            column.Visible = False
                        Next

                        ' Iterate through the rows of the DataGridView
                        For Each Row As DataGridViewRow In grdResult.Rows
                            ' Check if the cell value is not empty
                            If String.IsNullOrWhiteSpace(Row.Cells("default_value").Value.ToString()) = False Then
                                ' Update the "values" column with "default_value"
                                Row.Cells("Values").Value = Row.Cells("default_value").Value
                            End If
                        Next

                        ' The settings inside do not depend on the loop variable; the end state is
                        ' Values editable and five descriptive columns shown read-only.
                        For Each Column As DataGridViewColumn In grdResult.Columns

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
                    ' An empty or missing Body is treated as a failed call.
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
