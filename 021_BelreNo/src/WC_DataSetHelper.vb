' Loads XML text into an existing DataSet through a StringReader; blank or whitespace-only text
' leaves the DataSet untouched.
Imports System.IO

Public Class WC_DataSetHelper
    Public Shared Sub ReadXMLFromXMLString(ByVal dataSet As System.Data.DataSet, ByVal XMl As String)
        Dim xmlStringReader As StringReader

        If XMl.Trim() <> "" Then
            xmlStringReader = New StringReader(XMl)
            dataSet.ReadXml(xmlStringReader)
            xmlStringReader.Close()
            xmlStringReader = Nothing
        End If
    End Sub
End Class
