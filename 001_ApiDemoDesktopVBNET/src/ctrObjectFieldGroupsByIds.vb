''' <summary>
''' A Windows Forms user control that sends an object id and a group object id to the
''' Objects/ObjectFieldGroupByIds endpoint, shows the raw reply as indented JSON and binds the
''' parsed GroupObject to a grid. A mouse-down on a grid cell stores text from
''' Helpers.GetCopyCellGrid in m_strSelectedCell, which the context menu click later copies to the
''' clipboard, so a cell must be pressed before copying has anything to use.
''' </summary>
Public Class ctrObjectFieldGroupsByIds

    Private Helpers As New Helpers

    ''' <summary>
    ''' Holds the text taken from the last pressed cell; an empty value means there is nothing to
    ''' copy.
    ''' </summary>
    Dim m_strSelectedCell = ""

    Private Sub ctrObjectFieldGroupsByIds_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Removing first stops repeated loads from stacking extra AddHandler subscriptions.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub
    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown

        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)

    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click

        ' Clipboard.SetText throws on an empty string, so copying is skipped when no cell text was
        ' stored.
        If Not String.IsNullOrEmpty(m_strSelectedCell) Then
            Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text)
        End If

    End Sub
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Old output is cleared first so a failed call leaves no stale results on screen.
        txtJSON.Clear()

        grdResult.Columns.Clear()

        Try

            Dim m_vdUserToken As String = Helpers.UToken

            If String.IsNullOrEmpty(m_vdUserToken) Then
                MsgBox("You must provide a valid Token!", vbInformation + vbOKOnly, g_ApplicationTile)
                Exit Sub
            End If

            Dim g_Request = New With {.object_id = numObjectId.Value, .group_object_id = numGroupObjectId.Value}

            Dim g_Response As AsyncMethods.WebRequest.Response =
                    Await Helpers.GetResponse(Of Object)(g_Request, "Objects/ObjectFieldGroupByIds?", "", False)

            ' A missing body counts as failure, and Helpers builds the message from the response.
            If g_Response.Body IsNot Nothing Then

                Dim objObjectFieldGroupsByIds As New List(Of GroupObject)

                txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(g_Response.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                ' The single returned object is wrapped in a list because ConvertToDataTable takes
                ' a list.
                objObjectFieldGroupsByIds.Add(Newtonsoft.Json.JsonConvert.DeserializeObject(Of GroupObject)(g_Response.Body))

                If objObjectFieldGroupsByIds.Any Then grdResult.DataSource = Helpers.ConvertToDataTable(objObjectFieldGroupsByIds, "ObjectFieldGroupByIds")

            Else
                MsgBox(Helpers.GetErrorMessage(g_Response), vbInformation + vbOKOnly, g_ApplicationTile)
            End If

        Catch ex As Exception
            ' Exceptions without an inner exception show their own message.
            If ex.InnerException IsNot Nothing Then MsgBox(ex.InnerException.ToString, vbExclamation + vbOKOnly, g_ApplicationTile) Else MsgBox(ex.Message, vbExclamation + vbOKOnly, g_ApplicationTile)
        End Try

    End Sub

End Class
