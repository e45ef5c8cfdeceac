' Defines two change-notifying records over WC_DataStructureBase. The first is an affiliation with
' a code, a description, display flags, icon fields and a code type key. The second links an
' affiliation code to a profile and carries the same affiliation fields alongside its own key. In
' WC_Affiliation every property is marked WC_DataStructure(True). In WC_AffPro only AffProID,
' AffCode and ProfileID carry that attribute. Each setter assigns and then raises a notification
' naming the property, with no check for an unchanged value.
Imports System.ComponentModel

''' <summary>
''' A newly constructed affiliation has zero keys, empty strings and every flag False, so callers
''' see a blank record until each property is filled.
''' </summary>
Public Class WC_Affiliation
    Inherits WC_DataStructureBase

    Dim mint_AffID As Int32 = 0
    <WC_DataStructure(True)>
    Public Property AffID As Int32
        Get
            Return mint_AffID
        End Get
        Set(value As Int32)
            mint_AffID = value
            ' Notification follows the assignment, so a PropertyChanged handler that reads AffID
            ' gets the new value. The literal name must be kept in step with the property if it is
            ' renamed.
            OnPropertyChanged(New PropertyChangedEventArgs("AffID"))
        End Set
    End Property

    Dim mstr_AffCode As String = ""
    <WC_DataStructure(True)>
    Public Property AffCode As String
        Get
            Return mstr_AffCode
        End Get
        Set(value As String)
            mstr_AffCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCode"))
        End Set
    End Property

    Dim mstr_Descr As String = ""
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    ''' <summary>
    ''' PublicDisplay and ListIsAvailableOnWebsite are independent Booleans, each defaulting to
    ''' False, and no code here makes one depend on the other.
    ''' </summary>
    Dim mbol_PublicDisplay As Boolean = False
    <WC_DataStructure(True)>
    Public Property PublicDisplay As Boolean
        Get
            Return mbol_PublicDisplay
        End Get
        Set(value As Boolean)
            mbol_PublicDisplay = value
            OnPropertyChanged(New PropertyChangedEventArgs("PublicDisplay"))
        End Set
    End Property

    ''' <summary>
    ''' Icon, IconText and IconURL are three separate strings, and setting one neither fills nor
    ''' clears the others.
    ''' </summary>
    Dim mstr_Icon As String = ""
    <WC_DataStructure(True)>
    Public Property Icon As String
        Get
            Return mstr_Icon
        End Get
        Set(value As String)
            mstr_Icon = value
            OnPropertyChanged(New PropertyChangedEventArgs("Icon"))
        End Set
    End Property

    Dim mint_AffCodeTypeID As Int32 = 0
    <WC_DataStructure(True)>
    Public Property AffCodeTypeID As Int32
        Get
            Return mint_AffCodeTypeID
        End Get
        Set(value As Int32)
            mint_AffCodeTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCodeTypeID"))
        End Set
    End Property

    Dim mstr_IconText As String = ""
    <WC_DataStructure(True)>
    Public Property IconText As String
        Get
            Return mstr_IconText
        End Get
        Set(value As String)
            mstr_IconText = value
            OnPropertyChanged(New PropertyChangedEventArgs("IconText"))
        End Set
    End Property

    Dim mstr_IconURL As String = ""
    <WC_DataStructure(True)>
    Public Property IconURL As String
        Get
            Return mstr_IconURL
        End Get
        Set(value As String)
            mstr_IconURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("IconURL"))
        End Set
    End Property

    Dim mbol_ListIsAvailableOnWebsite As Boolean = False
    <WC_DataStructure(True)>
    Public Property ListIsAvailableOnWebsite As Boolean
        Get
            Return mbol_ListIsAvailableOnWebsite
        End Get
        Set(value As Boolean)
            mbol_ListIsAvailableOnWebsite = value
            OnPropertyChanged(New PropertyChangedEventArgs("ListIsAvailableOnWebsite"))
        End Set
    End Property

    Dim mbol_IsAffinity As Boolean = False
    <WC_DataStructure(True)>
    Public Property IsAffinity As Boolean
        Get
            Return mbol_IsAffinity
        End Get
        Set(value As Boolean)
            mbol_IsAffinity = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsAffinity"))
        End Set
    End Property

    ''' <summary>
    ''' IsAffinity and IsEntity are separate flags with no code tying them together, so both can be
    ''' True, or both False, at the same time.
    ''' </summary>
    Dim mbol_IsEntity As Boolean = False
    <WC_DataStructure(True)>
    Public Property IsEntity As Boolean
        Get
            Return mbol_IsEntity
        End Get
        Set(value As Boolean)
            mbol_IsEntity = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsEntity"))
        End Set
    End Property


End Class

''' <summary>
''' WC_AffPro pairs an AffCode with a ProfileID under its own AffProID. It repeats WC_Affiliation's
''' fields with the same names, defaults and notification strings, but nothing in the class keeps
''' those copies in step with any WC_Affiliation instance.
''' </summary>
Public Class WC_AffPro
    Inherits WC_DataStructureBase

    Dim mint_AffProID As Integer = 0
    <WC_DataStructure(True)>
    Public Property AffProID As Integer
        Get
            Return mint_AffProID
        End Get
        Set(value As Integer)
            mint_AffProID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffProID"))
        End Set
    End Property

    ''' <summary>
    ''' AffCode is a plain string, and no link to a WC_Affiliation's AffCode is enforced here, so
    ''' matching the two is up to the code that fills the object.
    ''' </summary>
    Dim mstr_AffCode As String = ""
    <WC_DataStructure(True)>
    Public Property AffCode As String
        Get
            Return mstr_AffCode
        End Get
        Set(value As String)
            mstr_AffCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCode"))
        End Set
    End Property

    Dim mint_ProfileID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    Dim mint_AffID As Integer = 0
    ''' <summary>
    ''' From here on the properties have no access modifier, which in a Visual Basic class makes
    ''' them Public. They also lack the WC_DataStructure attribute that the first three properties
    ''' carry.
    ''' </summary>
    Property AffID As Integer
        Get
            Return mint_AffID
        End Get
        Set(value As Integer)
            mint_AffID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffID"))
        End Set
    End Property

    Dim mstr_Descr As String = ""
    Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    Dim mbol_PublicDisplay As Boolean = False
    Property PublicDisplay As Boolean
        Get
            Return mbol_PublicDisplay
        End Get
        Set(value As Boolean)
            mbol_PublicDisplay = value
            OnPropertyChanged(New PropertyChangedEventArgs("PublicDisplay"))
        End Set
    End Property

    Dim mstr_Icon As String = ""
    Property Icon As String
        Get
            Return mstr_Icon
        End Get
        Set(value As String)
            mstr_Icon = value
            OnPropertyChanged(New PropertyChangedEventArgs("Icon"))
        End Set
    End Property

    ''' <summary>
    ''' Declared As Int32 while the other keys in this class use Integer. In Visual Basic these are
    ''' the same type, so values pass between them without conversion.
    ''' </summary>
    Dim mint_AffCodeTypeID As Int32 = 0
    Property AffCodeTypeID As Int32
        Get
            Return mint_AffCodeTypeID
        End Get
        Set(value As Int32)
            mint_AffCodeTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCodeTypeID"))
        End Set
    End Property

    Dim mstr_IconText As String = ""
    Property IconText As String
        Get
            Return mstr_IconText
        End Get
        Set(value As String)
            mstr_IconText = value
            OnPropertyChanged(New PropertyChangedEventArgs("IconText"))
        End Set
    End Property

    Dim mstr_IconURL As String = ""
    Property IconURL As String
        Get
            Return mstr_IconURL
        End Get
        Set(value As String)
            mstr_IconURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("IconURL"))
        End Set
    End Property

    Dim mbol_ListIsAvailableOnWebsite As Boolean = False
    Property ListIsAvailableOnWebsite As Boolean
        Get
            Return mbol_ListIsAvailableOnWebsite
        End Get
        Set(value As Boolean)
            mbol_ListIsAvailableOnWebsite = value
            OnPropertyChanged(New PropertyChangedEventArgs("ListIsAvailableOnWebsite"))
        End Set
    End Property

    Dim mbol_IsAffinity As Boolean = False
    Property IsAffinity As Boolean
        Get
            Return mbol_IsAffinity
        End Get
        Set(value As Boolean)
            mbol_IsAffinity = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsAffinity"))
        End Set
    End Property

    Dim mbol_IsEntity As Boolean = False
    Property IsEntity As Boolean
        Get
            Return mbol_IsEntity
        End Get
        Set(value As Boolean)
            mbol_IsEntity = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsEntity"))
        End Set
    End Property

End Class
