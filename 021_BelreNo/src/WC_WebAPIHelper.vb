''' <summary>
''' Names shared by the callers of the product's web API.
''' </summary>
Public Class WC_WebAPIHelper

    ''' <summary>
    ''' The HTTP method of a web API call.
    ''' </summary>
    Public Enum HttpMethod
        [Get]
        Post
        Put
        Delete
    End Enum

End Class
