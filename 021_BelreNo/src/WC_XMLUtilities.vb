Imports System.Xml

''' <summary>
''' XML text helpers.
''' </summary>
Public Class WC_XMLUtilities

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The XML indented, one element a line. Text that is not well-formed XML comes back as given.
    ''' </summary>
    Public Shared Function FormatXml(ByVal XML As String) As String
        Try
            Return XDocument.Parse(XML).ToString()
        Catch ex As XmlException
            Return XML
        End Try
    End Function

End Class
