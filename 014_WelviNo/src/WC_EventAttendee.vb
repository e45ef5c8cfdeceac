' Holds one event attendee's record: keys linking it to a sign-up, profile, event and attendee
' header, plus name, contact, address, custom, note and audit values. Every settable property
' stores its value in a backing field and then raises a change notification by name through the
' base class. The setters for Prefix, FName and LName also announce PublicDisplayName, because
' that read-only property is computed from those three fields. The related Event and EventSignUp
' objects and the list of custom registration field responses are created with the instance, so
' their getters return an object until a caller assigns something else.
Imports System.ComponentModel

Public Class WC_EventAttendee
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' The integer keys start at 0, and nothing in this class assigns or checks them; they change
    ''' only through their setters.
    ''' </summary>
    Private mint_AttendeeID As Integer = 0
    Private mint_EventSignUpID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_EventID As Integer = 0
    ''' <summary>
    ''' Strings start as "" rather than Nothing, so PublicDisplayName can call Trim on Prefix, FName
    ''' and LName without a null check. If a caller assigns Nothing to one of those three, Trim
    ''' raises NullReferenceException.
    ''' </summary>
    Private mstr_OrgName As String = ""
    Private mstr_Prefix As String = ""
    Private mstr_FName As String = ""
    Private mstr_MI As String = ""
    Private mstr_LName As String = ""
    Private mstr_Suffix As String = ""
    Private mstr_Title As String = ""
    Private mstr_Email As String = ""
    Private mstr_Phone As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_ZipExt As String = ""
    ''' <summary>
    ''' Attended starts as False and changes only through its setter.
    ''' </summary>
    Private mbol_Attended As Boolean = False
    Private mstr_Custom1 As String = ""
    Private mstr_Custom2 As String = ""
    Private mstr_Custom3 As String = ""
    Private mstr_Custom4 As String = ""
    Private mstr_Custom5 As String = ""
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' Both audit dates default to 1/1/1900. WC_EventAttendeeHeader defaults the same fields to the
    ''' current day instead.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""
    Private mint_SurveyResponseID As Integer = 0
    Private mstr_NameForBadge As String = ""
    ''' <summary>
    ''' Has the same name and type as the key of WC_EventAttendeeHeader, whose EventAttendees list
    ''' holds objects of this class. Nothing here keeps the two values in step.
    ''' </summary>
    Private mint_AttendeeHeaderId As Integer = 0

    ''' <summary>
    ''' Both related objects are constructed eagerly, so Event and EventSignUp never return Nothing
    ''' unless a setter assigns it.
    ''' </summary>
    Private mobj_Event As New WC_Event
    Private mobj_EventSignUp As New WC_EventSignUp

    ''' <summary>
    ''' Starts as an empty list, so HasCustomRegFieldResponses returns False for a new instance.
    ''' </summary>
    Private mlst_CustomRegFieldResponses As New List(Of WC_EventCustomRegFieldResponse)

#Region "Properties"

    ''' <summary>
    ''' Every scalar property in this region carries WC_DataStructure(True). The object, list and
    ''' computed properties further down do not.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property AttendeeID() As Integer
        Get
            Return mint_AttendeeID
        End Get
        Set(ByVal value As Integer)
            mint_AttendeeID = value
            ' The notification is raised on every assignment, even when the new value equals the
            ' old one.
            OnPropertyChanged(New PropertyChangedEventArgs("AttendeeID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal value As Integer)
            mint_EventSignUpID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventSignUpID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal value As Integer)
            mint_EventID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal value As String)
            mstr_OrgName = value
            OnPropertyChanged(New PropertyChangedEventArgs("OrgName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(ByVal value As String)
            mstr_Prefix = value
            OnPropertyChanged(New PropertyChangedEventArgs("Prefix"))
            ' Prefix is the fallback first part of PublicDisplayName, so listeners bound to the
            ' display name are told to refresh as well.
            OnPropertyChanged(New PropertyChangedEventArgs("PublicDisplayName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property FName() As String
        Get
            Return mstr_FName
        End Get
        Set(ByVal value As String)
            mstr_FName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FName"))
            ' FName is the preferred first part of PublicDisplayName, so the display name is
            ' re-announced.
            OnPropertyChanged(New PropertyChangedEventArgs("PublicDisplayName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property MI() As String
        Get
            Return mstr_MI
        End Get
        Set(ByVal value As String)
            mstr_MI = value
            ' MI is not used by PublicDisplayName, so only its own name is announced.
            OnPropertyChanged(New PropertyChangedEventArgs("MI"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property LName() As String
        Get
            Return mstr_LName
        End Get
        Set(ByVal value As String)
            mstr_LName = value
            OnPropertyChanged(New PropertyChangedEventArgs("LName"))
            ' LName is required by both branches of PublicDisplayName. Clearing it makes the
            ' display name "".
            OnPropertyChanged(New PropertyChangedEventArgs("PublicDisplayName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(ByVal value As String)
            mstr_Suffix = value
            OnPropertyChanged(New PropertyChangedEventArgs("Suffix"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
            OnPropertyChanged(New PropertyChangedEventArgs("Title"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = value
            OnPropertyChanged(New PropertyChangedEventArgs("Email"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal value As String)
            mstr_Phone = value
            OnPropertyChanged(New PropertyChangedEventArgs("Phone"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal value As String)
            mstr_Address1 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal value As String)
            mstr_Address2 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = value
            OnPropertyChanged(New PropertyChangedEventArgs("City"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = value
            OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            mstr_Zip = value
            OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal value As String)
            mstr_ZipExt = value
            OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Attended() As Boolean
        Get
            Return mbol_Attended
        End Get
        Set(ByVal value As Boolean)
            mbol_Attended = value
            OnPropertyChanged(New PropertyChangedEventArgs("Attended"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Custom1() As String
        Get
            Return mstr_Custom1
        End Get
        Set(ByVal value As String)
            mstr_Custom1 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Custom1"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Custom2() As String
        Get
            Return mstr_Custom2
        End Get
        Set(ByVal value As String)
            mstr_Custom2 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Custom2"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Custom3() As String
        Get
            Return mstr_Custom3
        End Get
        Set(ByVal value As String)
            mstr_Custom3 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Custom3"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Custom4() As String
        Get
            Return mstr_Custom4
        End Get
        Set(ByVal value As String)
            mstr_Custom4 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Custom4"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Custom5() As String
        Get
            Return mstr_Custom5
        End Get
        Set(ByVal value As String)
            mstr_Custom5 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Custom5"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged(New PropertyChangedEventArgs("Notes"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            ' DateCreated, DateChanged and ChangedBy are plain values. No setter in this class
            ' stamps them when other fields change.
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SurveyResponseID() As Integer
        Get
            Return mint_SurveyResponseID
        End Get
        Set(ByVal value As Integer)
            mint_SurveyResponseID = value
            OnPropertyChanged(New PropertyChangedEventArgs("SurveyResponseID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property NameForBadge() As String
        Get
            Return mstr_NameForBadge
        End Get
        Set(ByVal value As String)
            mstr_NameForBadge = value
            ' NameForBadge is stored on its own. PublicDisplayName neither reads nor updates it.
            OnPropertyChanged(New PropertyChangedEventArgs("NameForBadge"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AttendeeHeaderId As Integer
        Get
            Return mint_AttendeeHeaderId
        End Get
        Set(ByVal Value As Integer)
            mint_AttendeeHeaderId = Value
            ' The announced name matches the property's exact casing, "AttendeeHeaderId".
            OnPropertyChanged(New PropertyChangedEventArgs("AttendeeHeaderId"))
        End Set
    End Property


    ''' <summary>
    ''' The brackets are needed because Event is a Visual Basic keyword. The notification below uses
    ''' the plain name "Event".
    ''' </summary>
    Public Property [Event]() As WC_Event
        Get
            Return mobj_Event
        End Get
        Set(ByVal value As WC_Event)
            mobj_Event = value
            OnPropertyChanged(New PropertyChangedEventArgs("Event"))
        End Set
    End Property
    Public Property EventSignUp() As WC_EventSignUp
        Get
            Return mobj_EventSignUp
        End Get
        Set(ByVal value As WC_EventSignUp)
            mobj_EventSignUp = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventSignUp"))
        End Set
    End Property

    ''' <summary>
    ''' Builds a two-part name from trimmed fields. FName " First " and LName "Last" give "First
    ''' Last". FName "" with Prefix "Dr." and LName "Last" give "Dr. Last". A blank LName gives ""
    ''' whatever the other fields hold. MI and Suffix are ignored.
    ''' </summary>
    Public ReadOnly Property PublicDisplayName As String
        Get
            ' Uses And rather than AndAlso, so both Trim calls run even when the first test fails.
            ' A field holding only spaces counts as blank.
            If FName.Trim <> "" And LName.Trim <> "" Then
                Return FName.Trim & " " & LName.Trim
            ElseIf Prefix.Trim <> "" And LName.Trim <> "" Then
                Return Prefix.Trim & " " & LName.Trim
            End If
            ' Returns "" rather than Nothing when no usable name exists.
            Return ""
        End Get
    End Property

    Public Property CustomRegFieldResponses As List(Of WC_EventCustomRegFieldResponse)
        Get
            Return mlst_CustomRegFieldResponses
        End Get
        Set(value As List(Of WC_EventCustomRegFieldResponse))
            mlst_CustomRegFieldResponses = value
            ' Uses the string overload of OnPropertyChanged. HasCustomRegFieldResponses and
            ' HasNoCustomRegFieldResponses are not announced, even though they depend on this
            ' list. Adding to or removing from the existing list raises no notification at all.
            OnPropertyChanged("CustomRegFieldResponses")
        End Set
    End Property

    ''' <summary>
    ''' Returns True only for a non-Nothing list with at least one item. A list of Nothing and an
    ''' empty list both give False.
    ''' </summary>
    Public ReadOnly Property HasCustomRegFieldResponses As Boolean
        Get
            If Not CustomRegFieldResponses Is Nothing Then
                If CustomRegFieldResponses.Count > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The plain negation of HasCustomRegFieldResponses, so it is True both for Nothing and for an
    ''' empty list.
    ''' </summary>
    Public ReadOnly Property HasNoCustomRegFieldResponses As Boolean
        Get
            Return Not HasCustomRegFieldResponses
        End Get
    End Property


#End Region

End Class
