' Converts an ArrayList to a single comma-joined string and back. Items are joined by their
' ToString text, and splitting trims each piece, so a round trip keeps the order but drops
' surrounding spaces and splits any item that contains a comma.
Imports System.Text

Public Class WC_ArrayListHelper

    Public Shared Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList) As String
        Dim CommaSeperatedString As String = ""
        Try
            Dim ObjectValue As Object
            Dim objStringBuilder As New StringBuilder
            For Each ObjectValue In ArraylistObject
                If objStringBuilder.Length = 0 Then
                    ' A Nothing element makes ToString throw, and the Catch below rethrows that
                    ' exception.
                    objStringBuilder.Append(ObjectValue.ToString)
                Else
                    objStringBuilder.Append("," & ObjectValue.ToString)
                End If
            Next
            CommaSeperatedString = objStringBuilder.ToString
        Catch ex As Exception
            Throw ex
        End Try
        Return CommaSeperatedString
    End Function

    Public Shared Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String) As ArrayList
        Dim arrlstObject As New ArrayList
        Try
            ' Empty pieces are kept, so "a, ,b" gives three items: "a", an empty string and "b".
            For Each StringValue As String In CommaSeperatedString.Split(",".ToCharArray)
                arrlstObject.Add(StringValue.Trim)
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return arrlstObject
    End Function

End Class
