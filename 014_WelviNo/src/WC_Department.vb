' Holds one department record: its identifier, code, description and created and changed dates.
' Each setter reports the change through the base class OnPropertyChanged under the property's own
' name, and every property carries WC_DataStructure(True).
Imports System.ComponentModel

Public Class WC_Department
    Inherits WC_DataStructureBase

#Region "Class Public Parameters"

    Private mint_DepartmentID As Integer = 0
    Private mstr_DepartmentCode As String = ""
    Private mstr_DepartmentDescr As String = ""
    ''' <summary>
    ''' Both dates start at the fixed literal here rather than at Date's default value, so an unset
    ''' record shows this value.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#

#End Region

    ''' <summary>
    ''' Setters do not compare old and new values, so assigning the same value still raises a
    ''' notification.
    ''' </summary>
    <WC_DataStructure(True)> Public Property DepartmentID As Integer
        Get
            Return mint_DepartmentID
        End Get
        Set(value As Integer)
            mint_DepartmentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("DepartmentID"))
        End Set
    End Property
    <WC_DataStructure(True)> Public Property DepartmentCode As String
        Get
            Return mstr_DepartmentCode
        End Get
        Set(value As String)
            mstr_DepartmentCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("DepartmentCode"))
        End Set
    End Property
    <WC_DataStructure(True)> Public Property DepartmentDescr As String
        Get
            Return mstr_DepartmentDescr
        End Get
        Set(value As String)
            mstr_DepartmentDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("DepartmentDescr"))
        End Set
    End Property

    <WC_DataStructure(True)> Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

End Class
