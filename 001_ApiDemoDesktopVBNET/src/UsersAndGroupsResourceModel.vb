''' <summary>
''' Holds one entry that may be either a user or a group, as is_group tells, with its id, name and
''' contact details and three password-policy flags. It has no logic, so fields that don't apply to
''' a group are simply left unset.
''' </summary>
Public Class UsersAndGroupsResourceModel
    Public Property salutation() As String

    Public Property first_name() As String

    Public Property last_name() As String

    Public Property user_name() As String

    Public Property id() As Long


    Public Property is_group() As Boolean

    Public Property telephone() As String

    Public Property telephone_ext() As String

    Public Property mobile() As String

    Public Property email() As String

    Public Property position() As String

    Public Property department() As String

    Public Property password_never_expires() As Boolean

    Public Property cannot_change_password() As Boolean

    Public Property must_change_password() As Boolean

End Class
