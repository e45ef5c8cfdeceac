' Converts between lists and comma-separated text, optionally wrapping each item as a quoted SQL
' string literal. Two overloads join Int32 or String lists with the same logic, and a third
' function splits text back into trimmed strings. Every exception is caught and rethrown.
Imports System.Text

Public Class IG_ListHelper

    Public Sub New()
        ' Sets the culture of the calling thread, not just of this object, and only when an
        ' instance is created; the shared functions never run it.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Joins items with "," or, when quoting, with ", " and single quotes around each item: {1,2,3}
    ''' gives "1,2,3" or "'1', '2', '3'". An empty list returns "".
    ''' </summary>
    Public Shared Function ConvertListToCommaSeperatedString(List As List(Of Int32), Optional MakeSQLReadyString As Boolean = False) As String

        Dim res As String = ""
        Try

            Dim sb As New StringBuilder()

            For Each item As Object In List

                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        sb.Append("'" & item.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(item.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & item.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & item.ToString)
                    End If
                End If

            Next
            res = sb.ToString

        Catch ex As Exception
            Throw ex
        End Try

        Return res

    End Function

    ''' <summary>
    ''' Same joining as the Int32 overload; a Nothing item throws when ToString is called on it.
    ''' </summary>
    Public Shared Function ConvertListToCommaSeperatedString(List As List(Of String), Optional MakeSQLReadyString As Boolean = False) As String

        Dim res As String = ""

        Try
            Dim sb As New StringBuilder()

            For Each item As Object In List
                ' The first-item test uses the builder's length, so an unquoted empty first item
                ' leaves it empty and the next item gets no leading comma: {"", "a"} gives "a".
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        sb.Append("'" & item.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(item.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & item.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & item.ToString)
                    End If
                End If

            Next

            res = sb.ToString

        Catch ex As Exception
            Throw ex
        End Try

        Return res

    End Function

    Public Shared Function ConvertCommaSeperatedStringToList(CommaSeperatedString As String, Optional IgnoreBlankStrings As Boolean = False) As List(Of String)

        Dim lstString As New List(Of String)

        Try
            ' Splits on every comma and trims each piece: " a, ,b" gives "a", "", "b", or "a", "b"
            ' when IgnoreBlankStrings is set. Quotes added by the join functions are not removed.
            For Each item In CommaSeperatedString.Split(",".ToCharArray())
                If IgnoreBlankStrings Then
                    'check for blank strings
                    If item.Trim <> "" Then
                        lstString.Add(item.Trim)
                    End If
                Else
                    lstString.Add(item.Trim)
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return lstString
    End Function

End Class
