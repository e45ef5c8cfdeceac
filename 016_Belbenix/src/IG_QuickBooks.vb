' Wraps a QBFC session to an accounting company file. ConnectToQuickBooks must run first: it opens
' the connection and session and creates the request message set that callers fill through
' QBRequestMsgSet. GetQBRequest then sends that whole set and picks the response of the expected
' type into QBResponse. CloseQuickBooksConnection ends the session and releases the COM object.
' The session manager, request set and last response are shared instance state, so each call acts
' on whatever the previous one left there. ClientUsesQuickBooks is separate and only checks the
' stored settings for a company file.
Imports QBFC4Lib
Imports System.Threading
Imports System.Globalization

Public Class IG_QuickBooks
    Private mstr_QBAppPath As String = ""
    Private mstr_QBCompanyFile As String = ""

    'Our QBFC Session Manager object: 
    Private objQBFCSessionManager As QBFC4Lib.QBSessionManager

    'These are the Request and Response objects used to communicate to and from the QuickBooks server: 
    Private objRequestMsgSet As IMsgSetRequest

    ''' <summary>
    ''' Setting this replaces the manager that GetQBRequest and CloseQuickBooksConnection act on.
    ''' </summary>
    Public Property QBSessionManager() As QBFC4Lib.QBSessionManager
        Get
            Return objQBFCSessionManager
        End Get
        Set(ByVal Value As QBFC4Lib.QBSessionManager)
            objQBFCSessionManager = Value
        End Set
    End Property

    ''' <summary>
    ''' Callers append their requests to this set between connecting and calling GetQBRequest.
    ''' </summary>
    Public Property QBRequestMsgSet() As IMsgSetRequest
        Get
            Return objRequestMsgSet
        End Get
        Set(ByVal Value As IMsgSetRequest)
            objRequestMsgSet = Value
        End Set
    End Property

    Sub New()
        'Ensure application runs in english US culture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Returns True whenever it returns at all: blank arguments throw before the Try, and any
    ''' failure inside is rethrown as a new exception whose text puts access-setup guidance ahead of
    ''' the original message.
    ''' </summary>
    Public Function ConnectToQuickBooks(ByVal QB_ApplicationDirectory As String, ByVal QB_CompanyFile As String) As Boolean
        Dim blnConnectedToQuickBooks As Boolean = False

        If QB_ApplicationDirectory.Trim = "" Then
            Throw New Exception("The Quickbooks Application Directory cannot be blank.")
        End If
        If QB_CompanyFile.Trim = "" Then
            Throw New Exception("The Quickbooks Company File cannot be blank.")
        End If

        Try
            Dim settings As New IG_Settings()
            mstr_QBAppPath = QB_ApplicationDirectory.Trim
            mstr_QBCompanyFile = QB_CompanyFile.Trim

            'Open connection to QuickBooks
            objQBFCSessionManager = New QBFC4Lib.QBSessionManager()

            'Setup Quickbooks Access
            objQBFCSessionManager.QBAuthPreferences.PutUnattendedModePref(ENUnattendedModePrefType.umptRequired)

            'Open Connection to Quickbooks 
            objQBFCSessionManager.OpenConnection("789", "Belbenix Connect")
            ' The session requires unattended access, so no login prompt is shown, and omDontCare
            ' opens the company file in whichever mode it is already open in.
            objQBFCSessionManager.BeginSession(mstr_QBCompanyFile, ENOpenMode.omDontCare)

            'Create the message set request object to hold our request
            objRequestMsgSet = objQBFCSessionManager.CreateMsgSetRequest("US", 2, 0)

            ' With roeContinue a failing request does not stop later ones in the set, so each
            ' response carries its own status and GetQBRequest checks only the one it selects.
            objRequestMsgSet.Attributes.OnError = ENRqOnError.roeContinue

            blnConnectedToQuickBooks = True
        Catch ex As Exception
            Dim strExceptionExplanation As String = "If you have not granted SyvaTix access to QuickBooks please open QuickBooks with the correct company file, logged in as the Administrator in single-user mode.  Quickbooks and SyvaTix MUST be opened at the same time in order to allow SyvaTix future unprompted access to QuickBooks.    You must have Administrator privileges to perform the functions described below.  From the top QuickBooks menu bar, choose Edit > Preferences.  Scroll to and select Integrated Applications.  Select the Company Preferences tab.   Make sure that the top two boxes on this screen are not checked.   Below these check boxes is a box listing applications that have requested access to your company file.   Select SyvaTix and check the Allow Access box.  Click on the Properties button.   In this window, you will want to make sure that Allow this application to access this company file is checked, and Allow this application to login automatically is also checked.   The Login as drop down box should be set to Admin or someone with the same privileges as the Admin.   Click OK to save this information.  If SyvaTix is not listed on the Company Preferences tab, exit the Preferences section and run SyvaTix again. When it attempts to gain access to your company file, enter the settings above in order to grant access."

            Throw New Exception(strExceptionExplanation & vbCrLf & vbCrLf & ex.Message)
        End Try

        Return blnConnectedToQuickBooks

    End Function

    ''' <summary>
    ''' EndSession must come before CloseConnection, and ReleaseComObject then frees the COM
    ''' reference; if no connection was ever made, nothing happens.
    ''' </summary>
    Public Sub CloseQuickBooksConnection()
        Try
            If objQBFCSessionManager IsNot Nothing Then
                objQBFCSessionManager.EndSession()
                objQBFCSessionManager.CloseConnection()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objQBFCSessionManager)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Dim mobj_QBResponse As QBFC4Lib.IResponse
    Public Property QBResponse() As QBFC4Lib.IResponse
        Get
            Return mobj_QBResponse
        End Get
        Set(ByVal Value As QBFC4Lib.IResponse)
            mobj_QBResponse = Value
        End Set
    End Property

    Dim mbol_QBResponseResultsReturned As Boolean = False
    ''' <summary>
    ''' Resets QBResponse and the found flag, then sends every request in the current set with
    ''' DoRequests. It keeps the first response whose type equals ExpectedResponseType and ignores
    ''' any later matches.
    ''' </summary>
    Public Sub GetQBRequest(ByVal ExpectedResponseType As ENResponseType)
        mobj_QBResponse = Nothing
        mbol_QBResponseResultsReturned = False


        Dim objResponseMsgSet As QBFC4Lib.IMsgSetResponse
        Dim int_Counter As Integer = 0

        'Do the request and get the response message set object
        objResponseMsgSet = objQBFCSessionManager.DoRequests(objRequestMsgSet)

        'Get the response object of the expected type from the response message set, 
        '   note that if the response message set contained multiple response objects, 
        '   it's possible that the response type would not be of the same type as 
        '   the request 
        While int_Counter <= objResponseMsgSet.ResponseList.Count - 1
            If (objResponseMsgSet.ResponseList.GetAt(int_Counter).Type.GetValue = ExpectedResponseType) Then
                mobj_QBResponse = objResponseMsgSet.ResponseList.GetAt(int_Counter)
                mbol_QBResponseResultsReturned = True
                Exit While
            End If
            int_Counter += 1
        End While
        ' Only a nonzero status whose severity reads Error, compared case-insensitively after
        ' trimming, throws; a nonzero code with another severity leaves the response in QBResponse
        ' for the caller to inspect.
        If Not mobj_QBResponse.StatusCode = 0 Then
            If mobj_QBResponse.StatusSeverity.ToUpper.Trim = "ERROR" Then
                Throw New Exception(mobj_QBResponse.StatusMessage & vbCrLf & vbCrLf & "QuickBooks Status Code:  " & mobj_QBResponse.StatusCode & vbCrLf & "QuickBooks Severity:  " & mobj_QBResponse.StatusSeverity)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads both stored paths from IG_Settings, overwriting any set by ConnectToQuickBooks. Only
    ''' the company file decides the result: a blank or whitespace value gives False even when the
    ''' application directory is set.
    ''' </summary>
    Public Function ClientUsesQuickBooks() As Boolean

        Try
            Dim settings As New IG_Settings()
            mstr_QBAppPath = settings.GetSettingsValue("QB_ApplicationDirectory").ToString()

            mstr_QBCompanyFile = settings.GetSettingsValue("QB_CompanyFile").ToString()

            If mstr_QBCompanyFile.Trim = "" Then
                Return False
            End If

            Return True

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
