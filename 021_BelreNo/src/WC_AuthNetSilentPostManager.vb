''' <summary>
''' Cuts the text before the raw-data marker down to the part before the posted-data marker, splits
''' that part on ampersands and creates a silent-post object per piece.
''' </summary>
Public Class WC_AuthNetSilentPostManager

    Public Function RetrieveFileData(objFile As System.IO.FileInfo) As String
        ' Opens the file as UTF-8 text and returns its whole contents as one string.
        Return objFile.OpenText.ReadToEnd
    End Function

    Public Function GetSilentPostList(strData As String) As List(Of WelviNo.WC_AuthNetSilentPost)
        Dim rptList As New List(Of WelviNo.WC_AuthNetSilentPost)

        ' InStr is 1-based and returns 0 if the marker is absent, so Substring then yields an
        ' empty string.
        Dim intRawIndex As Integer = InStr(strData, "Raw Posted Data:")
        Dim strPostInfoData As String = strData.Substring(0, intRawIndex)

        Dim intPostIndex As Integer = InStr(strPostInfoData, "Posted Data:")
        ' Left takes intPostIndex characters, which is zero when the marker is missing.
        Dim strPostData As String = Left(strPostInfoData, intPostIndex)

        ' An empty string still splits into one empty element.
        Dim aryPostData As String() = strPostData.Split("&"c)
        For Each stringData As String In aryPostData
            Dim itemRpt As New WelviNo.WC_AuthNetSilentPost

        Next

        Return rptList
    End Function

End Class
