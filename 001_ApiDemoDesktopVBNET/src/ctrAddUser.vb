' Gathers the add-user form's fields into one request body and sends it to the
' "UsersAndGroups/AddUser" endpoint through the shared Helpers instance when a token is present.
' It then reads the reply body as JSON and shows its message in a message box.
Imports Newtonsoft.Json

Public Class ctrAddUser
    ''' <summary>
    ''' Supplies both the stored token and the request call, so the token check and the send go
    ''' through one instance.
    ''' </summary>
    Private Helpers As New Helpers
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Because this is an Async Sub event handler, the Try block is what keeps a failed request or
    ''' parse from going unhandled.
    ''' </summary>
    Private Async Sub BtnAddUser_ClickAsync(sender As Object, e As EventArgs) Handles BtnAddUser.Click
        Try
            Dim Token As String = Helpers.UToken
            ' A null or empty token stops here, before any request is built or sent.
            If Not String.IsNullOrEmpty(Token) Then
                ' The anonymous object's property names are written in snake_case, and the three
                ' checkboxes are carried as Booleans rather than text.
                Dim UserParameters = New With {.first_name = txtName.Text,
                                               .last_name = txtLastName.Text,
                                               .user_name = txtUserName.Text,
                                               .salutation = txtSalution.Text,
                                               .telephone = txtTelephone.Text,
                                               .telephone_ext = txtTelephoneExt.Text,
                                               .mobile = txtMobile.Text,
                                               .email = txtEmail.Text,
                                               .position = txtPosition.Text,
                                               .department = txtDepartament.Text,
                                               .password_never_expires = chkNeverExpirePass.Checked,
                                               .cannot_change_password = chkNotChangePass.Checked,
                                               .must_change_password = chkChangePass.Checked}
                Dim ReqResponse = Await Helpers.GetResponse(Of Object)(UserParameters, "UsersAndGroups/AddUser", "", True)
                ' A missing ResultInsert falls through to the generic retry message.
                If ReqResponse.ResultInsert IsNot Nothing Then
                    Dim HttpContent = ReqResponse.ResultInsert.Content
                    Dim ResultData = Await HttpContent.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(ResultData) Then
                        Dim MessageResponse = JsonConvert.DeserializeObject(Of ResponseMessageModel)(ResultData)
                        ' If the body parses to Nothing, no message box is shown at all.
                        If MessageResponse IsNot Nothing Then
                            ' The icon follows Success: True gives Information and False gives
                            ' Error.
                            MessageBox.Show(MessageResponse.Message, g_ApplicationTile, MessageBoxButtons.OK, If(MessageResponse.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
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
            ' Any exception, including malformed JSON from the deserializer, is shown with an
            ' Exclamation icon.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
