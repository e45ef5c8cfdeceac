' Sends mail through WC_Mail in a ConfiguredDomain whose SMTP settings point at a
' TinySmtpListener, then checks the lines the listener received.
Imports Xunit

Namespace WC_CommTests

    Public Class WC_MailTests

        <Fact>
        Public Sub SendMessage_DeliversTheMessageToTheSmtpServerFromTheSettings()
            ' The listener comes first so its port can go into the domain's config.
            Using smtp As New TinySmtpListener(), host As New ConfiguredDomain(smtp.Port, "http://127.0.0.1:1/")
                Dim bSent As Boolean = host.CreateWorker().SendMail("Dear Pat, your renewal is due.", "Renewal")
                ' Waits up to 10 seconds for the session to end, so the transcript is complete
                ' before the asserts.
                Dim sTranscript As String = smtp.Transcript(10000)

                Assert.True(bSent)
                Assert.Contains("MAIL FROM:<office@chamber.example>", sTranscript)
                Assert.Contains("RCPT TO:<pat.member@example.com>", sTranscript)
                Assert.Contains("Subject: Renewal", sTranscript)
            End Using
        End Sub

        <Fact>
        Public Sub SendMessage_RefusesAMessageWithAnUnmergedField()
            Using smtp As New TinySmtpListener(), host As New ConfiguredDomain(smtp.Port, "http://127.0.0.1:1/")
                Dim bSent As Boolean = host.CreateWorker().SendMail("Dear [[FirstName]], your renewal is due.", "Renewal")

                Assert.False(bSent)
                ' No session reached the listener within 500 ms, so a message with an unmerged
                ' field never gets as far as SMTP.
                Assert.Equal("", smtp.Transcript(500))
            End Using
        End Sub

    End Class

End Namespace
