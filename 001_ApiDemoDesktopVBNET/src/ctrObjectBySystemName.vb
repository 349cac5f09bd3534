' Looks up one object by its system name through the API and shows the reply both as indented JSON
' and in the grid. Clicking Execute reads the stored token, passes the system name in an anonymous
' object to Helpers.GetResponse, then parses the body twice: once for display and once into
' ObjectByIdModel for the grid. A mouse-down on a grid cell stores a value from
' Helpers.GetCopyCellGrid, which the context menu's click later copies, so copying relies on that
' mouse-down coming first.
Imports System
Imports System.Collections.Generic
Imports System.Exception
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.ComponentModel

Public Class ctrObjectBySystemName
    Dim Helpers As New Helpers

    ' Get copy value menu on click
    Dim m_strSelectedCell As Object = ""


    ' Get object by System Name
    '
    ' --------------------------------------------------------------------------------
    ' Routine:		ctrObjectBySystemName_Load
    ' Description:  Define a new method for on object load 
    ' ---------
    ' Parameters:
    ' --------------------------------------------------------------------------------

    Private Sub ctrObjectBySystemName_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Clean de event and add a new click event, for the grid
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub

    Private Sub grdResult_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Sub ContextMenuStrip1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContextMenuStrip1.Click
        ' Clipboard.SetText rejects null or empty text, so the copy is skipped when nothing was
        ' captured.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Old output is cleared first so a failed request leaves no stale results on screen.
        txtJSON.Clear()
        grdResult.Columns.Clear()

        Try

            Dim g_strToken As String = Helpers.UToken

            If Not String.IsNullOrEmpty(g_strToken) Then
                Dim objInfo = New With {
                    .system_name = txtSystemName.Text
                   }

                Dim response As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(objInfo, "Objects/ObjectBySystemName?", "", False)

                ' An empty system name is treated like a missing body and falls through to the
                ' error message.
                If Not response.Body Is Nothing AndAlso Not String.IsNullOrEmpty(objInfo.system_name) Then
                    txtJSON.Text = JToken.Parse(response.Body).ToString(Formatting.Indented)
                    Dim resultdDeserialized = JsonConvert.DeserializeObject(Of ObjectByIdModel)(response.Body)

                    If Not resultdDeserialized Is Nothing Then
                        ' The single deserialized object is wrapped in a one-item list so it can
                        ' go through the list-based ConvertToDataTable.
                        Dim lstItems As New List(Of ObjectByIdModel)
                        lstItems.Add(resultdDeserialized)

                        grdResult.DataSource = Helpers.ConvertToDataTable(Of ObjectByIdModel)(lstItems, "ObjectBySystemName?")
                    End If
                Else
                    MsgBox(Helpers.GetErrorMessage(response), MsgBoxStyle.Information, g_ApplicationTile)
                End If
            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' The inner exception is shown when present; otherwise the exception itself is shown.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, g_ApplicationTile)
            End If
        End Try
    End Sub

End Class
