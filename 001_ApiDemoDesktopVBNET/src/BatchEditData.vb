''' <summary>
''' Pairs a name and value with custom property entries; the list starts empty rather than Nothing.
''' </summary>
Public Class BatchEditData

    Public Property Name As String
    Public Property Value As String
    Public Property CustomProperties As List(Of BatchEditObjectsData) = New List(Of BatchEditObjectsData)()

End Class
