' Response envelope holding a success flag, a message, an untyped payload and two untyped
' key-value maps.
Imports System.Collections.Generic

Public Class ResponseMessageModel
    Public Property Success As Boolean
    Public Property Message As String
    Public Property Data As Object
    Public Property CustomAction As Dictionary(Of Object, Object)
    Public Property CustomAttributes As Dictionary(Of Object, Object)
End Class
