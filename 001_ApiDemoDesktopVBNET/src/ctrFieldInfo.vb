' Fetches the settings of one property-card field and shows them as indented JSON and as a one-row
' grid. Execute reads the object and field ids from two numeric inputs and calls GetFieldsSettings
' through Helpers with the stored token. A cell mouse-down stores a value that the context menu's
' click copies to the clipboard.
Imports System.Net.Http
Imports System.Reflection
Imports Newtonsoft.Json
Public Class ctrFieldInfo

    Dim Helpers As Helpers = New Helpers
    ''' <summary>
    ''' Text captured on the last cell mouse-down; while empty, the menu copies nothing.
    ''' </summary>
    Dim m_strSelectedCell As String = ""

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub ctrRecordInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Removing before adding keeps the subscription count from growing if Load runs again.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown

        m_strSelectedCell = Me.Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)

    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        If String.IsNullOrEmpty(m_strSelectedCell) = False Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If

    End Sub

    Private Async Sub btnExecute_ClickAsync(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Old output is cleared first, so a failed call leaves an empty view.
        txtJSON.Text = ""
        grdResult.Columns.Clear()

        Try

            Dim m_strToken As String = Helpers.UToken

            ' With no token nothing is requested and a message asks for one.
            If String.IsNullOrEmpty(m_strToken) = False Then

                ' Anonymous object carrying the query parameters, taken from the numeric controls.
                Dim oParameters = New With {.object_id = Me.numObjectId.Value, .field_id = Me.numFieldId.Value}

                Dim strUrl As String = "PropertyCard/GetFieldsSettings?"

                Dim oResponse As AsyncMethods.WebRequest.Response = Await Me.Helpers.GetResponse(Of Object)(oParameters, strUrl, "", False)

                If oResponse.Body IsNot Nothing Then

                    '' We format the result in JSON format.
                    txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(oResponse.Body).ToString(Formatting.Indented)

                    ' Only a result with a non-blank system_name reaches the grid, wrapped in a
                    ' one-item list for ConvertToDataTable.
                    Dim oResult As PropertyFieldResourcesModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of PropertyFieldResourcesModel)(oResponse.Body)

                    If String.IsNullOrWhiteSpace(oResult.system_name) = False Then

                        Dim r_oResult As System.Collections.Generic.List(Of PropertyFieldResourcesModel) = New System.Collections.Generic.List(Of PropertyFieldResourcesModel)()

                        r_oResult.Add(oResult)

                        grdResult.DataSource = Helpers.ConvertToDataTable(Of PropertyFieldResourcesModel)(r_oResult, "FieldInfo")

                    End If

                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Any exception, including a body that is not valid JSON, shows its message as a
            ' warning.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

End Class
