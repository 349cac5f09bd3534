' A user control that asks the API to add or remove users as resources in a project stage. The
' public IsForAddResource flag is read at Load to set the description label and again on each
' click to pick the endpoint, so set it before Load for the label to match. A click parses
' comma-separated user IDs, combines them with three numeric inputs into an anonymous parameter
' object, and sends it through Helpers.GetResponse. The reply's success flag and message are shown
' in a message box.
Imports Newtonsoft.Json

Public Class ctrProjects
    ''' <summary>
    ''' Defaults to True, so the control is in add mode unless a caller clears this flag.
    ''' </summary>
    Public IsForAddResource As Boolean = True

    Dim Helpers As New Helpers
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ctrProjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IsForAddResource Then
            lblDescription.Text = "Add Resources in stages"
        Else
            lblDescription.Text = "Remove Resources in stages"
        End If
    End Sub
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            Dim g_CredentialToken As String = Helpers.UToken

            ' A missing or empty token skips the request and shows the token message instead.
            If Not String.IsNullOrEmpty(g_CredentialToken) Then
                Dim UserList As New List(Of Long)
                ' An empty box leaves UserList empty, and the request is still sent with no user
                ' IDs.
                If String.IsNullOrEmpty(Me.txtUserIds.Text) = False Then
                    If Me.txtUserIds.Text.Contains(",") Then
                        ' Each piece goes to Convert.ToInt64, so "12, 34" gives 12 and 34, while
                        ' "12," or "a,1" throws and lands in the Catch block.
                        Dim arr() As String = Me.txtUserIds.Text.Split(","c)
                        For Each usr As String In arr
                            UserList.Add(Convert.ToInt64(usr))
                        Next
                    Else
                        UserList.Add(Convert.ToInt64(Me.txtUserIds.Text))
                    End If

                End If
                ' The numeric inputs' Values are Decimal, so the stage, object and record IDs are
                ' sent as decimals, not Long.
                Dim Prm = New With {.project_stage_id = Me.numStageId.Value, .project_object_id = Me.numObjectId.Value, .record_id = Me.numRecordId.Value, .user_ids = UserList}
                Dim Endpoint As String = ""

                If IsForAddResource Then
                    Endpoint = "Projects/AddResourcesInProjectStage"
                Else
                    Endpoint = "Projects/RemoveResourcesInProjectStage"
                End If
                Dim Response = Await Helpers.GetResponse(Of Object)(Prm, Endpoint, "", True)
                If Response.ResultInsert IsNot Nothing Then
                    Dim Result = Await Response.ResultInsert.Content.ReadAsStringAsync
                    If Not String.IsNullOrEmpty(Result) Then

                        Dim Tasks As ResponseMessageModel
                        Tasks = JsonConvert.DeserializeObject(Of ResponseMessageModel)(Result)
                        ' If deserialization returns Nothing, no message box appears at all.
                        If Tasks IsNot Nothing Then

                            If Tasks.Success = True Then
                                MessageBox.Show(Tasks.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show(Tasks.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
End Class
