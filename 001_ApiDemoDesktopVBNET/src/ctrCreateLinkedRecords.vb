' Windows Forms control that reads an object id and a comma-separated list of record ids and
' passes them, with the Objects/CreateLinkedRecords route, to Helpers.GetResponse when Execute is
' clicked. The reply body is read as text, deserialized into ResponseMessageModel, and its message
' is shown. A missing token, a missing result or an empty body each show a fixed message, and any
' exception's message is shown as a warning.
Imports Newtonsoft.Json
Imports System.Net.Http
Partial Public Class ctrCreateLinkedRecords
    Dim Helpers As New Helpers

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Async Sub is needed for an event handler, so the Try/Catch inside is what keeps faults from
    ''' escaping it.
    ''' </summary>
    Private Async Sub btnExecute_Click(sender As System.Object, e As System.EventArgs) Handles btnExecute.Click

        Dim Response As AsyncMethods.WebRequest.Response
        Dim responseContent As HttpContent
        Dim RequestResult As String, objResponseObject As ResponseMessageModel

        Try


            Dim UToken As String = Helpers.UToken

            ' With no token, nothing is parsed and no request is made.
            If Not String.IsNullOrEmpty(UToken) Then

                Dim lstRecordIds As New List(Of Long)
                ' Empty text leaves the list empty, and the request still goes out with no ids.
                If Not String.IsNullOrEmpty(txtRecordIds.Text) Then
                    If txtRecordIds.Text.Contains(",") Then
                        ' "12, 34" yields 12 and 34, because Convert.ToInt64 accepts surrounding
                        ' spaces. "12,,34" or a non-numeric piece throws, and the Catch reports
                        ' it.
                        Dim arrlstRecordIds() As String = txtRecordIds.Text.Split(","c)
                        For Each recordId As String In arrlstRecordIds
                            lstRecordIds.Add(Convert.ToInt64(recordId))
                        Next
                    Else
                        lstRecordIds.Add(Convert.ToInt64(txtRecordIds.Text))
                    End If
                End If

                Dim RequestBody = New With {.object_id = numObjectId.Value, .list_record_ids = lstRecordIds}

                Response = Await Helpers.GetResponse(Of Object)(RequestBody, "Objects/CreateLinkedRecords", "", True)
                If Response.ResultInsert IsNot Nothing Then

                    responseContent = Response.ResultInsert.Content
                    RequestResult = Await responseContent.ReadAsStringAsync

                    If Not String.IsNullOrEmpty(RequestResult) Then
                        objResponseObject = JsonConvert.DeserializeObject(Of ResponseMessageModel)(RequestResult)

                        ' A body that deserializes to Nothing shows no message at all.
                        If objResponseObject IsNot Nothing Then
                            ' The reply's Success flag picks the icon.
                            MessageBox.Show(objResponseObject.Message, g_ApplicationTile, MessageBoxButtons.OK, If(objResponseObject.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub


End Class
