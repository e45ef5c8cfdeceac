Imports System
Imports System.Collections.Specialized
Imports System.Text.RegularExpressions
Imports System.Text

Public Class WC_DynamicText

    'This either returns the original text passed in or the text with the 
    'Fields in brackets replaced by the values in those fields.
    Public Shared Function GetDynamicText(ByVal OriginalText As String, ByVal TableName As String, Optional ByVal WhereClause As String = "") As String
        Dim strText As New StringBuilder(OriginalText)

        If OriginalText.Contains("[[") And OriginalText.Contains("]]") Then
            Dim pattern As String
            pattern = "\[\[(.[^\[]*)\]\]"

            Dim r As New Regex(pattern)
            Dim m As MatchCollection = r.Matches(OriginalText)

            If m.Count > 0 Then
                Dim objWCData As New WC_Data("")
                For Each mt As Match In m
                    Dim FieldName As String = mt.Value.Replace("[[", "").Replace("]]", "")
                    Dim SQL As String = "Select Top 1 " & FieldName & " From " & TableName
                    Dim strValue As String = ""
                    strValue = objWCData.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    strText.Replace(mt.Value, strValue)
                Next
                objWCData.Dispose()
            End If

        End If

        Return strText.ToString
    End Function

    'This either returns the original text passed in or the text with the 
    'Fields in brackets replaced by the matching values in the replacement collection.
    Public Shared Function GetDynamicText(ByVal OriginalText As String, ByVal ReplacementCollection As NameValueCollection) As String

        Dim strText As New StringBuilder(OriginalText)

        If OriginalText.Contains("[[") And OriginalText.Contains("]]") Then
            Dim pattern As String
            pattern = "\[\[(.[^\[]*)\]\]"

            Dim r As New Regex(pattern)
            Dim m As MatchCollection = r.Matches(OriginalText)

            If m.Count > 0 Then

                Dim objWCData As New WC_Data("")
                For Each mt As Match In m

                    Dim FieldName As String = mt.Value.Replace("[[", "").Replace("]]", "")

                    If ReplacementCollection(FieldName) IsNot Nothing Then
                        Dim strValue As String = ""
                        strValue = ReplacementCollection(FieldName).ToString
                        strText.Replace(mt.Value, strValue)
                    End If
                Next
                objWCData.Dispose()
            End If

        End If

        Return strText.ToString

    End Function

End Class
