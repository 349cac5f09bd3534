' Sends a check-out request for one record when the button is clicked and reports the outcome in a
' message box. The handler reads the stored token, builds a request from the object id, record
' GUID and BOM level controls, and awaits the Helpers call to the PropertyCard/CheckOut endpoint.
' The JSON reply is read into a ResponseMessageModel, whose Message is shown with an icon chosen
' by Success.
Imports System.ComponentModel
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrPerformCheckOut

    Dim Helpers As New Helpers

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Exceptions from an Async Sub cannot be observed by its caller, so every failure is caught
    ''' inside this handler.
    ''' </summary>
    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        Try

            Dim _UToken As String = Helpers.UToken
            ' A null or empty token skips the request entirely and shows a token prompt instead.
            If Not String.IsNullOrEmpty(_UToken) Then

                ''#INI Call Api
                Dim _ModelCheckOut = New With {.object_id = numObjId.Value, .record_guid = txtRecordGuid.Text,
                                               .bom_level = numBomLevel.Value}

                ' A null ResultInsert means there is no reply to read, and the generic error
                ' message is shown below.
                Dim _Response As AsyncMethods.WebRequest.Response = Await Helpers.GetResponse(Of Object)(_ModelCheckOut, "PropertyCard/CheckOut", "", True)
                ''#END Call Api

                ''#INI Output
                If _Response.ResultInsert IsNot Nothing Then

                    Dim _Content As HttpContent = _Response.ResultInsert.Content
                    Dim _Json As String = Await _Content.ReadAsStringAsync()

                    If Not String.IsNullOrEmpty(_Json) Then

                        Dim _ResponseModel As ResponseMessageModel = JsonConvert.DeserializeObject(Of ResponseMessageModel)(_Json)
                        ' If deserialization yields Nothing, no message is shown at all.
                        If _ResponseModel IsNot Nothing Then

                            ' Success set to True shows the Information icon, and False shows the
                            ' Error icon.
                            MessageBox.Show(_ResponseModel.Message, g_ApplicationTile, MessageBoxButtons.OK, If(_ResponseModel.Success,
                                                MessageBoxIcon.Information, MessageBoxIcon.Error))

                        End If

                    Else

                        MessageBox.Show("An error occurred. Please Try Again!",
                                    g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                Else

                    MessageBox.Show("An error occurred. Please Try Again!",
                                g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
                ''#END Output

            Else

                MessageBox.Show("You must provide a valid Token!",
                                g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception

            ' Failures in the request, in reading the body or in JSON parsing all end here and
            ' show their own message with a warning icon.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

End Class
