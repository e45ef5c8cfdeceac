' Unpacks every part returned by a System.IO.Packaging package into files under an output
' directory. ExtractFromZip creates the directory, opens the package and passes each part to
' createFile, which writes that part's bytes.
Imports System.IO
Imports System.IO.Packaging

Public Class WC_ZIPPackage


	Public Sub ExtractFromZip(ZipFileName As String, OutputDirectory As String)
		Try
			Dim outputDir As New DirectoryInfo(OutputDirectory)
			If Not outputDir.Exists Then
				outputDir.Create()
			End If


			Dim readmeZip As Package = Package.Open(ZipFileName, FileMode.Open, FileAccess.ReadWrite)
			For Each part As ZipPackagePart In readmeZip.GetParts()
				' Extract part and save it.
				createFile(OutputDirectory, part)
			Next
		Catch ex As Exception
			Throw ex

		End Try


	End Sub

    Protected Sub createFile(rootFolder As String, contentFile As ZipPackagePart)

        Dim toPath As String = String.Empty

        ' Example: part URI "/docs/a.txt" becomes "\docs\a.txt", and trimming the leading
        ' separator keeps Path.Combine from treating it as rooted.
        toPath = contentFile.Uri.OriginalString.Replace("/", Path.DirectorySeparatorChar)
        If toPath.StartsWith(Path.DirectorySeparatorChar) Then
            toPath = toPath.TrimStart(Path.DirectorySeparatorChar)
        End If

        toPath = Path.Combine(rootFolder, toPath)
        If Not Directory.Exists(Path.GetDirectoryName(toPath)) Then
            Directory.CreateDirectory(Path.GetDirectoryName(toPath))
        End If

        File.Create(toPath).Close()

        ' The upper bound is length minus one, so the array holds exactly length bytes.
        Dim contents As Byte() = New Byte(contentFile.GetStream().Length - 1) {}

        contentFile.GetStream().Read(contents, 0, contents.Length)

        File.WriteAllBytes(toPath, contents)

    End Sub
End Class
