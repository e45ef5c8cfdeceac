' Rolls back a failed SqlTransaction and tells the user why in an error dialog.
' RollBackTransaction is Shared, so callers need no instance. It builds the text in order: a fixed
' rollback notice, then a network note when IG_InternetConnectivity reports no connection, then
' wording chosen by the exception's exact runtime type. Only after the text is built does it
' attempt the rollback and show the MessageBox. The component constructors also switch the calling
' thread's culture to en-US.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Globalization
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports microsoft.VisualBasic

Public Class IG_SQLTransaction
    Inherits System.ComponentModel.Component
#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding itself to the container lets the container dispose this component together with the
    ''' container's other members.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Through InitializeComponent, building this component sets the current thread's culture to
    ''' en-US, which changes number and date formatting for everything that runs later on that
    ''' thread.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        components = New System.ComponentModel.Container
    End Sub

#End Region


    Shared Function RollBackTransaction(ByVal Tran As SqlTransaction, ByVal ExceptionThrown As Exception) As Boolean
        Dim bolSuccess As Boolean
        Dim strMessage As String = "The database transaction has been rolled back due to an error."
        Dim strExceptionMessage As String = ""

        Dim objConnectivity As New IG_InternetConnectivity
        If Not objConnectivity.ConnectedToInternet Then
            strMessage += "A network error has occurred.   This error is a possible indication of a problem with your network or your ISP.  If you see this message frequently, notify your network administrator."
        End If

        ' Matching is on the full type-name string, so only those exact types get the special
        ' text, and a subclass of either falls to Case Else. ExceptionThrown must not be Nothing,
        ' because GetType runs before the rollback. Example: a DBConcurrencyException with message
        ' M produces the notice, two line breaks, the concurrency paragraph, two line breaks, and
        ' then M.
        Select Case ExceptionThrown.GetType().ToString
            Case "System.Data.DBConcurrencyException"
                strExceptionMessage += Environment.NewLine & "A database concurrency error has occurred.  One of the records you are updating has been changed in the database since the last time you retrieved it.  This could have been done by another user or one of the system's offline updating functions."
                strExceptionMessage += Environment.NewLine & Environment.NewLine & CType(ExceptionThrown, DBConcurrencyException).Message
            Case "System.Net.WebException"
                strExceptionMessage += Environment.NewLine & "A web request exception has occurred.  This error is a possible indication of a problem with your network's ability to communicate with a web service (sometimes this is related to a proxy server).  If you see this message frequently, notfy your network administrator."
                strExceptionMessage += Environment.NewLine & Environment.NewLine & CType(ExceptionThrown, System.Net.WebException).Message
            Case Else
                strExceptionMessage += Environment.NewLine & ExceptionThrown.Message
        End Select

        strMessage += Environment.NewLine & strExceptionMessage

        ' With a Nothing transaction the rollback is skipped but the dialog still shows. Any
        ' exception from Rollback is discarded, so the dialog is still reached.
        If Not Tran Is Nothing Then
            Try
                Tran.Rollback()
            Catch ex As Exception
                'no need to check for an error because the transaction has already failed.
            End Try
        End If

        MessageBox.Show(strMessage, "Transaction Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function
End Class
