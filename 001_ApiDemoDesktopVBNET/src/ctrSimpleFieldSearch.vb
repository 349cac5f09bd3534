''' <summary>
''' Lets the user fetch the simple search fields of one object by its numeric id, showing the reply
''' as indented JSON and as a grid. The execute handler relies on the shared Helpers instance for
''' the token, the request and the table conversion. Pressing a grid cell stores its text through
''' Helpers, and the context menu later copies that stored text, so copying only works after a cell
''' has been pressed.
''' </summary>
Public Class ctrSimpleFieldSearch

    Dim Helpers As New Helpers()
    ''' <summary>
    ''' Declared without a type, so it holds an Object; the handlers convert it with CStr before
    ''' use.
    ''' </summary>
    Dim m_strSelectedCell = ""


    Private Sub ctrSimpleFieldSearch_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Removing before adding keeps repeated Load events from stacking further AddHandler
        ' subscriptions of this handler.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub

    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdResult.CellMouseDown

        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)

    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        If Not String.IsNullOrEmpty(CStr(m_strSelectedCell)) Then
            Clipboard.SetText(CStr(m_strSelectedCell), TextDataFormat.Text)
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        txtJSON.Clear()
        grdResult.Columns.Clear()

        Try

            Dim strToken = Helpers.UToken

            If Not String.IsNullOrEmpty(strToken) Then

                ' The request body carries only the id chosen in the numeric control.
                Dim body As New ObjectIdParameter(Of Decimal)(numObjectId.Value)

                Dim _resp As AsyncMethods.WebRequest.Response
                Dim objResponse As Task(Of AsyncMethods.WebRequest.Response) = Helpers.GetResponse(Of Object)(body, "Objects/SimpleSearchFields?", "", False)

                _resp = Await objResponse

                ' A body that is not valid JSON throws here and goes to the Catch block before
                ' deserialization.
                txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(_resp.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                Dim result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Generic.List(Of SimpleSearchModel))(_resp.Body)

                If result IsNot Nothing Then
                    If result.Capacity > 0 Then
                        grdResult.DataSource = Helpers.ConvertToDataTable(result, "SimpleSearchFields")
                    End If
                Else

                    ' Reached when deserialization yields Nothing; the message text comes from the
                    ' response via Helpers.
                    MsgBox(Helpers.GetErrorMessage(_resp), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, g_ApplicationTile)

                End If

            Else
                MsgBox("You must provide a valid Token!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, g_ApplicationTile)
                Exit Sub
            End If

        Catch ex As Exception
            ' When an inner exception exists, its full ToString is shown, stack trace included;
            ' otherwise only the outer message.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_ApplicationTile)
            End If

        End Try


    End Sub


End Class
