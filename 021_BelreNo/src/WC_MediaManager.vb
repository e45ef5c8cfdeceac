' Lists each image in the media folder as a name/URL pair: the file name, plus a URL built from
' the web root, the folder's root-relative path and that name.
Imports System.IO
Imports WelviNo

Public Class WC_MediaManager
    Public Function GetImagesInWCMediaImagesFolder() As List(Of WC_NameValue)
        Dim l As New List(Of WC_NameValue)
        Try
            Dim objSystemManagerURL As New WC_SystemURLManager
            Dim strPathToDirectoryInFileSystem As String = objSystemManagerURL.GetImageMeidaDirectory_FullyQualifiedLocalPath
            Dim strPathToDirectoryRootRelative As String = objSystemManagerURL.GetImageMediaDirectory_RootRelative
            Dim strfullYQualifiedPathToDirectory As String = objSystemManagerURL.WebRoot & strPathToDirectoryRootRelative

            ' Loop over files in dir
            Dim dirInfo As New DirectoryInfo(strPathToDirectoryInFileSystem)

            ' Only files directly in the folder are read, not subfolders, so an empty folder
            ' returns an empty list.
            For Each file As FileInfo In dirInfo.GetFiles()

                ' The "/" joins the folder URL to the file name.
                l.Add(New WC_NameValue(file.Name, strfullYQualifiedPathToDirectory & "/" & file.Name))
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return l
    End Function
End Class
