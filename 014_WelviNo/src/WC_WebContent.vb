' Models one web content item: titles and text, the HTML body, file and format details, approval
' and expiry data, access restriction flags, page metadata, report and SQL export settings, and
' audit dates. Each property writes its private field and then raises the inherited
' OnPropertyChanged with its own name. Most properties carry the WC_DataStructure attribute; the
' last three, ContentType, URL and HTMLImageTag, do not, though they still notify. No setter
' validates input or keeps related properties consistent.
Imports System.ComponentModel


Public Class WC_WebContent
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Format is a nested enum with fixed values All = 0 and HTML = 1; ContentFormat below is a
    ''' String, so nothing in this class converts between the two.
    ''' </summary>
    Public Enum Format
        All = 0
        HTML = 1
    End Enum

    ''' <summary>
    ''' Fields start at 0, False, an empty string or one fixed date literal, so a new instance never
    ''' returns Nothing for its strings and never holds the Date default, until a caller assigns
    ''' such values.
    ''' </summary>
    Private mint_ContentID As Integer = 0
    Private mstr_ContentTitle As String = ""
    Private mstr_ContentDescr As String = ""
    Private mstr_ContentFormat As String = ""
    Private mstr_FileType As String = ""
    Private mint_ContentTypeID As Integer = 0
    Private mstr_ContentFile As String = ""
    Private mstr_HTML As String = ""
    Private mstr_ReferralType As String = ""
    Private mint_ProfileID As Integer = 0
    Private mbol_Expires As Boolean = False
    Private mdte_DateExpires As Date = #1/1/1900#
    Private mbol_Approved As Boolean = False
    Private mint_ApprovedBy As Integer = 0
    Private mdte_ApprovedDate As Date = #1/1/1900#
    Private mbol_RestrictForMembersOnly As Boolean = False
    Private mbol_RestrictForAffiliations As Boolean = False
    Private mstr_MenuText As String = ""
    Private mstr_MetaKeywords As String = ""
    Private mstr_MetaDescription As String = ""
    Private mstr_PageTitle As String = ""
    Private mdte_ContentDate As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_RestrictedMessage As String = ""
    Private mbol_ShowRestrictedAsTeaser As Boolean = False
    Private mbol_ReportDirectExport As Boolean = False
    Private mstr_ReportDirectExportType As String = ""
    Private mstr_NotifyEmail As String = ""
    Private mbol_Internal As Boolean = False
    Private mdte_StartDate As Date = #1/1/1900#
    Private mstr_SQL As String = ""
    Private mstr_SQLDirectExportType As String = ""
    Private mint_RoleID As Integer = 0


    <WC_DataStructure(True)>
    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(value As Integer)
            mint_ContentID = value
            ' ContentID is announced with exactly its property name; listeners receive only this
            ' text, so renaming the property without changing the literal leaves them watching a
            ' name that no longer exists.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentTitle() As String
        Get
            Return mstr_ContentTitle
        End Get
        Set(value As String)
            ' ContentTitle and ContentDescr notify separately, so a listener sees two events when
            ' a caller sets both.
            mstr_ContentTitle = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentTitle"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentDescr() As String
        Get
            Return mstr_ContentDescr
        End Get
        Set(value As String)
            mstr_ContentDescr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentDescr"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentFormat() As String
        Get
            Return mstr_ContentFormat
        End Get
        Set(value As String)
            ' ContentFormat is free text; it is not checked against the Format enum values or
            ' against FileType.
            mstr_ContentFormat = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentFormat"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FileType() As String
        Get
            Return mstr_FileType
        End Get
        Set(value As String)
            mstr_FileType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("FileType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentTypeID() As Integer
        Get
            Return mint_ContentTypeID
        End Get
        Set(value As Integer)
            ' ContentTypeID is an integer separate from the ContentType string declared near the
            ' end; setting one does not update the other.
            mint_ContentTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentFile() As String
        Get
            Return mstr_ContentFile
        End Get
        Set(value As String)
            ' ContentFile and FileType are stored separately; neither is derived from the other or
            ' checked against a file on disk.
            mstr_ContentFile = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentFile"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property HTML() As String
        Get
            Return mstr_HTML
        End Get
        Set(value As String)
            ' The HTML body is stored exactly as given, with no encoding, trimming or validation
            ' in this setter.
            mstr_HTML = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTML"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReferralType() As String
        Get
            Return mstr_ReferralType
        End Get
        Set(value As String)
            mstr_ReferralType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReferralType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            ' ProfileID is an integer key; 0 is its default and nothing here rejects 0 or negative
            ' numbers.
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Expires() As Boolean
        Get
            Return mbol_Expires
        End Get
        Set(value As Boolean)
            ' Expires and DateExpires are independent: setting Expires to False leaves DateExpires
            ' unchanged, and setting a date does not switch Expires on, so readers must check
            ' both.
            mbol_Expires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Expires"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateExpires() As Date
        Get
            Return mdte_DateExpires
        End Get
        Set(value As Date)
            mdte_DateExpires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateExpires"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Approved() As Boolean
        Get
            Return mbol_Approved
        End Get
        Set(value As Boolean)
            ' Approved, ApprovedBy and ApprovedDate are set separately; marking an item approved
            ' does not fill in who approved it or when, so a caller wanting all three must assign
            ' each.
            mbol_Approved = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Approved"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ApprovedBy() As Integer
        Get
            Return mint_ApprovedBy
        End Get
        Set(value As Integer)
            ' ApprovedBy is an Integer while ChangedBy below is a String, so the two cannot be
            ' compared directly without conversion.
            mint_ApprovedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApprovedBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ApprovedDate() As Date
        Get
            Return mdte_ApprovedDate
        End Get
        Set(value As Date)
            mdte_ApprovedDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApprovedDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RestrictForMembersOnly() As Boolean
        Get
            Return mbol_RestrictForMembersOnly
        End Get
        Set(value As Boolean)
            ' RestrictForMembersOnly and RestrictForAffiliations are separate flags; both may be
            ' True at once, and this class does not decide which wins.
            mbol_RestrictForMembersOnly = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RestrictForMembersOnly"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RestrictForAffiliations() As Boolean
        Get
            Return mbol_RestrictForAffiliations
        End Get
        Set(value As Boolean)
            mbol_RestrictForAffiliations = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RestrictForAffiliations"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property MenuText() As String
        Get
            Return mstr_MenuText
        End Get
        Set(value As String)
            ' MenuText, MetaKeywords, MetaDescription and PageTitle are stored as separate strings
            ' with no link to ContentTitle; changing the title leaves them as they were.
            mstr_MenuText = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MenuText"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property MetaKeywords() As String
        Get
            Return mstr_MetaKeywords
        End Get
        Set(value As String)
            mstr_MetaKeywords = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MetaKeywords"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property MetaDescription() As String
        Get
            Return mstr_MetaDescription
        End Get
        Set(value As String)
            mstr_MetaDescription = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MetaDescription"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PageTitle() As String
        Get
            Return mstr_PageTitle
        End Get
        Set(value As String)
            mstr_PageTitle = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PageTitle"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentDate() As Date
        Get
            Return mdte_ContentDate
        End Get
        Set(value As Date)
            ' ContentDate is yet another independent date, alongside DateCreated, DateChanged,
            ' StartDate, DateExpires and ApprovedDate; none is set from another.
            mdte_ContentDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            ' DateCreated and DateChanged are plain values; no other setter stamps DateChanged, so
            ' edits through these properties leave the change date as it was unless a caller sets
            ' it.
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RestrictedMessage() As String
        Get
            Return mstr_RestrictedMessage
        End Get
        Set(value As String)
            ' RestrictedMessage and ShowRestrictedAsTeaser are only stored here; how they combine
            ' with the restriction flags is not decided in this class.
            mstr_RestrictedMessage = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RestrictedMessage"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ShowRestrictedAsTeaser() As Boolean
        Get
            Return mbol_ShowRestrictedAsTeaser
        End Get
        Set(value As Boolean)
            mbol_ShowRestrictedAsTeaser = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ShowRestrictedAsTeaser"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReportDirectExport() As Boolean
        Get
            Return mbol_ReportDirectExport
        End Get
        Set(value As Boolean)
            ' ReportDirectExport is a flag and ReportDirectExportType a free string; either can be
            ' set without the other, so a True flag may come with an empty type.
            mbol_ReportDirectExport = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReportDirectExport"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReportDirectExportType() As String
        Get
            Return mstr_ReportDirectExportType
        End Get
        Set(value As String)
            mstr_ReportDirectExportType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReportDirectExportType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property NotifyEmail() As String
        Get
            Return mstr_NotifyEmail
        End Get
        Set(value As String)
            ' NotifyEmail is kept as raw text; no address format is checked on assignment.
            mstr_NotifyEmail = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NotifyEmail"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Internal() As Boolean
        Get
            Return mbol_Internal
        End Get
        Set(value As Boolean)
            ' Internal is a plain flag with no effect on the other restriction properties inside
            ' this class.
            mbol_Internal = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Internal"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartDate() As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            ' StartDate is independent of DateExpires, so nothing keeps the start before the
            ' expiry.
            mdte_StartDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StartDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SQL() As String
        Get
            Return mstr_SQL
        End Get
        Set(value As String)
            ' SQL holds statement text only; this setter neither runs nor inspects it, and
            ' SQLDirectExportType is stored apart from it in the same way as the report export
            ' pair.
            mstr_SQL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SQL"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SQLDirectExportType() As String
        Get
            Return mstr_SQLDirectExportType
        End Get
        Set(value As String)
            ' SQLDirectExportType raises its own notification; a caller changing both SQL fields
            ' sees two events, in the order they assign them.
            mstr_SQLDirectExportType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SQLDirectExportType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RoleID() As Integer
        Get
            Return mint_RoleID
        End Get
        Set(value As Integer)
            ' RoleID defaults to 0 and is not checked against any list of roles.
            mint_RoleID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RoleID"))
        End Set
    End Property

    ''' <summary>
    ''' From here the properties carry no WC_DataStructure attribute, unlike all those above, yet
    ''' still write their field and raise OnPropertyChanged; their fields are declared beside each
    ''' property rather than in the block at the top.
    ''' </summary>
    Private mstr_ContentType As String = ""
    Public Property ContentType() As String
        Get
            Return mstr_ContentType
        End Get
        Set(value As String)
            mstr_ContentType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentType"))
        End Set
    End Property

    Private mstr_URL As String = ""
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
            ' URL is kept as plain text, not parsed or normalised on assignment.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("URL"))
        End Set
    End Property

    Private mstr_HTMLImageTag As String = ""
    Public Property HTMLImageTag() As String
        Get
            Return mstr_HTMLImageTag
        End Get
        Set(value As String)
            ' HTMLImageTag is stored verbatim with no checks and notifies under its own name like
            ' the others.
            mstr_HTMLImageTag = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTMLImageTag"))
        End Set
    End Property
End Class
