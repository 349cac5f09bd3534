' Fetches the full object list from the web API when the execute button is clicked, shows the raw
' JSON indented in a text box, and shows the deserialized list as a table in the grid. A
' mouse-down on a grid cell stores that cell's text through the shared helper, and clicking the
' context menu copies the stored text to the clipboard. A token from the helper is required before
' any request is sent.
Option Infer On

Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System

Public Class ctrObjects

    Private Helpers As New Helpers
    'Setting for grid selection
    Dim m_strSelectedCell = ""
    Private Sub ctrObjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Setting for grid selection
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        ' The Handles clause already attaches this handler, so removing it first keeps it from
        ' being attached twice.
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub
#Region "Copy to clipboard" 

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If
    End Sub

#End Region


    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        '-----------------------------------------------------
        'Objects    Objects
        '-----------------------------------------------------

        txtJSON.Clear()
        ' Clearing the columns stops the previous result's columns from lingering next to the new
        ' table.
        grdResult.Columns.Clear()

        Try
            'Validations
            Dim strToken As String = Helpers.UToken

            ' A missing or empty token skips the request entirely and only shows a message.
            If Not String.IsNullOrEmpty(strToken) Then
                '--------------------------------------------
                'GET Objects    /Objects
                'This method return all objects
                'returns      -->     the List<Object> Object
                'Authorizations     -->     U
                '--------------------------------------------

                'Web Request
                Dim objRes As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(Nothing, "Objects/Objects?", "", False)

                ' A null body counts as a failure, and the helper builds the message from the
                ' response.
                If objRes.Body IsNot Nothing Then
                    'Format the response body and pass to TextBox
                    txtJSON.Text = JToken.Parse(objRes.Body).ToString(Formatting.Indented)

                    'Serialize Response Body
                    Dim listObjects = JsonConvert.DeserializeObject(Of List(Of ItemsModelObject))(objRes.Body)
                    ' A body holding JSON null deserializes to Nothing, leaving the grid empty.
                    If listObjects IsNot Nothing Then
                        'Pass the Response Body to the Grid
                        grdResult.DataSource = Helpers.ConvertToDataTable(listObjects, "Objects")
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(objRes), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' Exceptions without an inner exception show their own message.
            If ex.InnerException IsNot Nothing Then
                ' ToString shows the inner exception's full detail, including its stack trace.
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try

    End Sub
End Class
