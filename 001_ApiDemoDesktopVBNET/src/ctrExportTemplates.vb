Imports System.Net
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Newtonsoft.Json.Linq

Public Class ctrExportTemplates
    Private ReadOnly Helpers As Helpers = New Helpers
    ''' <summary>
    ''' Holds the value of the last right-clicked cell; it stays empty until a cell is picked, and
    ''' copying does nothing while it is empty.
    ''' </summary>
    Dim m_strSelectedCell = ""

#Region "Form Functions"
    Private Sub ctrTemplates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps exactly one subscription if Load runs more than once, so a
        ' right-click never fires the handler twice.
        RemoveHandler Me.grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler Me.grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

#End Region

#Region "Speedsheet cmb selected value copy"
    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        'This function will add a right click option on the cells to copy the selected value
        'By default only a cell context menu is available to copy all the cell
        m_strSelectedCell = Me.Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText throws on an empty string, so an empty selection leaves the clipboard
        ' unchanged.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub
#End Region

#Region "Main Function"
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clear old results first so a failed or rejected request never leaves the previous reply
        ' on screen.
        Me.txtJSON.Text = ""
        Me.grdResult.Columns.Clear()
        ' An exception escaping an Async Sub would surface on the UI thread, so the whole request
        ' stays inside this Try.
        Try
            Dim strToken As String = Helpers.UToken
            If Not String.IsNullOrEmpty(strToken) Then
                'First we create a parameter object
                Dim parameters As New Parameter(Of Decimal)(Me.numObjectId.Value)
                'Then we submit the request passing the object to the JSON Body
                Dim oResponse = Await Helpers.GetResponse(Of Object)(parameters, "File/ExportTemplates?", "Get", False)
                'This will handle the response once received
                If oResponse.Body IsNot Nothing And oResponse.Result.StatusCode = HttpStatusCode.OK Then
                    'Prepare your JSON for the textbox
                    Me.txtJSON.Text = JToken.Parse(oResponse.Body).ToString(Newtonsoft.Json.Formatting.Indented)
                    'This will show you how to deserialize the result into an object structure
                    Dim lstResult As List(Of TemplateData) = JsonConvert.DeserializeObject(Of List(Of TemplateData))(oResponse.Body)
                    'Extra - This will shos how to create a datatable from the object structure and bind it to the grid
                    If lstResult IsNot Nothing Then
                        ' A body of "null" deserializes to Nothing, which leaves the grid empty.
                        Me.grdResult.DataSource = Helpers.ConvertToDataTable(lstResult, "ExportTemplates")
                    End If
                Else
                    MsgBox(oResponse.Result.StatusDescription, vbInformation + vbOKOnly, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", vbInformation + vbOKOnly, g_ApplicationTile)
            End If
        Catch ex As Exception
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            End If
        End Try
    End Sub

#End Region

End Class
