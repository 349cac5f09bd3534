''' <summary>
''' Pairs an integer version number with a revision string.
''' </summary>
Public Class VersionsData

    Public Property version() As Integer
    Public Property revision() As String


End Class
