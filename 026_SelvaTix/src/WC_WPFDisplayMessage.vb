Imports System.IO
Imports System.Windows
Imports BelreNo
Imports SyvaLio.ExceptionLogger

Public Class WC_WPFDisplayMessage

    Public Overloads Shared Function DisplayYesNoQuestion(Question As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Question"
        End If

        Return MessageBox.Show(Question, TitleBarText, MessageBoxButton.YesNo, MessageBoxImage.Question)
    End Function

    Public Overloads Shared Function DisplayYesNoCancelQuestion(Question As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Question"
        End If

        Return MessageBox.Show(Question, TitleBarText, MessageBoxButton.YesNoCancel, MessageBoxImage.Question)
    End Function

    Public Shared Function DisplayYesNoConfirmation(ConfirmationMessage As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Confirmation"
        End If

        Return MessageBox.Show(ConfirmationMessage, TitleBarText, MessageBoxButton.YesNo, MessageBoxImage.Question)
    End Function

    Public Shared Function DisplayYesNoCancelConfirmation(ConfirmationMessage As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Confirmation"
        End If

        Return MessageBox.Show(ConfirmationMessage, TitleBarText, MessageBoxButton.YesNoCancel, MessageBoxImage.Question)
    End Function

    Public Overloads Shared Function DisplayOKCancelQuestion(Question As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult

        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Question"
        End If

        Return MessageBox.Show(Question, TitleBarText, MessageBoxButton.OKCancel, MessageBoxImage.Question)
    End Function

    Public Shared Sub DisplayInformationMessage(Message As String, Optional ByVal Caption As String = Nothing)
        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Message"
        End If

        MessageBox.Show(Message, TitleBarText, MessageBoxButton.OK, MessageBoxImage.Information)

    End Sub

    Public Shared Sub DisplayWarningMessage(Message As String, Optional ByVal Caption As String = Nothing)
        Dim TitleBarText As String

        If Not String.IsNullOrEmpty(Caption) Then
            TitleBarText = Caption
        Else
            TitleBarText = "Warning"
        End If

        MessageBox.Show(Message, TitleBarText, MessageBoxButton.OK, MessageBoxImage.Warning)

    End Sub

    Public Shared Sub DisplayErrorMessage(ex As Exception, Optional ByVal CustomMessage As String = "")

        Dim strMessage As String = CustomMessage

        If CustomMessage.Trim() = String.Empty Then
            strMessage = ex.Message
        End If

        If CType(HasCustomErrorResponse(ex), Boolean) = True Then
            RunCustomErrorResponse(ex)
        Else
            MessageBox.Show(strMessage, "Error", MessageBoxButton.OK, MessageBoxImage.Error)
        End If

        If ex IsNot Nothing Then

            Dim oError As New WC_Error()
            oError.ErrorDate = DateTime.Now.ToString()
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then oError.InnerException = ex.InnerException.ToString()

            Try
                If WC_ApplicationManager.ApplicationInstance.LogExceptions = True Then
                    ExceptionLoggerClient.LogAsync(WC_ApplicationManager.ApplicationInstance.WC_Username, "",
                                                   ex, "smartclient")
                End If
            Catch
            End Try

        End If

    End Sub

    Public Shared Function HasCustomErrorResponse(ex As Exception)

        Dim blnHasCustomErrorResponse As Boolean = False

        ' identify the type of error to determine it has custom error response 
        If ex.ToString().ToLower().Contains("crystaldecisions.crystalreports.engine.crpe") Then
            blnHasCustomErrorResponse = True
        End If

        Return blnHasCustomErrorResponse
    End Function

    Public Shared Sub RunCustomErrorResponse(ex As Exception)

        ' identify the type of error to determine it has custom error response 
        If ex.ToString().ToLower().Contains("crystaldecisions.crystalreports.engine.crpe") Then


            'SF# 38208: Crystal Reports upgrade
            If MessageBox.Show("Crystal Reports needs to be updated to run reports in SyvaTix. " &
                                "Please press ok to download and update your Crystal Reports. " &
                                "NOTE: Pressing cancel will result in an error when running reports.", "Attention", MessageBoxButton.OKCancel, MessageBoxImage.Warning) = MessageBoxResult.OK Then
                Dim strURL = WC_EnvironmentHelper.GetCrystalReportsForVisualStudio2010RuntimeInstallerURL()
                Dim strFilePath As String = Path.GetTempPath & "\" & WC_EnvironmentHelper.GetCrystalReportsForVisualStudio2010RuntimeInstallerShortFileName()
                My.Computer.Network.DownloadFile(strURL, strFilePath, "", "", True, 300000, True)
                System.Diagnostics.Process.Start(strFilePath)
            End If
        End If

    End Sub

End Class
