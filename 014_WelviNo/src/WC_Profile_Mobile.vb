' Extends WC_Profile with values gathered for a mobile view. These are profile type IDs, icon and
' logo text, a primary listing ID, invoice and billing amounts, a web content ID, a membership
' level name and two lists of relations. None of its properties carries WC_DataStructure(True).
' Scalar setters write their field and pass a new PropertyChangedEventArgs with the property name
' to the inherited OnPropertyChanged, while the two list setters only swap the reference. Every
' amount is stored as given: nothing here adds, ages or checks the amounts, and the object does no
' loading of its own.
Imports System
Imports System.Collections.Generic

''' <summary>
''' Formatters that honour Serializable write both relation lists with every element.
''' WC_ProfileRelation and WC_ProfileRelation_Mobile, both marked Serializable, are therefore
''' written as part of this profile.
''' </summary>
<Serializable>
Public Class WC_Profile_Mobile
    Inherits WC_Profile

    ''' <summary>
    ''' ProfileTypeId and MC_ProfileTypeId are separate fields with separate setters; neither is
    ''' copied into the other.
    ''' </summary>
    Private mint_ProfileTypeId As Integer = 0
    Private mstr_SM_IconPath As String = ""
    Private mint_Listing_PrimaryListingID As Integer = 0
    ''' <summary>
    ''' Total_Due is its own field, and nothing derives it from Total_Invoiced and Total_Paid. If
    ''' invoiced is 100.0 and paid is 40.0, Total_Due still reads 0.0 until 60.0 is assigned.
    ''' </summary>
    Private mdbl_Total_Invoiced As Double = 0.0
    Private mdbl_Total_Paid As Double = 0.0
    Private mdbl_Total_Due As Double = 0.0
    ''' <summary>
    ''' The five invoice amounts are separate fields that start at 0.0; nothing here sums them or
    ''' compares their total with Total_Due.
    ''' </summary>
    Private mdbl_Invoice_Current As Double = 0.0
    Private mdbl_Invoice_30 As Double = 0.0
    Private mdbl_Invoice_60 As Double = 0.0
    Private mdbl_Invoice_90 As Double = 0.0
    Private mdbl_Invoice_120 As Double = 0.0
    ''' <summary>
    ''' Billing_TotalBillings is likewise stored, not computed: setting Billing_Dues to 50.0 and
    ''' Billing_NonDues to 25.0 leaves it at 0.0 until 75.0 is assigned.
    ''' </summary>
    Private mdbl_Billing_Dues As Double = 0.0
    Private mdbl_Billing_NonDues As Double = 0.0
    Private mdbl_Billing_TotalBillings As Double = 0.0
    Private mint_WebContent_ContentID As Integer = 0
    Private mint_MC_ProfileTypeId As Integer = 0
    Private mstr_LogoURL As String = ""
    Private mstr_LogoIcon As String = ""
    Private mstr_MembershipLevelName As String = ""
    ''' <summary>
    ''' Both lists are created empty with the object, so a fresh profile returns an empty list
    ''' rather than Nothing; the setter can still replace either one with Nothing.
    ''' </summary>
    Private mlst_ProfileRelations As New List(Of WC_ProfileRelation)
    ''' <summary>
    ''' Kept apart from mlst_ProfileRelations: adding a relation to one list does not add it to the
    ''' other, even though each mobile relation is also a WC_ProfileRelation.
    ''' </summary>
    Private mlst_ProfileRelationsMobile As New List(Of WC_ProfileRelation_Mobile)

    Public Property ProfileTypeId As Integer
        Get
            Return mint_ProfileTypeId
        End Get
        Set(value As Integer)
            mint_ProfileTypeId = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileTypeId"))
        End Set
    End Property

    Public Property SM_IconPath As String
        Get
            Return mstr_SM_IconPath
        End Get
        Set(value As String)
            mstr_SM_IconPath = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SM_IconPath"))
        End Set
    End Property

    Public Property Listing_PrimaryListingID As String
        Get
            Return mint_Listing_PrimaryListingID
        End Get
        Set(value As String)
            mint_Listing_PrimaryListingID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Listing_PrimaryListingID"))
        End Set
    End Property
    Public Property Total_Invoiced As Double
        Get
            Return mdbl_Total_Invoiced
        End Get
        Set(value As Double)
            mdbl_Total_Invoiced = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Total_Invoiced"))
        End Set
    End Property

    Public Property Total_Paid As Double
        Get
            Return mdbl_Total_Paid
        End Get
        Set(value As Double)
            mdbl_Total_Paid = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Total_Paid"))
        End Set
    End Property

    Public Property Total_Due As Double
        Get
            Return mdbl_Total_Due
        End Get
        Set(value As Double)
            mdbl_Total_Due = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Total_Due"))
        End Set
    End Property

    Public Property Invoice_Current As Double
        Get
            Return mdbl_Invoice_Current
        End Get
        Set(value As Double)
            mdbl_Invoice_Current = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Invoice_Current"))
        End Set
    End Property

    Public Property Invoice_30 As Double
        Get
            Return mdbl_Invoice_30
        End Get
        Set(value As Double)
            mdbl_Invoice_30 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Invoice_30"))
        End Set
    End Property

    Public Property Invoice_60 As Double
        Get
            Return mdbl_Invoice_60
        End Get
        Set(value As Double)
            mdbl_Invoice_60 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Invoice_60"))
        End Set
    End Property

    Public Property Invoice_90 As Double
        Get
            Return mdbl_Invoice_90
        End Get
        Set(value As Double)
            mdbl_Invoice_90 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Invoice_90"))
        End Set
    End Property

    Public Property Invoice_120 As Double
        Get
            Return mdbl_Invoice_120
        End Get
        Set(value As Double)
            mdbl_Invoice_120 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Invoice_120"))
        End Set
    End Property

    Public Property Billing_Dues As Double
        Get
            Return mdbl_Billing_Dues
        End Get
        Set(value As Double)
            mdbl_Billing_Dues = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Billing_Dues"))
        End Set
    End Property

    Public Property Billing_NonDues As Double
        Get
            Return mdbl_Billing_NonDues
        End Get
        Set(value As Double)
            mdbl_Billing_NonDues = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Billing_NonDues"))
        End Set
    End Property

    Public Property Billing_TotalBillings As Double
        Get
            Return mdbl_Billing_TotalBillings
        End Get
        Set(value As Double)
            mdbl_Billing_TotalBillings = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Billing_TotalBillings"))
        End Set
    End Property

    ''' <summary>
    ''' Zero until assigned; the class holds the content ID only, not the content.
    ''' </summary>
    Public Property WebContent_ContentID As Integer
        Get
            Return mint_WebContent_ContentID
        End Get
        Set(value As Integer)
            mint_WebContent_ContentID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("WebContent_ContentID"))
        End Set
    End Property
    ''' <summary>
    ''' The getter hands out the profile's own list, so callers that add or remove items change this
    ''' profile directly. No notification is raised for those changes or for a new list.
    ''' </summary>
    Public Property ProfileRelations As List(Of WC_ProfileRelation)
        Get
            Return mlst_ProfileRelations
        End Get
        Set(value As List(Of WC_ProfileRelation))
            mlst_ProfileRelations = value
        End Set
    End Property

    Public Property ProfileRelationsMobile As List(Of WC_ProfileRelation_Mobile)
        Get
            Return mlst_ProfileRelationsMobile
        End Get
        Set(value As List(Of WC_ProfileRelation_Mobile))
            mlst_ProfileRelationsMobile = value
        End Set
    End Property

    Public Property MC_ProfileTypeId As Integer
        Get
            Return mint_MC_ProfileTypeId
        End Get
        Set(value As Integer)
            mint_MC_ProfileTypeId = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MC_ProfileTypeId"))
        End Set
    End Property
    ''' <summary>
    ''' LogoURL, LogoIcon and SM_IconPath are plain text starting empty; nothing checks what they
    ''' point to.
    ''' </summary>
    Public Property LogoURL As String
        Get
            Return mstr_LogoURL
        End Get
        Set(value As String)
            mstr_LogoURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("LogoURL"))
        End Set
    End Property
    Public Property LogoIcon As String
        Get
            Return mstr_LogoIcon
        End Get
        Set(value As String)
            mstr_LogoIcon = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("LogoIcon"))
        End Set
    End Property
    ''' <summary>
    ''' Text only; no membership level ID is held alongside it.
    ''' </summary>
    Public Property MembershipLevelName As String
        Get
            Return mstr_MembershipLevelName
        End Get
        Set(value As String)
            mstr_MembershipLevelName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MembershipLevelName"))
        End Set
    End Property
End Class
