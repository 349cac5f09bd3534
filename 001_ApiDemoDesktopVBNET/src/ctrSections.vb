' Fetches the property card sections for a chosen object id from the API and shows them as
' indented JSON and as a grid. The execute button reads the token from Helpers, sends a GET
' request and fills both views. A mouse-down on the grid records a cell value, which the context
' menu later copies to the clipboard.
Imports System
Imports System.Collections.Generic
Imports System.Net.Http
Imports System.Windows.Forms
Imports System.Web.HttpUtility
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Public Class ctrSections
    Private ReadOnly Helpers As Helpers = New Helpers()
    ''' <summary>
    ''' Holds what Helpers.GetCopyCellGrid returned for the most recently pressed cell, and the
    ''' context menu reads it on click.
    ''' </summary>
    Private m_strSelectedCell As Object = ""

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ctrSections_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handler before adding it keeps one subscription if Load runs again, so each
        ' mouse-down calls the handler once.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        If (Not String.IsNullOrEmpty(m_strSelectedCell)) Then Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        ' Clears the output from any earlier run first, so a failed call leaves the text box and
        ' grid empty.
        txtJSON.Text = ""
        grdResult.Columns.Clear()

        Try
            Dim strToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(strToken) Then
                Dim iObjectId As ObjectIdParameter(Of Decimal) = New ObjectIdParameter(Of Decimal)(numObjectId.Value)

                Dim result = Await Helpers.GetResponse(Of Object)(iObjectId, "PropertyCard/Sections?", "Get", False)
                If (result.Body IsNot Nothing) Then
                    txtJSON.Text = JToken.Parse(result.Body).ToString(Formatting.Indented)
                    Dim tabs = JsonConvert.DeserializeObject(Of List(Of PropertyCardSectionModel))(result.Body)
                    If Not tabs Is Nothing Then
                        If tabs.Capacity > 0 Then grdResult.DataSource = Helpers.ConvertToDataTable(Of PropertyCardSectionModel)(tabs, "Sections")
                    Else
                        MsgBox(Helpers.GetErrorMessage(result), MsgBoxStyle.Information, g_ApplicationTile)
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(result), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If
        Catch ex As Exception
            ' Shows the inner exception's text when there is one, which is the wrapped error
            ' rather than the outer one.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString), MsgBoxStyle.Exclamation, g_ApplicationTile)
        End Try
    End Sub
End Class
