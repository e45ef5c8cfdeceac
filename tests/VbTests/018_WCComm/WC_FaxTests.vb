' Sends a fax through WC_Comm running in a ConfiguredDomain that is pointed at an InterFaxStandIn,
' with the fax account first written into Settings, and checks that the file arrived unchanged in
' the service's outbox.
Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

Namespace WC_CommTests

    Public Class WC_FaxTests
        Implements IClassFixture(Of SqlServerFixture)

        Private ReadOnly mstr_ConnectionString As String

        Public Sub New(fixture As SqlServerFixture)
            mstr_ConnectionString = fixture.ConnectionString
            ' The account is set on every Settings row; SendFax is given the connection string and
            ' so can read the account from there.
            Using cn As New SqlConnection(mstr_ConnectionString), cmd As New SqlCommand("Update Settings Set Fax_Username = 'chamber', Fax_Password = 'secret'", cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        <Fact>
        Public Sub SendFax_SendsTheFileUnderTheAccountFromSettingsToTheFaxServiceFromTheSettings()
            Dim sFile As String = Path.Combine(Path.GetTempPath(), "WCCommTests_" & Guid.NewGuid().ToString("N") & "FaxMessage.txt")
            File.WriteAllText(sFile, "Your invoice is attached.")
            Try
                ' The fax process is created first because its Url goes into the domain's config;
                ' disposal runs the other way, unloading the domain before the process is killed.
                Using fax As New InterFaxStandIn(), host As New ConfiguredDomain(1, fax.Url)
                    Dim sTransactionID As String = host.CreateWorker().SendFax(mstr_ConnectionString, "5550100", sFile, "Invoice")

                    ' A transaction ID (a refused account or file gives a negative code); the file went as TXT.
                    Assert.True(CLng(sTransactionID) > 0, sTransactionID)
                    ' The outbox file is named from the transaction ID plus -1.txt.
                    Assert.Equal(File.ReadAllBytes(sFile), File.ReadAllBytes(Path.Combine(fax.Outbox, sTransactionID & "-1.txt")))
                End Using
            Finally
                File.Delete(sFile)
            End Try
        End Sub

    End Class

End Namespace
