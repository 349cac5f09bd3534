' Collects an object id, record id, config id and view name from the control's inputs and posts
' them to the BOM/AddTextLineBom endpoint through Helpers.GetResponse. The awaited result's
' ResultInsert content is read as JSON into a ResponseMessageModel, and its message is shown to
' the user. A missing token, a missing ResultInsert or an empty body each end in a message box
' instead.
Imports System.Net.Http
Imports System.Web
Imports System.IO.Compression
Imports Newtonsoft.Json
Public Class ctrBomAddTextLine
#Region "Properties"
    Dim Helpers As New Helpers()
#End Region

#Region "Constructor"
	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

	End Sub

#End Region

    Private Async Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            Dim Token = Helpers.UToken

            ' An empty or missing token stops here, before any request is built or sent.
            If Not String.IsNullOrEmpty(Token) Then

                Dim AddTextLine = New With {.object_id = numObjectId.Value, .record_id = numRecordId.Value, .config_id = numConfigId.Value, .view_name = txtViewName.Text}
                Dim response = Helpers.GetResponse(Of Object)(AddTextLine, "BOM/AddTextLineBom", "", True)

                Dim content = Await response

                ' Without ResultInsert there is no body to read, so the user gets the generic
                ' error.
                If content.ResultInsert IsNot Nothing Then
                    Dim resultContent = content.ResultInsert.Content
                    Dim body As String = Await resultContent.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(body) Then
                        Dim RM = JsonConvert.DeserializeObject(Of ResponseMessageModel)(body)
                        If RM IsNot Nothing Then
                            ' The icon follows RM.Success, so a failure the server reports shows
                            ' its own text with an error icon.
                            MessageBox.Show(RM.Message, g_ApplicationTile, MessageBoxButtons.OK, If(RM.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Because the handler is Async Sub, failures raised while awaiting the call or reading
            ' the body must be caught here.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
