''' <summary>
''' Represents the WC_SubDepartments table for Belbenix.
''' </summary>
Public Class WC_SubDepartment
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Starts at 0, so a new instance reports key 0 until a real SubDepartmentID is assigned.
    ''' </summary>
    Private mint_SubDepartmentID As Integer = 0
    Private mint_DepartmentID As Integer = 0
    ''' <summary>
    ''' Both string fields start as an empty string rather than Nothing, so the getters return a
    ''' string before any value is set.
    ''' </summary>
    Private mstr_SubDepartment As String = ""
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' Primary Key for the WC_SubDepartments table.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property SubDepartmentID() As Integer
        Get
            Return mint_SubDepartmentID
        End Get
        Set(ByVal Value As Integer)
            mint_SubDepartmentID = Value
            ' The store comes first, then the notification, so listeners that read the property
            ' see the new value; it is raised on every set, even when the value is unchanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubDepartmentID"))
        End Set
    End Property
    ''' <summary>
    ''' Primary Key to WC_Departments.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DepartmentID() As Integer
        Get
            Return mint_DepartmentID
        End Get
        Set(ByVal Value As Integer)
            mint_DepartmentID = Value
            ' The name passed here must match the property name exactly, or listeners bound to
            ' DepartmentID miss the change.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DepartmentID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubDepartment() As String
        Get
            Return mstr_SubDepartment
        End Get
        Set(ByVal Value As String)
            mstr_SubDepartment = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubDepartment"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property

End Class
