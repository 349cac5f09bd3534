' Implements a control for creating a document through the API. First, the user picks a file, an
' optional thumbnail image, an object id and a field group id. LoadFields then fetches the group's
' field definitions and shows them in grdResult, where only the Values column can be edited.
' btnExecute_Click reads back each non-blank Values cell, paired with its system_name, and posts
' those pairs with the file bytes to PropertyCard/CreateDocument. Both requests stop early when
' Helpers.UToken is empty, and both show the raw response, pretty-printed, in txtJSON.
Imports System.IO
Imports Microsoft.VisualBasic.CompilerServices
Public Class ctrDocumentSave

    Private Helpers As Helpers = New Helpers

    ''' <summary>
    ''' Holds the text captured on the last grid mouse-down so the context menu's Click can copy it
    ''' later; it stays empty until a cell has been pressed.
    ''' </summary>
    Private m_strSelectedCell As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Removing the handler before adding it keeps repeated Load events from stacking extra
        ' AddHandler subscriptions.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub grdResult_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' An empty capture leaves the clipboard untouched, because Clipboard.SetText does not
        ' accept an empty string.
        If (Not String.IsNullOrEmpty(m_strSelectedCell)) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
    End Sub

    Private Sub grdResult_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)

    End Sub

#Region "GetParameters"

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim openFD As OpenFileDialog = New OpenFileDialog With {
           .InitialDirectory = "C:\",
           .Title = "Browse Text Files",
           .CheckFileExists = True,
           .CheckPathExists = True,
           .RestoreDirectory = True,
           .ReadOnlyChecked = True,
           .ShowReadOnly = True
       }
        ' The path is written only when the user confirms, so cancelling keeps the previously
        ' chosen file.
        If openFD.ShowDialog() = DialogResult.OK Then textBox1.Text = openFD.FileName
    End Sub

    Private Sub btnBrowseThumbnail_Click(sender As Object, e As EventArgs) Handles btnBrowseThumbnail.Click
        Dim openFD As OpenFileDialog = New OpenFileDialog With {
           .InitialDirectory = "C:\",
           .Title = "Select an Image File",
           .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff|All Files|*.*",
           .CheckFileExists = True,
           .CheckPathExists = True,
           .RestoreDirectory = True,
           .ReadOnlyChecked = True,
           .ShowReadOnly = True
       }

        If openFD.ShowDialog() = DialogResult.OK Then
            ' Only the path is stored here; btnExecute_Click turns it into bytes with ToFileBytes
            ' when the request is built.
            tblThumbnail.Text = openFD.FileName
        End If
    End Sub

    ''' <summary>
    ''' One entry of the fields list sent on create: key comes from the row's system_name and value
    ''' from its Values cell.
    ''' </summary>
    Public Class PropertyCardFieldsParameters
        Public Property key As String
        Public Property value As String
    End Class

    ''' <summary>
    ''' Declared as Async Sub, so callers cannot await it, and every failure is reported through the
    ''' Catch block instead of being thrown.
    ''' </summary>
    Private Async Sub LoadFields()
        Try
            Dim key As String = Helpers.UToken
            If String.IsNullOrEmpty(key) Then
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' numRecordId supplies field_group_id, while record_id is always sent as -1.
            Dim model = New With {.object_id = numObjectId.Value, .record_id = -1, .field_group_id = numRecordId.Value}
            Dim tskResult As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(model, "PropertyCard/GroupsAndFieldsSettings?", "", False)

            ' A missing or empty body is treated as a failed request.
            If tskResult.Body IsNot Nothing AndAlso tskResult.Body <> "" Then
                txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(tskResult.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                Dim lst As List(Of GroupsAndFieldsResourceModel) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of GroupsAndFieldsResourceModel))(tskResult.Body)
                ' Flattens the properties of every returned group into one list, so the grid shows
                ' the fields of all groups together.
                Dim lstPropertyFields = lst.SelectMany(Function(x) x.properties).ToList

                If lstPropertyFields IsNot Nothing AndAlso lstPropertyFields.Any Then
                    ' In VB string comparison Nothing equals "", so fields whose system_name is
                    ' Nothing or empty are both dropped and never become rows.
                    Dim dt = Helpers.ConvertToDataTable(lstPropertyFields.Where(Function(x) x.system_name <> "").ToList, "")
                    ' This extra empty column is where the user types values; btnExecute_Click
                    ' later reads it back by this name.
                    dt.Columns.Add("Values", GetType(String))

                    grdResult.DataSource = dt
                    grdResult.ReadOnly = False

                    ' Hides every column first, so only the columns revealed below stay visible.
                    For Each column As DataGridViewColumn In grdResult.Columns
                        column.Visible = False
                    Next

                    For Each row As DataGridViewRow In grdResult.Rows
                        ' Pre-fills Values with the field's default, so a default such as "0" is
                        ' submitted unless the user clears it.
                        If Not String.IsNullOrWhiteSpace(row.Cells("default_value").Value.ToString()) Then
                            row.Cells("Values").Value = row.Cells("default_value").Value
                        End If
                    Next

                    ' None of these settings use the loop variable, so the end state is the same
                    ' as applying them once; any missing column name throws and is shown by the
                    ' Catch.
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
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

#End Region

    Private Async Sub BtnGetFields_Click(sender As Object, e As EventArgs) Handles BtnGetFields.Click
        ' Not awaited: LoadFields is a Sub, so the click returns at its first Await.
        LoadFields()
    End Sub

#Region "Execute"

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clears the previous response so an early exit or failure does not leave stale JSON on
        ' screen.
        txtJSON.Text = ""

        Try
            Dim key As String = Helpers.UToken
            If String.IsNullOrEmpty(key) Then
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim lst As List(Of PropertyCardFieldsParameters) = New List(Of PropertyCardFieldsParameters)

            For Each row As DataGridViewRow In grdResult.Rows
                ' Rows whose Values cell is blank or whitespace are not sent, so those fields are
                ' omitted from the request.
                If Not String.IsNullOrWhiteSpace(row.Cells("Values").Value.ToString()) Then
                    lst.Add(New PropertyCardFieldsParameters With {.key = row.Cells("system_name").Value.ToString(), .value = row.Cells("Values").Value.ToString()})
                End If
            Next

            Dim StrFullFileName As String = textBox1.Text
            ' Reads the whole file into memory. An empty or invalid path throws here, and the
            ' Catch block shows the exception message.
            Dim bf As Byte() = File.ReadAllBytes(StrFullFileName)
            'Suggest in your implementation you use HTTPContent.LoadIntoBuffer (Method) (System.Net.Http) | Microsoft Learn https://learn.microsoft.com/en-us/dotnet/api/system.net.http.httpcontent.loadintobuffer?view=net-7.0
            Dim model = New With {.object_id = numObjectId.Value, .field_group_id = numRecordId.Value, .fields = lst, .file_name = Path.GetFileName(StrFullFileName), .file = bf, .thumbnail = tblThumbnail.Text.ToFileBytes()}
            ' file_name carries only the file's name, so "C:\docs\a.pdf" is sent as "a.pdf".
            ' Unlike LoadFields, this call passes True, and its result is read from ResultInsert
            ' rather than Body.
            Dim tskResult As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(model, "PropertyCard/CreateDocument", "", True)

            Dim resultBody As String = Nothing
            ' A missing ResultInsert and an empty response body both show the same generic error.
            If tskResult.ResultInsert IsNot Nothing Then
                Dim content As System.Net.Http.HttpContent = tskResult.ResultInsert.Content
                resultBody = Await content.ReadAsStringAsync()
                If Not String.IsNullOrEmpty(resultBody) Then
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(resultBody).ToString(Newtonsoft.Json.Formatting.Indented)
                    Dim resultModel As ResponseMessageModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResponseMessageModel)(resultBody)
                    If resultModel IsNot Nothing Then
                        ' The server's Success flag chooses the icon: Information when it is true,
                        ' Error when it is false, while the message text is shown either way.
                        MessageBox.Show(resultModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(resultModel.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

End Class
