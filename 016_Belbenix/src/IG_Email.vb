Imports System
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions
Imports BelreNo
Imports WelviNo


#Region "Classes"


Public Class IG_Email
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        'Only set the Thread current culture to en-US for functions that rely on date parsing based on the
        'current culture setting.
        'DO NOT leave the thread current culture to en-US unless there is a reason to do so.
        'changing this to en-US when it was set as en-EN causes unexpected results
    End Sub
    Public Function SendEmail(ByVal ToEmail As String, ByVal ToDisplayName As String, ByVal FromEmail As String, ByVal FromDisplayName As String, ByVal Subject As String, ByVal Message As String, ByVal IsHTML As Boolean, Optional ByVal AttachmentFilePath As String = "", Optional ByVal SMTPServer As String = "", Optional ByVal SMTPServerUsername As String = "", Optional ByVal SMTPServerPassword As String = "") As Boolean

        Dim OK As Boolean = False

        Try
            'open the smtp client usig the server name and port
            Dim bl_Attachment As Boolean
            Dim bt_FromFile As Byte()
            Dim Str_fileName As String = ""

            If (AttachmentFilePath.Trim = "") Then
                bl_Attachment = False
                bt_FromFile = Nothing
            Else
                Dim fiFromFile As New FileInfo(AttachmentFilePath)
                If (fiFromFile.Exists) Then
                    bl_Attachment = True
                    Str_fileName = fiFromFile.Name
                    Dim fs As FileStream
                    fs = fiFromFile.OpenRead
                    Dim numBytes As Long
                    numBytes = fs.Length
                    Dim btAttachment(numBytes - 1) As Byte
                    fs.Read(btAttachment, 0, numBytes)
                    fs.Close()
                    bt_FromFile = btAttachment

                Else
                    'File doesn't exist
                    bl_Attachment = False
                    bt_FromFile = Nothing
                End If
            End If

            OK = WC_ApplicationManager.ApplicationInstance.WCInternalService().SendMail( _
                "evrator_request", _
                ToEmail, ToDisplayName, FromEmail, FromDisplayName, _
                Message, Subject, IsHTML, bl_Attachment, bt_FromFile, Str_fileName)
            If (OK = False) Then
                Throw New Exception("Message send failed using WCInternalService.SendMail method.  No other details are available.")
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return OK
    End Function
    Public Shared Function IsValidEmail(ByVal Email As String) As Boolean

        Dim IsValidMessage As Boolean = False
        Try
            Dim MatchyDog As New Regex("^(([^<>()[\]\\.,;:\s@" & Chr(34) & "]+(\.[^<>()[\]\\.,;:\s@" & Chr(34) & "]+)*)|(" & Chr(34) & ".+" & Chr(34) & "))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$")
            If MatchyDog.IsMatch(Email) Then ' the email is a match
                IsValidMessage = True
            Else ' the email does not match the style
                IsValidMessage = False
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return IsValidMessage

    End Function
End Class
#End Region
