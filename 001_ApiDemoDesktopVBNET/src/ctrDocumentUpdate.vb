' Loads the property-card fields for the object id and record GUID into an editable grid, then
' sends the values the user enters back as a document update, together with the bytes of an
' optional thumbnail file. BtnGetFields runs LoadFields, which flattens every group's properties
' into a DataTable and pre-fills a added Values column from saved_value. btnExecute reads that
' same Values column, so fields must be loaded first. Both requests stop early when Helpers.UToken
' is empty, and both show the reply as indented JSON in txtJSON. A mouse-down on a grid cell
' stores text that the context menu later copies.
Imports Newtonsoft.Json
Imports System.IO
Imports System.Security.Permissions
Imports System.Net.Http
Imports System.Net.Http.Headers


Public Class ctrDocumentUpdate

    Private Helpers As New Helpers

    ''' <summary>
    ''' Shared between the mouse-down handler, which fills it, and the context-menu click, which
    ''' copies it; empty means nothing to copy.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps repeated Load events from stacking extra subscriptions from
        ' this line.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Skipping empty text matters because Clipboard.SetText throws on a null or empty string.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        ' Only the chosen path is kept; the file is read at Execute time, so the bytes sent are
        ' whatever the file holds then.
        Dim openFileDialog As New OpenFileDialog() With {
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
    ''' <summary>
    ''' One entry per filled grid row, with the key taken from system_name; the property names
    ''' become the member names of each item in the fields list.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Cleared first so a failed call does not leave the previous reply on screen.
        txtJSON.Text = ""

        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then

                Dim PropertyCardFieldsParameters As New List(Of PropertyCardFieldsParameters)
                ' Rows whose Values cell is blank or whitespace are left out, so a field cannot be
                ' sent as empty. A Nothing cell value makes ToString throw, and before fields are
                ' loaded a missing Values column throws; the Catch shows either message.
                For Each row As DataGridViewRow In grdResult.Rows
                    If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString) Then
                        PropertyCardFieldsParameters.Add(New PropertyCardFieldsParameters With {
                                      .key = row.Cells("system_name").Value.ToString,
                                      .value = row.Cells("Values").Value.ToString
                                  })
                    End If
                Next
                Dim objParameters = New With {
                    .object_id = numObjectId.Value,
                    .record_guid = txtRecordGuid.Text,
                    .thumbnail = FileExtensions.ToFileBytes(Me.tblThumbnail.Text),
                    .fields = PropertyCardFieldsParameters
                }

                ' This call reads its reply from ResultInsert, while LoadFields passes False and
                ' reads Body.
                Dim objResult = Await Helpers.GetResponse(Of Object)(objParameters, "PropertyCard/UpdateDocument", "", True)
                If objResult.ResultInsert IsNot Nothing Then
                    Dim responseContent = objResult.ResultInsert.Content
                    Dim strResult = Await responseContent.ReadAsStringAsync()


                    ' JToken.Parse throws on a non-JSON reply, and the Catch then shows the
                    ' parser's message.
                    If Not String.IsNullOrEmpty(strResult) Then
                        'Legibilidade JSON
                        txtJSON.Text = Linq.JToken.Parse(strResult).ToString(Newtonsoft.Json.Formatting.Indented)

                        Dim objResultOK As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(strResult)
                        If objResultOK IsNot Nothing Then
                            ' The icon follows Success: True gives Information and False gives
                            ' Error, with the server's Message as the text.
                            MessageBox.Show(objResultOK.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objResultOK.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Network, parsing and grid errors all end here and are shown as message boxes instead
            ' of escaping the Async Sub.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Async Sub, so callers cannot await it; every failure is reported inside through the Catch.
    ''' </summary>
    Private Async Sub LoadFields()
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                Dim objParameters = New With {
                    .object_id = numObjectId.Value,
                    .record_guid = txtRecordGuid.Text,
                    .field_group_id = -1
                }
                Dim objResult = Await Helpers.GetResponse(Of Object)(objParameters, "PropertyCard/GroupsAndFieldsSettings?", "", False)
                ' An empty or Nothing body leaves the grid as it was and shows the generic error.
                If objResult.Body IsNot Nothing AndAlso objResult.Body <> "" Then
                    'Legibilidade JSON
                    txtJSON.Text = Linq.JToken.Parse(objResult.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    ' A body of "null" deserializes to Nothing, and the following SelectMany then
                    ' throws into the Catch.
                    Dim objResources As List(Of GroupsAndFieldsResourceModel) = JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(objResult.Body)

                    ' A group whose properties is null makes SelectMany throw. The catch below
                    ' shows its message, and the grid keeps its old contents.
                    Dim PropertyFieldResources As List(Of PropertyFieldResourcesModel) = objResources.SelectMany(Function(x) x.properties).ToList

                    ' ToList returns a list, so the Any test decides; with no properties the grid
                    ' keeps its old contents.
                    If PropertyFieldResources IsNot Nothing Then
                        If PropertyFieldResources.Any Then
                            ' Rows with an empty system_name are dropped because that value is the
                            ' key sent on update; VB's <> treats Nothing as "", so Nothing names
                            ' are dropped too.
                            Dim GridDataTable As DataTable = Helpers.ConvertToDataTable((From x In PropertyFieldResources Where x.system_name <> "").ToList, "")
                            ' The added column starts empty and holds the user's input, which
                            ' btnExecute reads.
                            GridDataTable.Columns.Add("Values", GetType(String))

                            Me.grdResult.DataSource = GridDataTable
                            Me.grdResult.ReadOnly = False

                            ' Every column is hidden first, and the loop below then shows only the
                            ' six columns it names.
                            For Each obj As System.Windows.Forms.DataGridViewColumn In Me.grdResult.Columns
                                obj.Visible = False
                            Next

                            For Each objRow As System.Windows.Forms.DataGridViewRow In Me.grdResult.Rows
                                ' A DBNull saved value gives "" from ToString and is skipped. For
                                ' example, saved "ABC" is copied to Values and is sent again on
                                ' Execute unless the user clears it.
                                If Not String.IsNullOrWhiteSpace(objRow.Cells("saved_value").Value.ToString) Then
                                    objRow.Cells("Values").Value = objRow.Cells("saved_value").Value
                                End If
                            Next

                            ' Only Values is editable. A name missing from the DataTable makes
                            ' Columns(name) return Nothing, and the resulting exception goes to
                            ' the Catch.
                            For Each obj As System.Windows.Forms.DataGridViewColumn In Me.grdResult.Columns
                                Me.grdResult.Columns("Values").ReadOnly = False
                                Me.grdResult.Columns("Values").Visible = True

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
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try
    End Sub

    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' Not awaited: the click handler returns at LoadFields' first Await, and the grid fills
        ' when the reply arrives.
        LoadFields()

    End Sub

End Class
