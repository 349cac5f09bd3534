' Sends the text box contents and the numeric value to the "PropertyCard/CheckInBatch" endpoint
' when the button is clicked, then reports the outcome in a message box. The reply body is parsed
' as ResponseMessageModel, whose Success flag picks the information or error icon.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrPerformCheckInBatch
    Private Helpers As Helpers = New Helpers

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            ' The request is sent only when a token is present; otherwise the user is asked for
            ' one.
            Dim uToken As String = Helpers.UToken
            If String.IsNullOrEmpty(uToken) = False Then

                ' The text goes unparsed as jsonData, and the numeric control value becomes
                ' bom_level.
                Dim request = New With {.jsonData = textBox1.Text, .bom_level = numRecordId.Value}
                Dim response As AsyncMethods.WebRequest.Response

                response = Await Helpers.GetResponse(Of Object)(request, "PropertyCard/CheckInBatch", "", True)
                ' A missing HTTP result and an empty body both show the same retry message.
                If Not response.ResultInsert Is Nothing Then
                    Dim content As HttpContent = response.ResultInsert.Content
                    Dim result = Await content.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(result) Then
                        Dim responseMessage = JsonConvert.DeserializeObject(Of ResponseMessageModel)(result)

                        If Not responseMessage Is Nothing Then
                            MessageBox.Show(responseMessage.Message, g_ApplicationTile, MessageBoxButtons.OK, If(responseMessage.Success = True, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Any exception, including invalid JSON, ends here because an Async Sub has no caller
            ' to rethrow to.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
