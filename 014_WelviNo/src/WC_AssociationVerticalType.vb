' Holds an id and name pair for an association vertical type, both marked for grid display. Its
' setters pass the property name as a plain string to OnPropertyChanged, relying on a string
' overload in the base class rather than building PropertyChangedEventArgs.
Imports System.Reflection.MethodBase

Public Class WC_AssociationVerticalType
    Inherits WC_DataStructureBase

#Region "Public New"
    Public Sub New()
    End Sub

#End Region

#Region "DataBase Fields"

    Private mint_Id As Integer = 0
    <WC_DataStructure(True)> _
    Public Property Id As Integer
        Get
            Return mint_Id
        End Get
        Set(ByVal value As Integer)
            mint_Id = value
            OnPropertyChanged("Id")
        End Set
    End Property

    Private mstr_Name As String = ""
    <WC_DataStructure(True)> _
    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

#End Region
End Class
