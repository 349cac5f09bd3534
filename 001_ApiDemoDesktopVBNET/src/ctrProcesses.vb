' Sends a list of record IDs to a web API that adds or removes affected items in a process stage,
' and reports the server's reply in a message box. IsForAddItems chooses both the description
' shown at Load and the endpoint used on click. On click, the handler checks for a token from
' Helpers and parses the comma-separated IDs. It then builds a payload from the numeric fields,
' sends it through Helpers.GetResponse and deserializes the reply into a ResponseMessageModel.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class ctrProcesses
    ''' <summary>
    ''' Read in both Load and the click handler, so set it before the control loads or the label and
    ''' endpoint will disagree.
    ''' </summary>
    Public IsForAddItems As Boolean = True
    Private Helpers As New Helpers
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub ctrProcesses_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IsForAddItems Then
            lblDescription.Text = "Add Resources in stages"
        Else
            lblDescription.Text = "Remove Resources in stages"
        End If
    End Sub

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            ' An empty token stops the handler before any request is built.
            Dim _LanguageToken = Helpers.UToken
            If Not String.IsNullOrEmpty(_LanguageToken) Then

                Dim _lstRecordsIds As New List(Of Long)
                If Not String.IsNullOrEmpty(txtRecordIds.Text) Then
                    ' "5, 7" yields 5 and 7. A non-numeric or empty piece, such as from "5,",
                    ' makes Convert.ToInt64 throw, which the Catch shows as a warning.
                    If txtRecordIds.Text.Contains(",") Then
                        Dim _allSelectedItems() As String = txtRecordIds.Text.Split(","c)
                        For Each _item In _allSelectedItems
                            _lstRecordsIds.Add(Convert.ToInt64(_item))
                        Next
                    Else
                        _lstRecordsIds.Add(Convert.ToInt64(txtRecordIds.Text))
                    End If
                End If
                Dim _tmp = New With {.process_object_id = numObjectId.Value, .process_record_id = numReordId.Value, .record_ids = _lstRecordsIds, .child_object_id = numChildObjectId.Value, .process_stage_id = numStageId.Value}
                Dim sUrl As String = ""
                If IsForAddItems Then
                    sUrl = "Processes/AddAffectedItemsInProcess"
                Else
                    sUrl = "Processes/RemoveAffectedItemsInProcess"
                End If
                Dim _Result = Await Helpers.GetResponse(Of Object)(_tmp, sUrl, "", True)
                ' A missing response gets the same generic error as an empty body.
                If _Result.ResultInsert IsNot Nothing Then
                    Dim _resp As HttpContent = _Result.ResultInsert.Content
                    Dim sResult As String = Await _resp.ReadAsStringAsync
                    If Not String.IsNullOrEmpty(sResult) Then
                        Dim _response = JsonConvert.DeserializeObject(Of ResponseMessageModel)(sResult)
                        If _response IsNot Nothing Then
                            ' The icon follows the server's Success flag.
                            MessageBox.Show(_response.Message, g_ApplicationTile, MessageBoxButtons.OK, If(_response.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
