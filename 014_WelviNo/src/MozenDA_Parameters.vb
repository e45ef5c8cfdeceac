''' <summary>
''' Plain data holders for a structured content item, the profile of its author and the comments
''' posted on it, each inheriting from WC_DataStructureBase. Every property setter stores the value
''' and then raises OnPropertyChanged, whether or not the value changed. A content item points to
''' its author twice: once through ProfileID and once through the Profile object. It also holds a
''' list of WC_StructuredContentComment objects, and each comment carries its own ProfileID, Profile
''' and nested Comment list, so replies can form a tree. No code here keeps the ID and object
''' references in step, and every collection starts as Nothing.
''' </summary>
Public Class WC_StructuredContent
	Inherits WC_DataStructureBase
	Public Sub New()

	End Sub
	''' <summary>
	''' The members take the default underlying values HTML = 0, Comment = 1 and Listing = 2.
	''' Reordering or inserting members changes these numbers for any code that stores them. No
	''' property in these classes is declared with this type.
	''' </summary>
	Public Enum StructuredContentType
		HTML
		Comment
		Listing
	End Enum
	''' <summary>
	''' ContentID stays 0 until assigned, and nothing here checks that the value is unique or
	''' positive.
	''' </summary>
	Private mint_ContentID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Public Property ContentID() As Integer
		Get
			Return mint_ContentID
		End Get
		Set(ByVal value As Integer)
			mint_ContentID = value
			' The notification fires on every assignment, even when the new value equals the old
			' one, so listeners can receive repeated events for the same value.
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentID"))
		End Set
	End Property
	Private mstr_ContentTitle As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property ContentTitle() As String
		Get
			Return mstr_ContentTitle
		End Get
		Set(ByVal value As String)
			mstr_ContentTitle = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentTitle"))
		End Set
	End Property
	Private mstr_ContentDescr As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property ContentDescr() As String
		Get
			Return mstr_ContentDescr
		End Get
		Set(ByVal value As String)
			mstr_ContentDescr = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentDescr"))
		End Set
	End Property
	Private mstr_HTML As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property HTML() As String
		Get
			Return mstr_HTML
		End Get
		Set(ByVal value As String)
			mstr_HTML = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTML"))
		End Set
	End Property
	Private mstr_ReferralType As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property ReferralType() As String
		Get
			Return mstr_ReferralType
		End Get
		Set(ByVal value As String)
			mstr_ReferralType = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReferralType"))
		End Set
	End Property
	''' <summary>
	''' Restricted starts False, so new items are unrestricted until set. RestrictedMessage is
	''' stored separately, and nothing here ties the two values together.
	''' </summary>
	Private mbol_Restricted As Boolean = False
	<WC_DataStructureAttribute(True)>
	Public Property Restricted() As Boolean
		Get
			Return mbol_Restricted
		End Get
		Set(ByVal value As Boolean)
			mbol_Restricted = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RestrictForMembersOnly"))
		End Set
	End Property
	Private mstr_ChangedBy As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property ChangedBy() As String
		Get
			Return mstr_ChangedBy
		End Get
		Set(ByVal value As String)
			mstr_ChangedBy = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
		End Set
	End Property
	''' <summary>
	''' An item that is never stamped reports the fixed default New DateTime(1900, 1, 1). A new
	''' WC_StructuredContentComment instead takes DateTime.Now when it is constructed.
	''' </summary>
	Private mdte_DateChanged As DateTime = New DateTime(1900, 1, 1)
	<WC_DataStructureAttribute(True)>
	Public Property DateChanged() As DateTime
		Get
			Return mdte_DateChanged
		End Get
		Set(ByVal value As DateTime)
			mdte_DateChanged = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
		End Set
	End Property
	Private mstr_RestrictedMessage As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property RestrictedMessage() As String
		Get
			Return mstr_RestrictedMessage
		End Get
		Set(ByVal value As String)
			mstr_RestrictedMessage = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RestrictedMessage"))
		End Set
	End Property
	''' <summary>
	''' ProfileID and Profile are independent fields, so setting one leaves the other untouched. A
	''' loader must fill both, or a reader must rely only on the one that was filled.
	''' </summary>
	Private mint_ProfileID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(ByVal value As Integer)
			mint_ProfileID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
		End Set
	End Property

	''' <summary>
	''' Profile is Nothing until assigned, so code that reads Profile.DisplayName must test for
	''' Nothing first.
	''' </summary>
	Private mobj_Profile As WC_StructuredContentProfile
	<WC_DataStructureAttribute(True)>
	Public Property Profile() As WC_StructuredContentProfile
		Get
			Return mobj_Profile
		End Get
		Set(ByVal value As WC_StructuredContentProfile)
			mobj_Profile = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Profile"))
		End Set
	End Property
	''' <summary>
	''' No list is created at construction, so Comment.Add on a fresh object throws
	''' NullReferenceException until a list has been assigned.
	''' </summary>
	Private mobj_Comment As List(Of WC_StructuredContentComment)
	<WC_DataStructureAttribute(True)>
	Public Property Comment() As List(Of WC_StructuredContentComment)
		Get
			Return mobj_Comment
		End Get
		Set(ByVal value As List(Of WC_StructuredContentComment))
			mobj_Comment = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Comment"))
		End Set
	End Property
End Class
''' <summary>
''' Author record shared by content items and comments. OrgInd and Member both default to True, so a
''' freshly built profile reports both flags set until a loader overrides them.
''' </summary>
Public Class WC_StructuredContentProfile
	Inherits WC_DataStructureBase
	Public Sub New()

	End Sub

	Private mstr_DisplayName As String = ""
	Private mbol_OrgInd As Boolean = True
	Private mbol_Member As Boolean = True
	Private mint_ProfileID As Integer = 0

	<WC_DataStructureAttribute(True)>
	Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(ByVal value As Integer)
			mint_ProfileID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
		End Set
	End Property
	<WC_DataStructureAttribute(True)>
	Public Property DisplayName() As String
		Get
			Return mstr_DisplayName
		End Get
		Set(ByVal value As String)
			mstr_DisplayName = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DisplayName"))
		End Set
	End Property
	<WC_DataStructureAttribute(True)>
	Public Property OrgInd() As Boolean
		Get
			Return mbol_OrgInd
		End Get
		Set(ByVal value As Boolean)
			mbol_OrgInd = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OrgInd"))
		End Set
	End Property
	<WC_DataStructureAttribute(True)>
	Public Property Member() As Boolean
		Get
			Return mbol_Member
		End Get
		Set(ByVal value As Boolean)
			mbol_Member = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Member"))
		End Set
	End Property

	''' <summary>
	''' SocialMedia starts as Nothing, like the comment lists, and must be assigned before items are
	''' added.
	''' </summary>
	Private mobj_SocialMedia As List(Of WC_SocialMedia_Optimized)
	<WC_DataStructureAttribute(True)>
	Public Property SocialMedia() As List(Of WC_SocialMedia_Optimized)
		Get
			Return mobj_SocialMedia
		End Get
		Set(ByVal value As List(Of WC_SocialMedia_Optimized))
			mobj_SocialMedia = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SocialMedia"))
		End Set
	End Property
End Class
''' <summary>
''' A comment's own Comment list holds further comments, so replies nest to any depth. Code that
''' walks the tree recursively must handle Nothing at every level.
''' </summary>
Public Class WC_StructuredContentComment
	Inherits WC_DataStructureBase
	Public Sub New()

	End Sub

	Private mstr_HTML As String = ""
	''' <summary>
	''' The timestamp comes from the local clock at construction, not UTC. It stays at that moment
	''' unless the DateChanged setter is called, for example by a loader restoring a stored comment.
	''' </summary>
	Private mdte_DateChanged As DateTime = DateTime.Now
	Private mint_ProfileID As Integer = 0

	<WC_DataStructureAttribute(True)>
	Public Property HTML() As String
		Get
			Return mstr_HTML
		End Get
		Set(ByVal value As String)
			mstr_HTML = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTML"))
		End Set
	End Property
	<WC_DataStructureAttribute(True)>
	Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(ByVal value As Integer)
			mint_ProfileID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
		End Set
	End Property
	<WC_DataStructureAttribute(True)>
	Public Property Profile() As WC_StructuredContentProfile
		Get
			Return mobj_Profile
		End Get
		Set(ByVal value As WC_StructuredContentProfile)
			mobj_Profile = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Profile"))
		End Set
	End Property
	''' <summary>
	''' This backing field is declared after the Profile property that reads it. VB resolves class
	''' members regardless of order, so the placement has no effect.
	''' </summary>
	Private mobj_Profile As WC_StructuredContentProfile
	Private mobj_Comment As List(Of WC_StructuredContentComment)
	<WC_DataStructureAttribute(True)>
	Public Property Comment() As List(Of WC_StructuredContentComment)
		Get
			Return mobj_Comment
		End Get
		Set(ByVal value As List(Of WC_StructuredContentComment))
			mobj_Comment = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Comment"))
		End Set
	End Property
End Class
