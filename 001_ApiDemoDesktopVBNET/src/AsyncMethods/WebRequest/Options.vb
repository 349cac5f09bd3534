Namespace Global.AsyncMethods.WebRequest
    ''' <summary>
    ''' Request settings. modRequest copies each property onto the HttpWebRequest property of the
    ''' same name, so Headers starts as an empty collection rather than Nothing.
    ''' </summary>
    Public Class Options
        Public Property Headers As System.Net.WebHeaderCollection = New System.Net.WebHeaderCollection()
    End Class
End Namespace
