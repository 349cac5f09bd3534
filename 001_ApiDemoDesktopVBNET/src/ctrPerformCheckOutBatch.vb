Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Sends the text box contents and the numeric value to the "PropertyCard/CheckOutBatch" endpoint
''' when the button is clicked, and reports the server's reply in a message box.
''' </summary>
Public Class ctrPerformCheckOutBatch
    ''' <summary>
    ''' Supplies the token read in the click handler and the GetResponse call that performs the
    ''' request.
    ''' </summary>
    Dim Helpers As New Helpers

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Errors from the awaited calls are caught by the Try in this handler.
    ''' </summary>
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            Dim token As String = Helpers.UToken
            If Not String.IsNullOrEmpty(token) Then
                ' jsonData is sent as the raw, unchecked text from textBox1, and bom_level is the
                ' numeric control's Decimal value.
                Dim data = New With {.jsonData = textBox1.Text, .bom_level = numRecordId.Value}
                Dim requestResponse = Await Helpers.GetResponse(Of Object)(data, "PropertyCard/CheckOutBatch", "", True)
                ' A null ResultInsert leads to the generic error message below.
                If requestResponse.ResultInsert IsNot Nothing Then
                    Dim responseData = requestResponse.ResultInsert.Content
                    Dim responseString = Await responseData.ReadAsStringAsync
                    If Not String.IsNullOrEmpty(responseString) Then
                        Dim responseModel As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(responseString)
                        ' If the reply deserializes to Nothing, no message is shown.
                        If responseModel IsNot Nothing Then
                            ' The icon follows Success: Information when true, Error when false.
                            MessageBox.Show(responseModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(responseModel.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Any thrown error, such as a request or JSON parsing failure, is shown with its own
            ' message.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
