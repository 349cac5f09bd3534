Imports Api.DemoDesktopVB.NET
Namespace Global.AsyncMethods.WebRequest
    ''' <summary>
    ''' The HTTP method to use.
    ''' </summary>
    Public Enum Method
        ''' <summary>
        ''' The brackets let the keyword Get serve as a member name.
        ''' </summary>
        [Get]
        Post
        Put
        Patch
        [Delete]
    End Enum
End Namespace
