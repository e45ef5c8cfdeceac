' Part of a component class shared across partial files. It supplies a helper that decides whether
' one name token is a generational suffix or a professional credential. It also holds a handler
' bound to the referral summary adapter's RowUpdated event, which does nothing.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports System.Security
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports BraraLin
Imports WelviNo

Partial Public Class Belbenix_Conversion
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Returns True only when the whole token, after cleanup, equals one listed suffix or
    ''' credential; a token with surrounding words, such as "Jr Smith", returns False.
    ''' </summary>
    Private Function IsSuffix(ByVal StringToCheck As String) As Boolean
        Try
            ' Periods are stripped first, so inputs like "Jr." or "Ph.D." are compared as "JR" and
            ' "PHD".
            StringToCheck = StringToCheck.Replace(".", "")

            ' Each comparison trims and upper-cases, making the match case-insensitive; for
            ' example " esq. " becomes "ESQ" and returns True.
            If (StringToCheck.Trim.ToUpper = "JR") Or _
                (StringToCheck.Trim.ToUpper = "JUNIOR") Or _
                (StringToCheck.Trim.ToUpper = "SR") Or _
                (StringToCheck.Trim.ToUpper = "SENIOR") Or _
                (StringToCheck.Trim.ToUpper = "ESQ") Or _
                (StringToCheck.Trim.ToUpper = "ESQUIRE") Or _
                (StringToCheck.Trim.ToUpper = "II") Or _
                (StringToCheck.Trim.ToUpper = "III") Or _
                (StringToCheck.Trim.ToUpper = "IV") Or _
                (StringToCheck.Trim.ToUpper = "V") Or _
                (StringToCheck.Trim.ToUpper = "MD") Or _
                (StringToCheck.Trim.ToUpper = "PHD") Or _
                (StringToCheck.Trim.ToUpper = "MBA") Or _
                (StringToCheck.Trim.ToUpper = "MB") Or _
                (StringToCheck.Trim.ToUpper = "DVM") Or _
                (StringToCheck.Trim.ToUpper = "DDS") Or _
                (StringToCheck.Trim.ToUpper = "D.D.S.") Or _
                (StringToCheck.Trim.ToUpper = "D.C.") Or _
                (StringToCheck.Trim.ToUpper = "CLI") Or _
                (StringToCheck.Trim.ToUpper = "O.D.") Or _
                (StringToCheck.Trim.ToUpper = "DMD") Or _
                (StringToCheck.Trim.ToUpper = "ND") Or _
                (StringToCheck.Trim.ToUpper = "HMD") Or _
                (StringToCheck.Trim.ToUpper = "CFP") Or _
                (StringToCheck.Trim.ToUpper = "DPM") Or _
                (StringToCheck.Trim.ToUpper = "FACS") Or _
                (StringToCheck.Trim.ToUpper = "EA") Or _
                (StringToCheck.Trim.ToUpper = "CPA") Then

                Return True
            End If

            Return False
        Catch ex As Exception
            ' Any failure is rethrown to the caller, including the exception raised when the
            ' argument is Nothing and Replace is called on it.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Wired through Handles, so it runs for each row the adapter updates, but its empty body has
    ''' no effect.
    ''' </summary>
    Private Sub daReferralSummary_RowUpdated(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatedEventArgs) Handles daReferralSummary.RowUpdated

    End Sub

End Class
