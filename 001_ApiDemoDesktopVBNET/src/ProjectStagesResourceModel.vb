''' <summary>
''' Pairs a numeric stage id with its description text; there is no logic.
''' </summary>
Public Class ProjectStagesResourceModel
    Public Property stageid As Long
    Public Property description As String
End Class
