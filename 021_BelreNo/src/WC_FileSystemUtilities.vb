Imports System.IO

''' <summary>
''' File name and file cache helpers.
''' </summary>
Public Class WC_FileSystemUtilities

    Private Sub New()
    End Sub

    ''' <summary>
    ''' True when the file exists and was written less than CacheMinutes ago. A CacheMinutes of 0
    ''' or less never counts as cached.
    ''' </summary>
    Public Shared Function HasCachedFile(ByVal FilePath As String, ByVal CacheMinutes As Integer) As Boolean
        If FilePath Is Nothing OrElse FilePath.Trim = "" OrElse CacheMinutes <= 0 Then Return False
        If Not File.Exists(FilePath) Then Return False
        Return File.GetLastWriteTime(FilePath).AddMinutes(CacheMinutes) > Date.Now
    End Function

    ''' <summary>
    ''' The name with a unique part put before its extension: "a.xml" gives "a_&lt;guid&gt;.xml".
    ''' </summary>
    Public Shared Function GetUniqueFileName(ByVal FileName As String) As String
        Dim strName As String = If(FileName, "")
        Dim strUnique As String = Guid.NewGuid.ToString("N")
        Dim strExtension As String = Path.GetExtension(strName)
        If strExtension <> "" Then
            Return strName.Substring(0, strName.Length - strExtension.Length) & "_" & strUnique & strExtension
        End If
        Return strName & "_" & strUnique
    End Function

    ''' <summary>
    ''' The name with every character that a file name may not hold (and any path separator)
    ''' replaced by "_".
    ''' </summary>
    Public Shared Function GetSafeFileName(ByVal FileName As String) As String
        Dim chrInvalid As Char() = Path.GetInvalidFileNameChars().Concat({"/"c, "\"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}).ToArray
        Dim chrName As Char() = If(FileName, "").ToCharArray
        For i As Integer = 0 To chrName.Length - 1
            If chrInvalid.Contains(chrName(i)) Then chrName(i) = "_"c
        Next
        Return New String(chrName).Trim
    End Function

End Class
