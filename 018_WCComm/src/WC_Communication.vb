' Declares the component side of a class that pairs one SQL Server connection with data adapters
' and typed datasets for message queue, attachment, communication queue and profile data. The
' fields are declared WithEvents, so Handles clauses elsewhere in the class can respond to their
' events. Connection strings, a service name and a test-mode flag are private state shared by the
' class's members.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class WC_Communication
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents conClientDB As System.Data.SqlClient.SqlConnection
    Friend WithEvents daMessageQueue As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daMessageAttachment As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsMessageAttachment1 As WC_Comm.dsMessageAttachment
    Friend WithEvents daCommunicationQueue As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daProfile As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsProfile1 As WC_Comm.dsProfile
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsCommunicationQueue1 As WC_Comm.dsCommunicationQueue
    Friend WithEvents DsMessageQueue1 As WC_Comm.dsMessageQueue
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand

#Region " Class Variables "
    ''' <summary>
    ''' Unlike the settings below, which start empty or False, this one begins with a fixed value.
    ''' </summary>
    Private mstr_AppManagerConnectionString As String = "data source=appmanager.example;initial catalog=appmanager;password=<password>;user id=<user id>"
    Private mstr_ConnectionString As String = ""
    Private mstr_ServiceName As String = ""
    Private mbol_TestMode As Boolean = False
#End Region

#Region " Public Constructors "

    ''' <summary>
    ''' Chains to the parameterless constructor first, so InitializeComponent has run before the
    ''' instance joins the container, which will then dispose it along with its other components.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only when disposing is True; a finalizer-driven
        ' call skips it, but the base Dispose runs either way.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Events "

    ''' <summary>
    ''' Raising this event when no handler is attached does nothing in VB, so callers need no
    ''' subscriber check.
    ''' </summary>
    Public Event OnNextCommunicationRecord As OnNextCommunicationRecordEventHandler
    Private mstr_BusinessConnectModuleName As String

#End Region

End Class
