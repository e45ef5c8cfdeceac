' Converts between an ArrayList and one comma-delimited string in both directions, and can quote
' each element for use in a SQL list. The two functions are independent and share no state.
' Splitting does not strip the quotes that the SQL option adds, so a round trip keeps the values
' only for plain output.
Imports System.Text

Public Class WC_ArrayListHelper

    Public Shared Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList, Optional ByVal MakeSQLReadyString As Boolean = False) As String

        Dim CrossDelimitedColumnString As String = ""
        Try
            ' Create a StringBuilder to collect the elements
            Dim sb As New StringBuilder()

            ' ====================================================================
            ' For each element of the ArrayList, append it to sb, preceded by
            ' a comma (the cross-delimiter) if this is not the first element of
            ' the ArrayList
            ' ====================================================================
            For Each e As Object In ArraylistObject
                ' The first-element test uses the builder's length rather than a counter. So in
                ' plain mode, an empty leading element gets no comma after it: {"", "b"} gives
                ' "b". An element of Nothing throws on ToString.
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        ' SQL mode doubles any embedded single quote and wraps each value in
                        ' quotes, so {"a", "O'Neil"} becomes 'a', 'O''Neil'. Plain mode gives
                        ' a,O'Neil, and an empty list gives an empty string.
                        sb.Append("'" & e.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(e.ToString)
                    End If
                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & e.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & e.ToString)
                    End If
                End If
            Next

            ' Finally, assign the StringBuilder object to 
            ' CrossDelimitedColumnString
            CrossDelimitedColumnString = sb.ToString
        Catch ex As Exception
            Throw ex
        End Try
        Return CrossDelimitedColumnString
    End Function

    Public Shared Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String, Optional ByVal IgnoreBlankStrings As Boolean = False) As ArrayList
        Dim Output As New ArrayList

        Try
            ' Each piece is trimmed, so " a, ,b" yields a, an empty item and b, or only a and b
            ' when IgnoreBlankStrings is set. An empty input still yields one blank item unless
            ' blanks are ignored.
            For Each Item As String In CommaSeperatedString.Split(",".ToCharArray())
                If IgnoreBlankStrings Then
                    If Item.Trim <> "" Then
                        Output.Add(Item.Trim)
                    End If
                Else
                    Output.Add(Item.Trim)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return Output
    End Function

End Class
