' Handles the execute button for a user-and-group lookup: it requests the users in the group
' chosen in numGroupId, shows the returned JSON indented in txtJSON and binds the deserialized
' models as a table to grdResult, reporting a missing token, an empty body or any exception in a
' message box.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ctrGetUsersInGroup
    Private Helpers As New Helpers()
    Private m_strSelectedCell As String = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Async Sub btnExecute_Click(sender As Object, e As System.EventArgs) Handles btnExecute.Click
        ' Clearing first means output from an earlier run never survives a failed request.
        txtJSON.Clear()
        grdResult.Columns.Clear()

        Try
            Dim token As String = Helpers.UToken

            If Not String.IsNullOrEmpty(token) Then
                Dim parameter As RequestParameter(Of Decimal) = New RequestParameter(Of Decimal)(numGroupId.Value)
                Dim resultObject As AsyncMethods.WebRequest.Response
                ' The group id from numGroupId becomes the request parameter, and awaiting keeps
                ' the form responsive.
                resultObject = Await Helpers.GetResponse(Of Object)(parameter, "UsersAndGroups/GetUserInGroup?", "", False)

                If resultObject.Body IsNot Nothing Then
                    ' JToken.Parse throws on a body that is not JSON, which ends in the Catch
                    ' below.
                    txtJSON.Text = JToken.Parse(resultObject.Body).ToString(Formatting.Indented)

                    Dim lstModels As List(Of UsersAndGroupsResourceModel) = JsonConvert.DeserializeObject(Of List(Of UsersAndGroupsResourceModel))(resultObject.Body)
                    If lstModels IsNot Nothing AndAlso lstModels.Capacity > 0 Then
                        grdResult.DataSource = Helpers.ConvertToDataTable(lstModels, "UsersAndGroups")
                    End If
                Else
                    MessageBox.Show(Helpers.GetErrorMessage(resultObject), g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' This Catch keeps exceptions from escaping the Async Sub event handler.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
