''' <summary>
''' Plain record pairing a numeric id and object type with system and display names.
''' </summary>
Public Class ItemsModelObject
    Public Property id As Integer
    Public Property system_name As String
    Public Property display_name As String
    Public Property object_type As Integer
End Class
