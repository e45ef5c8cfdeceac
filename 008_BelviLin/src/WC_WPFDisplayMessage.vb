Option Strict On
Option Explicit On

Imports System.Windows

''' <summary>
''' Wrappers over MessageBox.Show. Each call blocks until the user closes the box and returns the
''' button chosen. Only a Caption of Nothing falls back to the default title ("Question",
''' "Confirmation", "Message" or "Warning"). An empty string is shown as an empty title. Question
''' and confirmation prompts use the same icon and differ only in their default title.
''' </summary>
Public Class WC_WPFDisplayMessage

    ''' <summary>
    ''' Yes/No dialog question
    ''' </summary>
    ''' <param name="Question">Question text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <returns>MessageBoxResult restults selected</returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayYesNoQuestion(ByVal Question As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        'Returns MessageBoxResult restults selected (Yes or No) and where button takes you to.
        Return MessageBox.Show(Question, If(Caption IsNot Nothing, Caption, "Question"), MessageBoxButton.YesNo, MessageBoxImage.Question)
    End Function

    ''' <summary>
    ''' Yes/No/Cancel dialog question
    ''' </summary>
    ''' <param name="Question">Question text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <returns>MessageBoxResult restults selected</returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayYesNoCancelQuestion(ByVal Question As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        'Returns MessageBoxResult restults selected (Yes, No, or Cancel) and where button takes you to.
        Return MessageBox.Show(Question, If(Caption IsNot Nothing, Caption, "Question"), MessageBoxButton.YesNoCancel, MessageBoxImage.Question)
    End Function

    ''' <summary>
    ''' Yes/No confirmation
    ''' </summary>
    ''' <param name="ConfirmationMessage">Confirmation text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <returns>MessageBoxResult restults selected</returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayYesNoConfirmation(ByVal ConfirmationMessage As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        'Returns MessageBoxResult restults selected (Yes or No) and where button takes you to.
        Return MessageBox.Show(ConfirmationMessage, If(Caption IsNot Nothing, Caption, "Confirmation"), MessageBoxButton.YesNo, MessageBoxImage.Question)
    End Function

    ''' <summary>
    ''' Yes/No/Cancel confirmation
    ''' </summary>
    ''' <param name="ConfirmationMessage">Confirmation text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <returns>MessageBoxResult restults selected</returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayYesNoCancelConfirmation(ByVal ConfirmationMessage As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        'Returns MessageBoxResult restults selected (Yes, No, or Cancel) and where button takes you to.
        Return MessageBox.Show(ConfirmationMessage, If(Caption IsNot Nothing, Caption, "Confirmation"), MessageBoxButton.YesNoCancel, MessageBoxImage.Question)
    End Function

    ''' <summary>
    ''' OK/Cancel dialog question
    ''' </summary>
    ''' <param name="Question">Question text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <returns>MessageBoxResult restults selected</returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayOKCancelQuestion(ByVal Question As String, Optional ByVal Caption As String = Nothing) As MessageBoxResult
        'Returns MessageBoxResult restults selected (OK or Cancel) and where button takes you to.
        Return MessageBox.Show(Question, If(Caption IsNot Nothing, Caption, "Question"), MessageBoxButton.OKCancel, MessageBoxImage.Question)
    End Function

    ''' <summary>
    ''' Information dialog message
    ''' </summary>
    ''' <param name="Message">Information text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <remarks></remarks>
    Public Shared Sub DisplayInformationMessage(ByVal Message As String, Optional ByVal Caption As String = Nothing)
        ' MessageBoxImage.Asterisk has the same value as Information, so the information icon is
        ' shown.
        MessageBox.Show(Message, If(Caption IsNot Nothing, Caption, "Message"), MessageBoxButton.OK, MessageBoxImage.Asterisk)
    End Sub

    ''' <summary>
    ''' Warning dialog message
    ''' </summary>
    ''' <param name="Message">Warning text</param>
    ''' <param name="Caption">Optional title text</param>
    ''' <remarks></remarks>
    Public Shared Sub DisplayWarningMessage(ByVal Message As String, Optional ByVal Caption As String = Nothing)
        ' MessageBoxImage.Exclamation has the same value as Warning.
        MessageBox.Show(Message, If(Caption IsNot Nothing, Caption, "Warning"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
    End Sub

    ''' <summary>
    ''' Error dialog message
    ''' </summary>
    ''' <param name="ex">Exception object</param>
    ''' <param name="CustomMessage">Custom message rather than the system exception message</param>
    ''' <remarks></remarks>
    Public Shared Sub DisplayErrorMessage(ByVal ex As Exception, Optional ByVal CustomMessage As String = "")
        Dim Message = CustomMessage
        ' CustomMessage must not be Nothing. If it is blank or only whitespace, ex.Message is
        ' shown, so ex must then not be Nothing.
        If CustomMessage.Trim = String.Empty Then
            Message = ex.Message
        End If
        ' Unlike the other messages, the caption is always "Error" and cannot be changed.
        MessageBox.Show(Message, "Error", MessageBoxButton.OK, MessageBoxImage.Error)
    End Sub

End Class
