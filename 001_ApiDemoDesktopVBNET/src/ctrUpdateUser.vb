''' <summary>
''' Loads one user's details by numeric id into the form's text boxes and check boxes, and sends the
''' edited values back as an update. Both click handlers read the token from the shared Helpers
''' instance and stop with a message when it is empty. The two handlers share the form controls: the
''' load handler fills them, and the update handler later reads whatever they hold. The update
''' targets the id currently in numUserId, so the user is expected to load that id first.
''' </summary>
Public Class ctrUpdateUser
    ''' <summary>
    ''' Shared by both handlers for the token and for sending requests.
    ''' </summary>
    Dim Helpers As New Helpers
    Public Sub New()

        InitializeComponent()
    End Sub

    Private Async Sub btnGetUserId_Click(sender As Object, e As EventArgs) Handles btnGetUserId.Click

        Dim _Response As AsyncMethods.WebRequest.Response

        Try

            Dim sToken = Helpers.UToken
            ' Only a missing or empty token is rejected here; the token itself is not passed to
            ' the call below.
            If Not String.IsNullOrEmpty(sToken) Then
                Dim _Data = New With {
                    .UserId = numUserId.Value
                }

                ' The final argument is False, and the result is read from Body; the update
                ' handler passes True and reads ResultInsert instead.
                _Response = Await Helpers.GetResponse(Of Object)(_Data, "UsersAndGroups/GetUserbyId?", "", False)

                ' A null or empty body shows the generic error. If the JSON deserializes to
                ' Nothing, the fields keep their previous values and no message appears.
                If _Response.Body IsNot Nothing AndAlso _Response.Body <> "" Then
                    Dim _User As UsersAndGroupsResourceModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of UsersAndGroupsResourceModel)(_Response.Body)
                    If _User IsNot Nothing Then
                        txtName.Text = _User.first_name
                        txtLastName.Text = _User.last_name
                        txtUserName.Text = _User.user_name
                        txtSalution.Text = _User.salutation
                        txtTelephone.Text = _User.telephone
                        txtTelephoneExt.Text = _User.telephone_ext
                        txtMobile.Text = _User.mobile
                        txtEmail.Text = _User.email
                        txtPosition.Text = _User.position
                        txtDepartament.Text = _User.department
                        chkNeverExpirePass.Checked = _User.password_never_expires
                        chkNotChangePass.Checked = _User.cannot_change_password
                        chkChangePass.Checked = _User.must_change_password
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Failures in the request or in deserialization end up here and are shown as a
            ' warning.
            MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Async Sub BtnUpdateUser_Click(sender As Object, e As EventArgs) Handles BtnUpdateUser.Click


        Dim _Response As AsyncMethods.WebRequest.Response

        Dim sToken = Helpers.UToken
        If Not String.IsNullOrEmpty(sToken) Then
            ' The snake_case names mirror the model properties the load handler reads. user_id
            ' comes from numUserId, so changing the id after loading sends these field values to a
            ' different user.
            Dim _Data = New With {
                .first_name = txtName.Text,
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
                .must_change_password = chkChangePass.Checked,
                .user_id = numUserId.Value
            }

            ' The payload is built before the Try, so only the request and the response handling
            ' are caught.
            Try

                _Response = Await Helpers.GetResponse(Of Object)(_Data, "UsersAndGroups/UpdateUser", "", True)

                ' A missing ResultInsert means there is no content to read, so the generic error
                ' is shown.
                If _Response.ResultInsert IsNot Nothing Then
                    Dim ResultContent = _Response.ResultInsert.Content
                    Dim strResultContent As String = Await ResultContent.ReadAsStringAsync()
                    If Not String.IsNullOrEmpty(strResultContent) Then
                        Dim _ResponseMessage As ResponseMessageModel = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResponseMessageModel)(strResultContent)
                        ' If the body deserializes to Nothing, no message is shown at all.
                        If _ResponseMessage IsNot Nothing Then
                            ' The icon follows Success: True shows the server message as
                            ' Information, and False shows the same message as Error.
                            MessageBox.Show(_ResponseMessage.Message, g_ApplicationTile, MessageBoxButtons.OK, If(_ResponseMessage.Success, MessageBoxIcon.Information, MessageBoxIcon.Error))
                        End If
                    Else
                        MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("An error occurred. Please Try Again!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        Else
            MessageBox.Show("You must provide a valid Token!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


End Class
