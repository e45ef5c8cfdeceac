''' <summary>
''' Supplies the website's FTP settings from the shared WC_ApplicationManager instance, choosing
''' between two sets of them. Every getter applies the same test: when FTPRoot2 is not blank after
''' trimming, the values ending in '2' are returned, otherwise the unsuffixed ones. As long as
''' FTPRoot2 does not change between calls, root, path, username, password and SSL flag therefore
''' come from the same set. The getters are shared and need no instance; the constructor only sets
''' the thread culture to en-US.
''' </summary>
Public Class IG_WebsiteFTP

    Public Sub New()
        'set culture for backend processing
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' An FTPRoot2 holding only spaces counts as blank, so FTPRoot is used. When FTPRoot2 is
    ''' chosen, it is returned untrimmed.
    ''' </summary>
    Public Shared Function GetWebsiteFTPRoot() As String
        Dim FTPRoot As String = ""
        Try
            ' If FTPRoot2 is Nothing, Trim throws, and the exception reaches the caller in this
            ' and every other getter here.
            If BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                FTPRoot = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2
            Else
                FTPRoot = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return FTPRoot
    End Function
    ''' <summary>
    ''' The choice is keyed on FTPRoot2, not on the path setting itself, so a blank
    ''' FTPPathFromRootToCALLANIXFolder2 is still returned whenever FTPRoot2 is set.
    ''' </summary>
    Public Shared Function GetWebsiteFTPPathFromRootToCALLANIXFolder() As String
        Dim FTPPathFromRootToCALLANIXFolder As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                FTPPathFromRootToCALLANIXFolder = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                FTPPathFromRootToCALLANIXFolder = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return FTPPathFromRootToCALLANIXFolder
    End Function
    Public Shared Function GetWebsiteFTPUsername() As String
        Dim FTPUsername As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                FTPUsername = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPUsername2
            Else
                FTPUsername = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPUsername
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return FTPUsername
    End Function
    Public Shared Function GetWebsiteFTPPassword() As String
        Dim FTPPassword As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                FTPPassword = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPPassword2
            Else
                FTPPassword = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPPassword
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return FTPPassword
    End Function
    Public Shared Function GetWebsiteFTPUseSSL() As Boolean
        Dim FTPUseSSL As Boolean = False
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                FTPUseSSL = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPUseSSL2
            Else
                FTPUseSSL = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPUseSSL
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return FTPUseSSL
    End Function
End Class
