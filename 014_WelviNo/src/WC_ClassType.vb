''' <summary>
''' Holds one class type record: a numeric identifier, a short code and a description, which default
''' to zero and empty strings. Its setters pass the property name as a plain string to the form of
''' OnPropertyChanged that takes a name, instead of building PropertyChangedEventArgs, which is why
''' this file needs no System.ComponentModel import.
''' </summary>
Public Class WC_ClassType
    Inherits WC_DataStructureBase

    Private mint_ClassTypeID As Integer = 0
    Private mstr_ClassType As String = ""
    Private mstr_Descr As String = ""

#Region " Properties "
    <WC_DataStructure(True)>
    Public Property ClassTypeID As Integer
        Get
            Return mint_ClassTypeID
        End Get
        Set(value As Integer)
            mint_ClassTypeID = value
            OnPropertyChanged("ClassTypeID")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ClassType As String
        Get
            Return mstr_ClassType
        End Get
        Set(value As String)
            mstr_ClassType = value
            OnPropertyChanged("ClassType")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

#End Region
End Class
