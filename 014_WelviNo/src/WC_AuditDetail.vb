' Holds one field-level change for an audit entry: the field name, with its old and new values as
' text, tied to a parent by AuditID. Each setter stores the value and raises change notification
' through the base class. The class declares no constructor, so Visual Basic supplies a public
' parameterless one.
Imports System.ComponentModel
Imports System.Reflection.MethodBase

Public Class WC_AuditDetail
    Inherits WC_DataStructureBase


#Region "DataBase Fields"

    Private mint_AuditDetailID As Integer = 0
    <WC_DataStructure(True)> _
    Public Property AuditDetailID() As Integer
        Get
            Return mint_AuditDetailID
        End Get
        Set(ByVal value As Integer)
            mint_AuditDetailID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuditDetailID"))
        End Set
    End Property

    ''' <summary>
    ''' Shares its name with WC_Audit.AuditID, but nothing here checks that such a record exists.
    ''' </summary>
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

    Private mstr_FieldName As String = ""
    <WC_DataStructure(True)> _
    Public Property FieldName() As String
        Get
            Return mstr_FieldName
        End Get
        Set(ByVal value As String)
            mstr_FieldName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FieldName"))
        End Set
    End Property

    ''' <summary>
    ''' Old and new values are strings, so callers must turn numbers, dates and other types into
    ''' text before storing them. Both start as empty text.
    ''' </summary>
    Private mstr_OldValue As String = ""
    <WC_DataStructure(True)> _
    Public Property OldValue() As String
        Get
            Return mstr_OldValue
        End Get
        Set(ByVal value As String)
            mstr_OldValue = value
            OnPropertyChanged(New PropertyChangedEventArgs("OldValue"))
        End Set
    End Property

    Private mstr_NewValue As String = ""
    <WC_DataStructure(True)> _
    Public Property NewValue() As String
        Get
            Return mstr_NewValue
        End Get
        Set(ByVal value As String)
            mstr_NewValue = value
            OnPropertyChanged(New PropertyChangedEventArgs("NewValue"))
        End Set
    End Property
#End Region

End Class
