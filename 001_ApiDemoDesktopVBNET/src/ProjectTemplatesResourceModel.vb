''' <summary>
''' Pairs a numeric template id with its name text; there is no logic.
''' </summary>
Public Class ProjectTemplatesResourceModel
    Public Property templateid As Long
    Public Property templatename As String
End Class
