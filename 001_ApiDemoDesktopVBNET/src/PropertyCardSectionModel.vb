''' <summary>
''' Describes one property card section by tab id, display name and type id.
''' </summary>
Public Class PropertyCardSectionModel
    Public Property property_tab_id As Integer
    Public Property display_name As String
    Public Property type_id As Long
End Class
