Imports System.IO
Imports System.Xml.Serialization
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' The zip-code answer of the internal web service, read back the way the SOAP proxy reads it
    ''' (XmlSerializer of the typed DataSet, schema inline): the rows land in the typed ZipCodes table.
    ''' </summary>
    Public Class dsZipCodesTests

        <Fact>
        Public Sub A_service_answer_fills_the_typed_zip_code_rows()
            Dim objSent As New ws_WCInternalService.dsZipCodes
            objSent.ZipCodes.AddZipCodesRow("30301", "Atlanta", "GA", "Fulton")
            Dim objSerializer As New XmlSerializer(GetType(ws_WCInternalService.dsZipCodes))
            Dim strXml As String
            Using sw As New StringWriter
                objSerializer.Serialize(sw, objSent)
                strXml = sw.ToString
            End Using

            Dim objRead As ws_WCInternalService.dsZipCodes
            Using sr As New StringReader(strXml)
                objRead = CType(objSerializer.Deserialize(sr), ws_WCInternalService.dsZipCodes)
            End Using

            Assert.Equal(1, objRead.ZipCodes.Count)
            Dim row As ws_WCInternalService.dsZipCodes.ZipCodesRow = objRead.ZipCodes(0)
            Assert.Equal("Atlanta", row.City)
            Assert.Equal("Fulton", row.County)
        End Sub

    End Class

End Namespace
