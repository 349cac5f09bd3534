' Adds record ids to a project stage as deliverables, or removes them, through a web API. The
' click handler first checks the token from Helpers. It then turns the comma-separated id text
' into a list of Long and wraps it with the numeric inputs in an anonymous object. It awaits
' Helpers.GetResponse on the task path chosen by IsForAddItems and shows the returned message.
Imports System.Net.Http
Imports System.Threading.Tasks
Imports Newtonsoft.Json

Public Class ctrProjectsDeliverables
    ''' <summary>
    ''' Picks which of the two task paths the click handler sends, so the same control can serve
    ''' both adding and removing.
    ''' </summary>
    Public IsForAddItems As Boolean = True
    Dim Helpers As New Helpers()
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try

            Dim Token = Helpers.UToken
            If Not String.IsNullOrEmpty(Token) Then

                Dim stringTaskResponse As Task(Of AsyncMethods.WebRequest.Response)


                Dim ItemIds As New List(Of Long)

                ' An empty text box leaves ItemIds empty, and the request still goes out with an
                ' empty record_ids list.
                If Not String.IsNullOrEmpty(txtRecordIds.Text) Then
                    If txtRecordIds.Text.Contains(",") Then
                        Dim MultiId = txtRecordIds.Text.Split(","c)

                        For Each sItem As String In MultiId

                            ' Input "12, 34" splits into "12" and " 34", and both parse. "12,,34"
                            ' gives an empty entry that throws FormatException, which ends up in
                            ' the Catch below.
                            ItemIds.Add(Convert.ToInt64(sItem))
                        Next
                    Else
                        ItemIds.Add(Convert.ToInt64(txtRecordIds.Text))
                    End If

                End If

                Dim sCustomsetting As New With {.project_object_id = numObjectId.Value, .project_record_id = numRecordId.Value, .record_ids = ItemIds, .object_id = numChildObjectId.Value, .project_stage_id = numStageId.Value}
                Dim sTask = ""
                If IsForAddItems Then
                    sTask = "Projects/AddDeliverablesToProjectStage"
                Else
                    sTask = "Projects/RemoveDeliverablesToProjectStage"
                End If

                stringTaskResponse = Helpers.GetResponse(Of Object)(sCustomsetting, sTask, "", True)

                Dim response = Await stringTaskResponse

                If response.ResultInsert IsNot Nothing Then

                    Dim content As HttpContent = response.ResultInsert.Content
                    Dim myContent As String = Await content.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(myContent) Then
                        Dim oResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(myContent)

                        If oResponseMessageModel IsNot Nothing Then
                            ' The icon follows Success: Information when true, Error otherwise. If
                            ' the JSON deserializes to Nothing, no message is shown.
                            MessageBox.Show(oResponseMessageModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(oResponseMessageModel.Success = True, (MessageBoxIcon.Information), (MessageBoxIcon.Error)))
                        End If

                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, (MessageBoxIcon.Information))
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, (MessageBoxIcon.Information))

                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, (MessageBoxIcon.Information))
            End If
        Catch ex As Exception
            ' Any exception, including id parse failures, is shown here as a warning instead of
            ' escaping the async event handler.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, (MessageBoxIcon.Warning))
        End Try
    End Sub
End Class
