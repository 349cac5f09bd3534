''' <summary>
''' Holds an authentication result as plain properties: token strings, an expiry DateTime, claim
''' text, and a success flag with message.
''' </summary>
Public Class AuthenticateModel
    Public Property access_token As String
    Public Property refresh_token As String
    Public Property expires_in As DateTime
    Public Property token_type As String
    Public Property raw_claim As String
    Public Property success As Boolean
    Public Property message As String


End Class
