Imports AsyncMethods.WebRequest
Imports Microsoft.Win32

Public Class frmSettings
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the address currently in use, which is the same global that a successful save
        ' overwrites.
        txtAddress.Text = g_address
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Async Sub btnSave_Click_1(sender As Object, e As EventArgs) Handles btnSave.Click

        Try
            ' Trimming makes a whitespace-only entry count as empty, and keeps surrounding spaces
            ' out of the request URL.
            Dim address = txtAddress.Text.Trim()

            If Not String.IsNullOrEmpty(address) Then
                Dim addressRef = New Ref(Of String)(address)

                Dim endpoint = "Settings/Settings?"
                Dim url = address & endpoint & "value=" & address

                Dim response As Response = Await modRequest.PostAsync(url, Nothing)

                ' The address is kept only when the service returns a body.
                If response.Body IsNot Nothing Then
                    ' Set before the registry write, so a failed write still changes the in-memory
                    ' address.
                    g_address = address
                    Microsoft.Win32.Registry.SetValue(g_RegistryAddress, "Address", address)

                    MessageBox.Show("Saved Successfully!", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The form closes only on success, so after either invalid-URL message the
                    ' user can edit and retry.
                    Me.Close()
                Else
                    MessageBox.Show("Url is not valid!" & vbCrLf & vbCrLf & "Example: http://localhost:8888/api/", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("Url is not valid!" & vbCrLf & vbCrLf & "Example: http://localhost:8888/api/", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any exception from the request or the registry write ends here, including one thrown
            ' after g_address was already updated.
            MessageBox.Show("The address was not saved in the registry. Check that the address is correct or try running the application 'As Administrator'." & vbCrLf & vbCrLf & "Example: http://localhost:8888/api/", g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
