' Holds one audit record: a table name, key name and integer key value, the action as text, a
' date, a user number, free notes and a profile id. Each property is flagged for grid display, and
' its setter raises change notification through the base class. AuditActionTypeEnum is nested
' here, but the AuditAction property is a string, and nothing in this class converts between them.
Imports System.ComponentModel
Imports System.Reflection.MethodBase
Imports System.Security.Cryptography

Public Class WC_Audit
    Inherits WC_DataStructureBase
#Region "Public New"
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Numbered from 1, so the default integer 0 matches no member.
    ''' </summary>
    Public Enum AuditActionTypeEnum
        Insert = 1
        Update = 2
        Delete = 3
    End Enum

#End Region

#Region "DataBase Fields"

    Private mint_AuditID As Integer = 0
    <WC_DataStructure(True)> _
    Public Property AuditID() As Integer
        Get
            Return mint_AuditID
        End Get
        Set(ByVal value As Integer)
            mint_AuditID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuditID"))
        End Set
    End Property

    Private mstr_TableName As String = ""
    <WC_DataStructure(True)> _
    Public Property TableName() As String
        Get
            Return mstr_TableName
        End Get
        Set(ByVal value As String)
            mstr_TableName = value
            OnPropertyChanged(New PropertyChangedEventArgs("TableName"))
        End Set
    End Property

    ''' <summary>
    ''' TableName, KeyName and KeyValue are set independently. Nothing here checks that they agree,
    ''' and a key is limited to an Integer.
    ''' </summary>
    Private mint_KeyValue As Integer = 0
    <WC_DataStructure(True)> _
    Public Property KeyValue() As Integer
        Get
            Return mint_KeyValue
        End Get
        Set(ByVal value As Integer)
            mint_KeyValue = value
            OnPropertyChanged(New PropertyChangedEventArgs("KeyValue"))
        End Set
    End Property

    Private mstr_KeyName As String = ""
    <WC_DataStructure(True)> _
    Public Property KeyName() As String
        Get
            Return mstr_KeyName
        End Get
        Set(ByVal value As String)
            mstr_KeyName = value
            OnPropertyChanged(New PropertyChangedEventArgs("KeyName"))
        End Set
    End Property

    Private mstr_AuditAction As String = ""
    <WC_DataStructure(True)> _
    Public Property AuditAction() As String
        Get
            Return mstr_AuditAction
        End Get
        Set(ByVal value As String)
            mstr_AuditAction = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuditAction"))
        End Set
    End Property

    ''' <summary>
    ''' Starts at 1 January 1900 rather than Date.MinValue, so an unset date reads as that day. The
    ''' field is Date and the property DateTime, which are the same type in Visual Basic.
    ''' </summary>
    Private mdte_AuditDate As Date = #1/1/1900#
    <WC_DataStructure(True)> _
    Public Property AuditDate() As DateTime
        Get
            Return mdte_AuditDate
        End Get
        Set(ByVal value As DateTime)
            mdte_AuditDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuditDate"))
        End Set
    End Property

    Private mint_UserNum As Integer = 0
    <WC_DataStructure(True)> _
    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(ByVal value As Integer)
            mint_UserNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("UserNum"))
        End Set
    End Property

    ''' <summary>
    ''' Free text with no length limit or trimming in this class.
    ''' </summary>
    Private mstr_Notes As String = ""
    <WC_DataStructure(True)> _
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged(New PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    Private mint_ProfileHTID As Integer = 0
    <WC_DataStructure(True)> _
    Public Property ProfileHTID() As Integer
        Get
            Return mint_ProfileHTID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileHTID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileHTID"))
        End Set
    End Property


#End Region

End Class
