Imports System
Imports System.IO.Compression
Imports System.IO
''' <summary>
''' Whole-file gzip helpers for the page cache. Both throw FileNotFoundException when the source is
''' missing. Any other error is rethrown after the streams are closed.
''' </summary>
Public Class WC_Compression

    Public Shared Sub CompressFile(ByVal sourceFile As String, ByVal destinationFile As String)

        ' make sure the source file is there
        If File.Exists(sourceFile) = False Then
            Throw New FileNotFoundException

        End If

        ' create the file streams

        Dim sourceStream As FileStream = Nothing
        Dim destinationStream As FileStream = Nothing
        Dim compressedStream As GZipStream = Nothing

        Dim rawdata() As Byte = Nothing

        Try
            ' read the bytes from the source file into a byte array
            sourceStream = New FileStream(sourceFile, FileMode.Open, _
                                          FileAccess.Read, FileShare.Read)

            ' read the contents of the file into a byte array
            ReDim rawdata(CInt(sourceStream.Length) - 1)

            ' read the bytes from the file
            sourceStream.Read(rawdata, 0, rawdata.Length)

            ' Create the destination stream
            destinationStream = New FileStream(destinationFile, _
                                               FileMode.Create, _
                                               FileAccess.Write)

            ' create a compression stream pointing to the destiantion stream
            compressedStream = New GZipStream(destinationStream, _
                                              CompressionMode.Compress, True)


            ' now write the compressed data to the destination file
            compressedStream.Write(rawdata, 0, rawdata.Length)


        Catch ex As Exception

            Throw ex

        Finally

            ' make sure we allways close all streams
            If (Not sourceStream Is Nothing) Then sourceStream.Close()
            ' The gzip stream must be closed before the file stream so that its trailer reaches
            ' the file.
            If (Not compressedStream Is Nothing) Then compressedStream.Close()
            If (Not destinationStream Is Nothing) Then destinationStream.Close()

        End Try

    End Sub

    Public Shared Sub DecompressFile(ByVal sourceFile As String, ByVal destinationFile As String)

        ' make sure the source file is there
        If File.Exists(sourceFile) = False Then
            Throw New FileNotFoundException

        End If

        ' create the streams for the source and destination files
        Dim sourceStream As FileStream = Nothing
        Dim destinationStream As FileStream = Nothing
        Dim decompressedStream As GZipStream = Nothing

        Dim quartetBuffer() As Byte = Nothing

        Try
            ' Create the compressed stream
            sourceStream = New FileStream(sourceFile, FileMode.Open)

            ' read the stream length
            decompressedStream = New GZipStream(sourceStream, _
                                                CompressionMode.Decompress, True)

            ' The last 4 bytes of the gzipped file contains 
            ' the length in bytes of the ungzipped file
            ' we need to read this so we can correctly 
            ' size the data stream for the file
            ReDim quartetBuffer(4)

            ' now move to they end of the stream... 4 bytes
            Dim position As Integer = CInt(sourceStream.Length) - 4

            ' set this position in the stream
            sourceStream.Position = position

            ' read the last 4 bytes from the stream
            sourceStream.Read(quartetBuffer, 0, 4)

            ' reset the stream pointer to the beginning
            sourceStream.Position = 0

            ' convert the 4 bytes in the array into an integer
            ' don't like this way but am told that it works

            Dim bufferLength As Integer = BitConverter.ToInt32(quartetBuffer, 0)

            ' now read in the data

            Dim decompressedBuffer(bufferLength + 100) As Byte

            Dim offset As Integer = 0
            Dim total As Integer = 0

            ' read all the data from the stream
            Do While True
                Dim bytesRead As Integer = _
                             decompressedStream.Read(decompressedBuffer, _
                                                     offset, 100)

                If (bytesRead = 0) Then
                    Exit Do
                End If

                offset += bytesRead
                total += bytesRead

            Loop

            ' now all the data has been read in
            ' create the destination file
            destinationStream = New FileStream(destinationFile, FileMode.Create)

            ' write the decompressed data to the file
            destinationStream.Write(decompressedBuffer, 0, total)

            ' make sure all of it is written out
            destinationStream.Flush()

        Catch ex As Exception

            Throw ex


        Finally

            ' cleanup
            If (Not sourceStream Is Nothing) Then sourceStream.Close()
            ' leaveOpen is True, so the source is closed separately from the gzip stream.
            If (Not decompressedStream Is Nothing) Then decompressedStream.Close()
            If (Not destinationStream Is Nothing) Then destinationStream.Close()

        End Try

    End Sub

End Class
