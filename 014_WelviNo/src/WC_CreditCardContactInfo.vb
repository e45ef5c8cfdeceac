' Carries name, address, phone and email details for a card holder, along with a card transaction
' number and flags saying whether the address is the card's and whether the record is a refund.
' Most properties store their field and raise OnPropertyChanged. Name differs on reads, because an
' empty name is filled from FirstName and LastName the first time it is read. FirstName, LastName
' and OrgName carry no attribute and raise no change event, so they must be set before the first
' read of Name if the combined name is wanted.
Imports System.ComponentModel

Public Class WC_CreditCardContactInfo
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mstr_Name As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_ZipExt As String = ""
    Private mstr_County As String = ""
    Private mstr_Country As String = ""
    Private mstr_Phone As String = ""
    Private mstr_Ext As String = ""
    Private mstr_Email As String = ""
    Private mbol_IsCCAddress As Boolean = False
    ''' <summary>
    ''' Links the contact to a card transaction by number; a new instance reads 0 until one is set.
    ''' </summary>
    Private mint_CC_TransactionID As Integer = 0
    Private mbol_IsRefund As Boolean = False
    ''' <summary>
    ''' FirstName and LastName feed only the fallback in the Name getter; OrgName is not used there.
    ''' </summary>
    Private mstr_FirstName As String = ""
    Private mstr_LastName As String = ""
    Private mstr_OrgName As String = ""


#Region " Properties "
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' The event is raised after the write and on every set, with no check for an unchanged
            ' value.
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Name As String
        Get
            ' Trim makes a name of only spaces count as empty; a name set to Nothing makes Trim
            ' throw a NullReferenceException here.
            If mstr_Name.Trim = "" Then
                ' The combined name is written back into the field, so it sticks: with FirstName X
                ' and LastName Y the first read gives X Y and keeps it, and later changes to
                ' either part no longer show. If both parts are empty the field becomes a single
                ' space, which trims to empty, so the fallback runs again on the next read. This
                ' write raises no change event.
                mstr_Name = mstr_FirstName & " " & mstr_LastName
            End If
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
            OnPropertyChanged(New PropertyChangedEventArgs("Name"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address1 As String
        Get
            Return mstr_Address1
        End Get
        Set(value As String)
            mstr_Address1 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address2 As String
        Get
            Return mstr_Address2
        End Get
        Set(value As String)
            mstr_Address2 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property City As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
            OnPropertyChanged(New PropertyChangedEventArgs("City"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property State As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Zip As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            mstr_Zip = value
            OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ZipExt As String
        Get
            Return mstr_ZipExt
        End Get
        Set(value As String)
            mstr_ZipExt = value
            OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property County As String
        Get
            Return mstr_County
        End Get
        Set(value As String)
            mstr_County = value
            OnPropertyChanged(New PropertyChangedEventArgs("County"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Country As String
        Get
            Return mstr_Country
        End Get
        Set(value As String)
            mstr_Country = value
            OnPropertyChanged(New PropertyChangedEventArgs("Country"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Phone As String
        Get
            Return mstr_Phone
        End Get
        Set(value As String)
            mstr_Phone = value
            OnPropertyChanged(New PropertyChangedEventArgs("Phone"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Ext As String
        Get
            Return mstr_Ext
        End Get
        Set(value As String)
            mstr_Ext = value
            OnPropertyChanged(New PropertyChangedEventArgs("Ext"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Email As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = value
            OnPropertyChanged(New PropertyChangedEventArgs("Email"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property IsCCAddress As Boolean
        Get
            Return mbol_IsCCAddress
        End Get
        Set(value As Boolean)
            mbol_IsCCAddress = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsCCAddress"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CC_TransactionID As Integer
        Get
            Return mint_CC_TransactionID
        End Get
        Set(value As Integer)
            mint_CC_TransactionID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_TransactionID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property IsRefund As Boolean
        Get
            Return mbol_IsRefund
        End Get
        Set(value As Boolean)
            mbol_IsRefund = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsRefund"))
        End Set
    End Property

    ''' <summary>
    ''' Not marked with WC_DataStructure and raises no change event; its value reaches Name only
    ''' through the fallback in the Name getter.
    ''' </summary>
    Public Property FirstName As String
        Get
            Return mstr_FirstName
        End Get
        Set(value As String)
            mstr_FirstName = value
        End Set
    End Property

    Public Property LastName As String
        Get
            Return mstr_LastName
        End Get
        Set(value As String)
            mstr_LastName = value
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned as given, and the Name fallback does not use it.
    ''' </summary>
    Public Property OrgName As String
        Get
            Return mstr_OrgName
        End Get
        Set(value As String)
            mstr_OrgName = value
        End Set
    End Property
#End Region

End Class
