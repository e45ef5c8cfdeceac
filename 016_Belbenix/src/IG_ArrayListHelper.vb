Imports System.Collections

Public Class IG_ArrayListHelper

    ''' <summary>
    ''' Converts an arraylist to comma separated text
    ''' </summary>
    ''' <param name="MakeSQLReadyString">whether or not the individual items should be allowed in an SQL string</param>
    ''' <remarks>
    ''' 8/21/2009 --> created
    ''' </remarks>
    Shared Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList, _
                                                           Optional ByVal MakeSQLReadyString As Boolean = False) As String
        Dim ResultString As String = ""
        Try
            Dim str As New System.Text.StringBuilder
            For Each objItem As Object In ArraylistObject
                If str.Length = 0 Then
                    If MakeSQLReadyString Then
                        str.Append("'" & objItem.ToString.Replace("'", "''") & "'")
                    Else
                        str.Append(objItem.ToString)
                    End If
                Else
                    If MakeSQLReadyString Then
                        str.Append(", '" & objItem.ToString.Replace("'", "''") & "'")
                    Else
                        str.Append("," & objItem.ToString)
                    End If
                End If
            Next
            ResultString = str.ToString
        Catch ex As Exception
            Throw ex
        End Try
        Return (ResultString)
    End Function

    '''<summary>
    ''' Converts a Comma Separated string into an Arraylist
    ''' </summary>
    ''' <param name="IgnoreBlankStrings">whether or not to not include values that are equal to ""</param>
    ''' <remarks>
    ''' 8/21/2009 --> created
    ''' </remarks>
    Shared Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String, _
                                                           Optional ByVal IgnoreBlankStrings As Boolean = False) As ArrayList
        Dim arrResult As New ArrayList
        Try
            Dim strResult() As String = CommaSeperatedString.Split(",".ToCharArray)
            For Each itm As String In strResult
                If IgnoreBlankStrings Then
                    If itm.Trim <> "" Then
                        arrResult.Add(itm.Trim)
                    End If
                Else
                    arrResult.Add(itm.Trim)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return arrResult
    End Function

End Class
