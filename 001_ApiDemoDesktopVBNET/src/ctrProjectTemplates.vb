''' <summary>
''' A user control that fetches project templates for the object id in numObjectId and shows the
''' reply twice: as indented JSON in txtJSON and as rows in grdResult. Clicking Execute runs
''' GetTemplates, which needs a non-empty Helpers.UToken and passes the id and the
''' Projects/GetProjectTemplates? path to Helpers.GetResponse. The reply body is deserialized into
''' ProjectTemplatesResourceModel items, converted to a DataTable and bound to the grid. A
''' mouse-down on a grid cell stores whatever Helpers.GetCopyCellGrid returns in m_strSelectedCell.
''' </summary>
Public Class ctrProjectTemplates
    Private Helpers As New Helpers
    Private m_strSelectedCell As String = ""
    Public Sub New()
        ' Necesario para el Diseñador de Windows Forms
        InitializeComponent()

    End Sub

    Private Sub ctrProjectStages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removing before adding keeps a single CellMouseDown subscription if Load runs again, so
        ' one click never triggers the handler twice.
        RemoveHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
        AddHandler grdResult.CellMouseDown, AddressOf grdResult_CellMouseDown
    End Sub
    Private Sub grdResult_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1)
    End Sub

    Private Async Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        ' GetTemplates is an Async Sub, so this handler returns at its first Await, and
        ' GetTemplates must catch its own errors.
        Call GetTemplates()
    End Sub

    Private Async Sub GetTemplates()
        ' Any exception from the request or from parsing ends the call with an error message.
        Try
            Dim m_Token As String = Helpers.UToken

            If Not String.IsNullOrEmpty(m_Token) Then
                Dim objectId As New RequestParameter(Of Decimal)(Me.numObjectId.Value)
                Dim dtGetTemplates = Await Helpers.GetResponse(Of Object)(objectId, "Projects/GetProjectTemplates?", "", False)

                If dtGetTemplates.Body IsNot Nothing AndAlso dtGetTemplates.Body <> "" Then
                    ' JToken.Parse throws on a body that is not valid JSON, so such a body goes to
                    ' the Catch before the grid changes.
                    Me.txtJSON.Text = Newtonsoft.Json.Linq.JToken.Parse(dtGetTemplates.Body).ToString(Newtonsoft.Json.Formatting.Indented)

                    Dim listResult = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ProjectTemplatesResourceModel))(dtGetTemplates.Body)
                    Dim list = If(listResult Is Nothing, Nothing, listResult.ToList)

                    If list IsNot Nothing Then
                        ' An empty list leaves the grid showing the previous result.
                        If list.Any Then
                            Dim dt As DataTable = Nothing
                            dt = Helpers.ConvertToDataTable(list.ToList, "")
                            Me.grdResult.DataSource = dt
                            Me.grdResult.ReadOnly = False
                        End If


                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred. Please Try Again!" & vbCrLf & ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
