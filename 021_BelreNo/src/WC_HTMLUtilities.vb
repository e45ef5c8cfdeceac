Imports System.Text.RegularExpressions

''' <summary>
''' HTML text helpers.
''' </summary>
Public Class WC_HTMLUtilities

    Private Sub New()
    End Sub

    Public Shared Function GetHTMLLineBreak() As String
        Return "<br />"
    End Function

    ''' <summary>
    ''' The text without its tags (script and style blocks dropped whole); entities stay as written.
    ''' </summary>
    Public Shared Function StripHTMLTags(ByVal HTML As String) As String
        If HTML Is Nothing Then Return ""
        Dim strText As String = Regex.Replace(HTML, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Return Regex.Replace(strText, "<[^>]*>", "")
    End Function

End Class
