''' <summary>
''' Data holders for website content types, menu entries, a lighter nested menu model and canonical
''' links, all inheriting from WC_DataStructureBase. WC_WebContentType groups WC_WebContent items
''' under one type. WC_WebMenu describes one entry with scalar fields, and its link to other entries
''' exists only as the integer MenuID and ParentMenuID. WC_WebMenu_Optimized nests its children
''' directly in a SubMenu list instead. WC_WebContentType and WC_WebMenu raise OnPropertyChanged
''' from their attributed setters. WC_WebMenu_Optimized, WC_CanonicalLink and WebContentItems raise
''' no change notification at all.
''' </summary>
Public Class WC_WebContentType
	Inherits WC_DataStructureBase
	Public Sub New()

	End Sub
	''' <summary>
	''' ContentTypeID defaults to 0, and nothing here validates it.
	''' </summary>
	Private mint_ContentTypeID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Public Property ContentTypeID() As Integer
		Get
			Return mint_ContentTypeID
		End Get
		Set(ByVal value As Integer)
			mint_ContentTypeID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentTypeID"))
		End Set
	End Property

	Private mstr_ContentType As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property ContentType() As String
		Get
			Return mstr_ContentType
		End Get
		Set(ByVal value As String)
			mstr_ContentType = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContentType"))
		End Set
	End Property

	Private mstr_Descr As String = ""
	<WC_DataStructureAttribute(True)>
	Public Property Descr() As String
		Get
			Return mstr_Descr
		End Get
		Set(ByVal value As String)
			mstr_Descr = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
		End Set
	End Property


	''' <summary>
	''' The list is created at construction, so items can be added without assigning it first. It
	''' lacks WC_DataStructureAttribute and raises no notification, unlike the other properties. Its
	''' setter replaces the list reference, so two objects that share one list see each other's
	''' additions.
	''' </summary>
	Private mslt_WebContentItems As New List(Of WC_WebContent)
	Public Property WebContentItems() As List(Of WC_WebContent)
		Get
			Return mslt_WebContentItems
		End Get
		Set(ByVal value As List(Of WC_WebContent))
			mslt_WebContentItems = value
		End Set
	End Property

End Class
''' <summary>
''' One menu entry that stores navigation, image, layout and ownership fields. It holds no child
''' collection and performs no behaviour of its own.
''' </summary>
Public Class WC_WebMenu
	Inherits WC_DataStructureBase
	Public Sub New()

	End Sub
	Private mint_MenuID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property MenuID() As Integer
		Get
			Return mint_MenuID
		End Get
		Set(ByVal Value As Integer)
			mint_MenuID = Value
			' This class calls the string overload of OnPropertyChanged, passing the property
			' name. The structured-content classes build PropertyChangedEventArgs themselves
			' instead.
			OnPropertyChanged("MenuID")
		End Set
	End Property

	''' <summary>
	''' ParentMenuID defaults to 0. Nothing here checks that it matches an existing MenuID or that a
	''' chain of parents ends, so any tree built from these values depends on the calling code.
	''' </summary>
	Private mint_ParentMenuID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property ParentMenuID() As Integer
		Get
			Return mint_ParentMenuID
		End Get
		Set(ByVal Value As Integer)
			mint_ParentMenuID = Value
			OnPropertyChanged("ParentMenuID")
		End Set
	End Property

	Private mstr_MenuText As String = ""
	<WC_DataStructureAttribute(True)>
	Property MenuText() As String
		Get
			Return mstr_MenuText
		End Get
		Set(ByVal Value As String)
			mstr_MenuText = Value
			OnPropertyChanged("MenuText")
		End Set
	End Property

	Private mstr_ImageURL As String = ""
	<WC_DataStructureAttribute(True)>
	Property ImageURL() As String
		Get
			Return mstr_ImageURL
		End Get
		Set(ByVal Value As String)
			mstr_ImageURL = Value
			OnPropertyChanged("ImageURL")
		End Set
	End Property

	Private mstr_NavigateURL As String = ""
	<WC_DataStructureAttribute(True)>
	Property NavigateURL() As String
		Get
			Return mstr_NavigateURL
		End Get
		Set(ByVal Value As String)
			mstr_NavigateURL = Value
			OnPropertyChanged("NavigateURL")
		End Set
	End Property

	Private mstr_PopOutImageURL As String = ""
	<WC_DataStructureAttribute(True)>
	Property PopOutImageURL() As String
		Get
			Return mstr_PopOutImageURL
		End Get
		Set(ByVal Value As String)
			mstr_PopOutImageURL = Value
			OnPropertyChanged("PopOutImageURL")
		End Set
	End Property

	''' <summary>
	''' The property name and the string passed to OnPropertyChanged share the spelling
	''' SeperatorImageURL. Renaming one without the other would make notifications report a name
	''' that no longer matches the property.
	''' </summary>
	Private mstr_SeperatorImageURL As String = ""
	<WC_DataStructureAttribute(True)>
	Property SeperatorImageURL() As String
		Get
			Return mstr_SeperatorImageURL
		End Get
		Set(ByVal Value As String)
			mstr_SeperatorImageURL = Value
			OnPropertyChanged("SeperatorImageURL")
		End Set
	End Property

	Private mbol_Hide As Boolean = False
	<WC_DataStructureAttribute(True)>
	Property Hide() As Boolean
		Get
			Return mbol_Hide
		End Get
		Set(ByVal Value As Boolean)
			mbol_Hide = Value
			OnPropertyChanged("Hide")
		End Set
	End Property

	''' <summary>
	''' This integer is only stored and defaults to 0. The class creates no submenus itself, so any
	''' generation from a content type happens in code that reads this value.
	''' </summary>
	Private mint_AutoCreateSubMenusFromContentTypeID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property AutoCreateSubMenusFromContentTypeID() As Integer
		Get
			Return mint_AutoCreateSubMenusFromContentTypeID
		End Get
		Set(ByVal Value As Integer)
			mint_AutoCreateSubMenusFromContentTypeID = Value
			OnPropertyChanged("AutoCreateSubMenusFromContentTypeID")
		End Set
	End Property

	''' <summary>
	''' SortIndex is only stored. Nothing here sorts entries, so how ties or the default value of 0
	''' are ordered depends on the consuming code.
	''' </summary>
	Private mint_SortIndex As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property SortIndex() As Integer
		Get
			Return mint_SortIndex
		End Get
		Set(ByVal Value As Integer)
			mint_SortIndex = Value
			OnPropertyChanged("SortIndex")
		End Set
	End Property

	Private mstr_NavigateURLTarget As String = ""
	<WC_DataStructureAttribute(True)>
	Property NavigateURLTarget() As String
		Get
			Return mstr_NavigateURLTarget
		End Get
		Set(ByVal Value As String)
			mstr_NavigateURLTarget = Value
			OnPropertyChanged("NavigateURLTarget")
		End Set
	End Property

	''' <summary>
	''' ActualURL is kept apart from NavigateURL, and neither property derives from the other, so
	''' each must be assigned on its own.
	''' </summary>
	Private mstr_ActualURL As String = ""
	<WC_DataStructureAttribute(True)>
	Property ActualURL() As String
		Get
			Return mstr_ActualURL
		End Get
		Set(ByVal Value As String)
			mstr_ActualURL = Value
			OnPropertyChanged("ActualURL")
		End Set
	End Property


	Private mstr_Domain As String = ""
	<WC_DataStructureAttribute(True)>
	Property Domain() As String
		Get
			Return mstr_Domain
		End Get
		Set(ByVal Value As String)
			mstr_Domain = Value
			OnPropertyChanged("Domain")
		End Set
	End Property

	''' <summary>
	''' ExternalLink and AdvancedCMS both default to False and are plain stored flags with no effect
	''' inside this class.
	''' </summary>
	Private mbol_ExternalLink As Boolean = False
	<WC_DataStructureAttribute(True)>
	Property ExternalLink() As Boolean
		Get
			Return mbol_ExternalLink
		End Get
		Set(ByVal Value As Boolean)
			mbol_ExternalLink = Value
			OnPropertyChanged("ExternalLink")
		End Set
	End Property

	Private mbol_AdvancedCMS As Boolean = False
	<WC_DataStructureAttribute(True)>
	Property AdvancedCMS() As Boolean
		Get
			Return mbol_AdvancedCMS
		End Get
		Set(ByVal Value As Boolean)
			mbol_AdvancedCMS = Value
			OnPropertyChanged("AdvancedCMS")
		End Set
	End Property

	Private mstr_VirtualPath As String = ""
	<WC_DataStructureAttribute(True)>
	Property VirtualPath() As String
		Get
			Return mstr_VirtualPath
		End Get
		Set(ByVal Value As String)
			mstr_VirtualPath = Value
			OnPropertyChanged("VirtualPath")
		End Set
	End Property

	''' <summary>
	''' EntityID, PageID and ContentID default to 0 and are independent integers. Setting one never
	''' updates the others.
	''' </summary>
	Private mint_EntityID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property EntityID() As Integer
		Get
			Return mint_EntityID
		End Get
		Set(ByVal Value As Integer)
			mint_EntityID = Value
			OnPropertyChanged("EntityID")
		End Set
	End Property

	Private mint_PageID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property PageID() As Integer
		Get
			Return mint_PageID
		End Get
		Set(ByVal Value As Integer)
			mint_PageID = Value
			OnPropertyChanged("PageID")
		End Set
	End Property

	''' <summary>
	''' The three master page names all default to empty strings, and nothing here chooses among
	''' them or checks that a name exists.
	''' </summary>
	Private mstr_MasterPageThemeName As String = ""
	<WC_DataStructureAttribute(True)>
	Property MasterPageThemeName() As String
		Get
			Return mstr_MasterPageThemeName
		End Get
		Set(ByVal Value As String)
			mstr_MasterPageThemeName = Value
			OnPropertyChanged("MasterPageThemeName")
		End Set
	End Property

	Private mstr_MasterPageLayoutName As String = ""
	<WC_DataStructureAttribute(True)>
	Property MasterPageLayoutName() As String
		Get
			Return mstr_MasterPageLayoutName
		End Get
		Set(ByVal Value As String)
			mstr_MasterPageLayoutName = Value
			OnPropertyChanged("MasterPageLayoutName")
		End Set
	End Property

	Private mstr_MasterPageCustomName As String = ""
	<WC_DataStructureAttribute(True)>
	Property MasterPageCustomName() As String
		Get
			Return mstr_MasterPageCustomName
		End Get
		Set(ByVal Value As String)
			mstr_MasterPageCustomName = Value
			OnPropertyChanged("MasterPageCustomName")
		End Set
	End Property

	Private mint_ContentID As Integer = 0
	<WC_DataStructureAttribute(True)>
	Property ContentID() As Integer
		Get
			Return mint_ContentID
		End Get
		Set(ByVal Value As Integer)
			mint_ContentID = Value
			OnPropertyChanged("ContentID")
		End Set
	End Property
End Class
''' <summary>
''' A lighter menu node whose defaults already form a clickable link: Text "link", URL "#", Target
''' "_self" and an empty Image. Its setters assign without raising OnPropertyChanged.
''' </summary>
Public Class WC_WebMenu_Optimized
	Inherits WC_DataStructureBase
	Public Sub New()

	End Sub
	Private mstr_Text As String = "link"
	<WC_DataStructureAttribute(True)>
	Property Text() As String
		Get
			Return mstr_Text
		End Get
		Set(ByVal Value As String)
			mstr_Text = Value
		End Set
	End Property
	Private mstr_Image As String = ""
	<WC_DataStructureAttribute(True)>
	Property Image() As String
		Get
			Return mstr_Image
		End Get
		Set(ByVal Value As String)
			mstr_Image = Value
		End Set
	End Property
	Private mstr_URL As String = "#"
	<WC_DataStructureAttribute(True)>
	Property URL() As String
		Get
			Return mstr_URL
		End Get
		Set(ByVal Value As String)
			mstr_URL = Value
		End Set
	End Property
	Private mstr_Target As String = "_self"
	<WC_DataStructureAttribute(True)>
	Property Target() As String
		Get
			Return mstr_Target
		End Get
		Set(ByVal Value As String)
			mstr_Target = Value
		End Set
	End Property
	''' <summary>
	''' SubMenu starts as an empty list, so a leaf has zero children rather than Nothing and
	''' recursive rendering can iterate it without a null check. That holds only while no caller
	''' assigns Nothing. Nesting has no depth limit, and a node added to its own SubMenu makes any
	''' recursive walk run without end.
	''' </summary>
	Private mobj_SubMenu As New List(Of WC_WebMenu_Optimized)
	<WC_DataStructureAttribute(True)>
	Property SubMenu() As List(Of WC_WebMenu_Optimized)
		Get
			Return mobj_SubMenu
		End Get
		Set(ByVal Value As List(Of WC_WebMenu_Optimized))
			mobj_SubMenu = Value
		End Set
	End Property
End Class
''' <summary>
''' Holds a link and its description, both starting as empty strings. It uses the implicit
''' parameterless constructor, carries no WC_DataStructureAttribute and raises no change
''' notification.
''' </summary>
Public Class WC_CanonicalLink
	Inherits WC_DataStructureBase
	Private mstr_Link As String = ""
	Property Link() As String
		Get
			Return mstr_Link
		End Get
		Set(ByVal value As String)
			mstr_Link = value
		End Set
	End Property
	Private mstr_Description As String = ""
	Property Description() As String
		Get
			Return mstr_Description
		End Get
		Set(ByVal value As String)
			mstr_Description = value
		End Set
	End Property

End Class
