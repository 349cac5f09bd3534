''' <summary>
''' Holds a template id and name plus Extensions kept as one string, unparsed.
''' </summary>
Public Class TemplateData

    Public Property TemplateId As Long
    Public Property TemplateName As String
    Public Property Extensions As String

End Class
