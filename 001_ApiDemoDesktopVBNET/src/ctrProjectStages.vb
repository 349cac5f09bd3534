''' <summary>
''' Requests the stages of one project record and shows the result twice: as indented raw JSON, and
''' as a grid built from the same body read as a list of ProjectStagesResourceModel. The record is
''' identified by the project object id and record id entered in the two numeric inputs. The request
''' is sent only when Helpers.UToken is non-empty. An empty body or a thrown exception ends in a
''' message box. On mouse-down, the grid stores the string returned by Helpers.GetCopyCellGrid in
''' m_strSelectedCell, passing the clicked cell's arguments and the control's context menu.
''' </summary>
Public Class ctrProjectStages

    Private Helpers As New Helpers
    Private m_strSelectedCell As String = ""

    Private Sub ctrProjectStages_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Removing the handler before adding it keeps a single subscription if Load runs more than
        ' once, so one mouse-down calls the handler only once.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown

    End Sub


    Private Sub grdResult_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)

        Me.m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, Me.ContextMenuStrip1)

    End Sub


    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        GetStages()

    End Sub

    Private Async Sub GetStages()

        ' Any failure, including invalid JSON, ends here with an error message.
        Try

            Dim strAccessToken As String = Helpers.UToken

            If String.IsNullOrEmpty(strAccessToken) = False Then

                Dim oParams = New With {.project_object_id = numObjectId.Value, .record_id = numRecordId.Value}
                Dim oResponse = Await Helpers.GetResponse(Of Object)(oParams, "Projects/GetProjectStages?", "", False)

                If oResponse.Body IsNot Nothing AndAlso oResponse.Body <> "" Then

                    'Write Json
                    Me.txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(oResponse.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    Dim oResourceModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ProjectStagesResourceModel))(oResponse.Body)
                    ' A JSON literal null deserializes to Nothing, so this guard avoids calling
                    ' ToList on it. An empty array gives an empty list, and the grid then keeps
                    ' whatever it showed before.
                    Dim oList = If(oResourceModel Is Nothing, Nothing, oResourceModel.ToList())

                    If oList IsNot Nothing AndAlso oList.Any() Then

                        'As a basic reference we will also load the grid with the results
                        'To define your collection just change the name of your ResourceModel in the Type parameter below
                        Dim odt As DataTable = Helpers.ConvertToDataTable(Of ProjectStagesResourceModel)(oList.ToList(), "")

                        'Display Result
                        grdResult.DataSource = odt
                        grdResult.ReadOnly = False

                    End If

                Else
                    MessageBox.Show("An error occurred. Please Try Again!", modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Else
                MessageBox.Show("You must provide a valid Token!", modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            'Tell the user the request did not complete
            MessageBox.Show("An error occurred. Please Try Again!" & Environment.NewLine & ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


End Class
