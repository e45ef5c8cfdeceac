Imports System.IO
Imports Xunit

Namespace WC_CommTests

    Public Class WC_FaxTests

        <Fact>
        Public Sub SendFax_SendsTheFileToTheFaxServiceFromTheSettingsAndReturnsItsTransactionID()
            Dim sFile As String = Path.Combine(Path.GetTempPath(), "WCCommTests_" & Guid.NewGuid().ToString("N") & "FaxMessage.txt")
            File.WriteAllText(sFile, "Your invoice is attached.")
            Try
                Using fax As New TinyFaxService(424242), host As New ConfiguredDomain(1, fax.Url)
                    Dim sTransactionID As String = host.CreateWorker().SendFax("5550100", sFile, "Invoice")
                    fax.WaitForRequest(10000)

                    Assert.Equal("424242", sTransactionID)
                    Assert.Contains("SendfaxEx", fax.RequestSoapAction)
                    Assert.Contains("<FaxNumbers>5550100</FaxNumbers>", fax.RequestBody)
                    Assert.Contains("<FilesData>" & Convert.ToBase64String(File.ReadAllBytes(sFile)) & "</FilesData>", fax.RequestBody)
                    Assert.Contains("<FileTypes>TXT</FileTypes>", fax.RequestBody)
                    Assert.Contains("<Subject>Invoice</Subject>", fax.RequestBody)
                End Using
            Finally
                File.Delete(sFile)
            End Try
        End Sub

    End Class

End Namespace
