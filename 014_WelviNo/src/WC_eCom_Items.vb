' Declares plain data classes for carts, cart items and their chosen options, and for catalogue
' categories, items, item-category links, affiliation codes, inventory, options, option types and
' shipping settings. Nearly every property has the same shape: a private backing field, a getter
' that returns it, and a setter that stores the value and then calls the base class's
' OnPropertyChanged with the property name as a string literal. Nearly all properties carry
' WC_DataStructure(True); CustomFieldValues does not. Records refer to one another only through
' integer id fields, except two list properties that nest objects directly. No class here
' validates values or keeps related fields consistent.
#Region "Enumerations"

#End Region 'Enumerations


#Region "Cart"

''' <summary>
''' None of this class's fields has an initializer, so a new cart starts with Id and ProfileId at 0
''' and both dates at DateTime.MinValue. Most classes in the Items region start their dates at 1
''' January 1900 instead, so code that tests for an unset date must know which class it has.
''' </summary>
Public Class WC_eCom_Cart
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Every backing field in this document is read and written only through its property, so the
    ''' setter is the single point where change notifications are raised.
    ''' </summary>
    Dim mint_Id As Integer
    <WC_DataStructure(True)>
    Public Property Id As Integer
        Get
            Return mint_Id
        End Get
        Set(value As Integer)
            mint_Id = value
            ' The field is assigned before OnPropertyChanged runs, so anything reacting to the
            ' notification reads the new value. The name passed is a literal. If the property is
            ' renamed, this string must be edited too, or the notification will carry the old
            ' name.
            OnPropertyChanged("Id")
        End Set
    End Property

    ''' <summary>
    ''' With no initializer this is DateTime.MinValue until set. The setter does not stamp the
    ''' current time, so the caller must fill both dates.
    ''' </summary>
    Dim mdte_DateCreated As DateTime
    <WC_DataStructure(True)>
    Public Property DateCreated As DateTime
        Get
            Return mdte_DateCreated
        End Get
        Set(value As DateTime)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    Dim mdte_DateChanged As DateTime
    <WC_DataStructure(True)>
    Public Property DateChanged As DateTime
        Get
            Return mdte_DateChanged
        End Get
        Set(value As DateTime)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    Dim mint_ProfileId As Integer
    <WC_DataStructure(True)>
    Public Property ProfileId As Integer
        Get
            Return mint_ProfileId
        End Get
        Set(value As Integer)
            mint_ProfileId = value
            OnPropertyChanged("ProfileId")
        End Set
    End Property

End Class ' WC_eCom_Cart

''' <summary>
''' Quantity and Price are stored separately, and no line total is computed here. Any value is
''' accepted, including zero or negative quantities.
''' </summary>
Public Class WC_eCom_CartItem
    Inherits WC_DataStructureBase

    Dim mint_Id As Integer
    <WC_DataStructure(True)>
    Public Property Id As Integer
        Get
            Return mint_Id
        End Get
        Set(value As Integer)
            mint_Id = value
            OnPropertyChanged("Id")
        End Set
    End Property

    Dim mint_eComItemId As Integer
    <WC_DataStructure(True)>
    Public Property eComItemId As Integer
        Get
            Return mint_eComItemId
        End Get
        Set(value As Integer)
            mint_eComItemId = value
            OnPropertyChanged("eComItemId")
        End Set
    End Property

    ''' <summary>
    ''' CartId is a plain integer. Nothing here checks that it matches the Id of an existing
    ''' WC_eCom_Cart, and the default of 0 is kept until the caller assigns it.
    ''' </summary>
    Dim mint_CartId As Integer
    <WC_DataStructure(True)>
    Public Property CartId As Integer
        Get
            Return mint_CartId
        End Get
        Set(value As Integer)
            mint_CartId = value
            OnPropertyChanged("CartId")
        End Set
    End Property

    Dim mint_Quantity As Integer
    <WC_DataStructure(True)>
    Public Property Quantity As Integer
        Get
            Return mint_Quantity
        End Get
        Set(value As Integer)
            mint_Quantity = value
            OnPropertyChanged("Quantity")
        End Set
    End Property

    ''' <summary>
    ''' Price is kept exactly as assigned, as a Double, with no rounding or currency handling in
    ''' this class.
    ''' </summary>
    Dim mdbl_Price As Double
    <WC_DataStructure(True)>
    Public Property Price As Double
        Get
            Return mdbl_Price
        End Get
        Set(value As Double)
            mdbl_Price = value
            OnPropertyChanged("Price")
        End Set
    End Property

End Class ' WC_eCom_CartItem

''' <summary>
''' Stores each option chosen for a cart item as both ids and display titles. Setting OptionId does
''' not update OptionTitle, and setting OptionTypeId does not update OptionTypeTitle, so the caller
''' must set each pair together.
''' </summary>
Public Class WC_eCom_CartItemOption
    Inherits WC_DataStructureBase

    Dim mint_Id As Integer
    <WC_DataStructure(True)>
    Public Property Id As Integer
        Get
            Return mint_Id
        End Get
        Set(value As Integer)
            mint_Id = value
            OnPropertyChanged("Id")
        End Set
    End Property

    Dim mint_CartItemId As Integer
    <WC_DataStructure(True)>
    Public Property CartItemId As Integer
        Get
            Return mint_CartItemId
        End Get
        Set(value As Integer)
            mint_CartItemId = value
            OnPropertyChanged("CartItemId")
        End Set
    End Property

    Dim mint_OptionTypeId As Integer
    <WC_DataStructure(True)>
    Public Property OptionTypeId As Integer
        Get
            Return mint_OptionTypeId
        End Get
        Set(value As Integer)
            mint_OptionTypeId = value
            OnPropertyChanged("OptionTypeId")
        End Set
    End Property

    ''' <summary>
    ''' No initializer, so both title strings in this class are Nothing rather than "" until
    ''' assigned. Code that concatenates or measures them must allow for that.
    ''' </summary>
    Dim mstr_OptionTypeTitle As String
    <WC_DataStructure(True)>
    Public Property OptionTypeTitle As String
        Get
            Return mstr_OptionTypeTitle
        End Get
        Set(value As String)
            mstr_OptionTypeTitle = value
            OnPropertyChanged("OptionTypeTitle")
        End Set
    End Property

    Dim mint_OptionId As Integer
    <WC_DataStructure(True)>
    Public Property OptionId As Integer
        Get
            Return mint_OptionId
        End Get
        Set(value As Integer)
            mint_OptionId = value
            OnPropertyChanged("OptionId")
        End Set
    End Property

    Dim mstr_OptionTitle As String
    <WC_DataStructure(True)>
    Public Property OptionTitle As String
        Get
            Return mstr_OptionTitle
        End Get
        Set(value As String)
            mstr_OptionTitle = value
            OnPropertyChanged("OptionTitle")
        End Set
    End Property

End Class ' WC_eCom_CartItemOption


#End Region 'Cart

#Region "Items"

''' <summary>
''' Category record whose fields all have initializers, so a new instance has 0 ids, empty strings
''' and 1900 dates rather than Nothing or MinValue.
''' </summary>
Public Class WC_eCom_Categories
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_ECOM_CategoryID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ECOM_CategoryID As Integer
        Get
            Return mint_ECOM_CategoryID
        End Get
        Set(value As Integer)
            mint_ECOM_CategoryID = value
            OnPropertyChanged("ECOM_CategoryID")
        End Set
    End Property

    Dim mstr_ECOM_Category As String = ""
    <WC_DataStructure(True)>
    Public Property ECOM_Category As String
        Get
            Return mstr_ECOM_Category
        End Get
        Set(value As String)
            mstr_ECOM_Category = value
            OnPropertyChanged("ECOM_Category")
        End Set
    End Property

    Dim mstr_ECOM_desc As String = ""
    <WC_DataStructure(True)>
    Public Property ECOM_desc As String
        Get
            Return mstr_ECOM_desc
        End Get
        Set(value As String)
            mstr_ECOM_desc = value
            OnPropertyChanged("ECOM_desc")
        End Set
    End Property

    ''' <summary>
    ''' A Visual Basic date literal is always read as month/day/year, whatever the culture, so this
    ''' default is 1 January 1900 on every machine. Every 1900 default in this document is written
    ''' the same way.
    ''' </summary>
    Dim mdte_DateCreated As DateTime = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateCreated As DateTime
        Get
            Return mdte_DateCreated
        End Get
        Set(value As DateTime)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    Dim mdte_DateChanged As DateTime = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateChanged As DateTime
        Get
            Return mdte_DateChanged
        End Get
        Set(value As DateTime)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    ''' <summary>
    ''' ChangedBy is free text. The setters of DateChanged and ChangedBy are independent, so
    ''' updating one does not touch the other.
    ''' </summary>
    Dim mstr_ChangedBy As String = ""
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

    ''' <summary>
    ''' Parent link stored as a plain integer. Nothing here checks that it names an existing
    ''' category, or that following parents never loops back to the same category.
    ''' </summary>
    Dim mint_ECOM_ParentCategoryID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ECOM_ParentCategoryID As Integer
        Get
            Return mint_ECOM_ParentCategoryID
        End Get
        Set(value As Integer)
            mint_ECOM_ParentCategoryID = value
            OnPropertyChanged("ECOM_ParentCategoryID")
        End Set
    End Property

#End Region 'Properties

#Region "Methods ~ New etc."

#End Region 'Methods ~ New etc.

End Class

''' <summary>
''' Links one item id to one affiliation code string, one code per object. Duplicate codes for the
''' same item are not detected here.
''' </summary>
Public Class WC_eCom_ItemAffCodes
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_ID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    Dim mint_ECOM_itemid As Integer = 0
    <WC_DataStructure(True)>
    Public Property ECOM_itemid As Integer
        Get
            Return mint_ECOM_itemid
        End Get
        Set(value As Integer)
            mint_ECOM_itemid = value
            OnPropertyChanged("ECOM_itemid")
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
            OnPropertyChanged("AffCode")
        End Set
    End Property

#End Region 'Properties


End Class

''' <summary>
''' Item-to-category link record. WC_eCom_Items also has its own single CategoryID field, and
''' nothing in these classes keeps the two in step.
''' </summary>
Public Class WC_eCom_ItemCategory
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_ItemCategoryID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemCategoryID As Integer
        Get
            Return mint_ItemCategoryID
        End Get
        Set(value As Integer)
            mint_ItemCategoryID = value
            OnPropertyChanged("ItemCategoryID")
        End Set
    End Property

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    Dim mint_CategoryID As Integer = 0
    <WC_DataStructure(True)>
    Public Property CategoryID As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(value As Integer)
            mint_CategoryID = value
            OnPropertyChanged("CategoryID")
        End Set
    End Property

#End Region 'Properties

End Class ' WC_eCom_ItemCategory

''' <summary>
''' Stock record for an item. Quantity here is a Double, while WC_eCom_CartItem.Quantity is an
''' Integer, so converting between them truncates or rounds per Visual Basic conversion rules.
''' </summary>
Public Class WC_eCom_ItemInventory
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_InventoryID As Integer = 0
    <WC_DataStructure(True)>
    Public Property InventoryID As Integer
        Get
            Return mint_InventoryID
        End Get
        Set(value As Integer)
            mint_InventoryID = value
            OnPropertyChanged("InventoryID")
        End Set
    End Property

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0.0. Negative or fractional values are stored as given, because the setter does no
    ''' range check.
    ''' </summary>
    Dim mdbl_Quantity As Double = 0.0
    <WC_DataStructure(True)>
    Public Property Quantity As Double
        Get
            Return mdbl_Quantity
        End Get
        Set(value As Double)
            mdbl_Quantity = value
            OnPropertyChanged("Quantity")
        End Set
    End Property


#End Region 'Properties

End Class ' WC_eCom_ItemInventory

''' <summary>
''' One selectable option of an option type. The AddTo fields hold amounts to be combined with an
''' item's own price and shipping values, but no code in these classes applies them.
''' </summary>
Public Class WC_eCom_ItemOptions
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_OptionID As Integer = 0
    <WC_DataStructure(True)>
    Public Property OptionID As Integer
        Get
            Return mint_OptionID
        End Get
        Set(value As Integer)
            mint_OptionID = value
            OnPropertyChanged("OptionID")
        End Set
    End Property

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    Dim mint_ItemOptionTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemOptionTypeID As Integer
        Get
            Return mint_ItemOptionTypeID
        End Get
        Set(value As Integer)
            mint_ItemOptionTypeID = value
            OnPropertyChanged("ItemOptionTypeID")
        End Set
    End Property

    Dim mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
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
            OnPropertyChanged("Descr")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0.0, so an option nobody has priced adds nothing. A negative value is accepted
    ''' as is.
    ''' </summary>
    Dim mdbl_AddToPrice As Double = 0.0
    <WC_DataStructure(True)>
    Public Property AddToPrice As Double
        Get
            Return mdbl_AddToPrice
        End Get
        Set(value As Double)
            mdbl_AddToPrice = value
            OnPropertyChanged("AddToPrice")
        End Set
    End Property

    Dim mdbl_AddToShippingUnits As Double = 0.0
    <WC_DataStructure(True)>
    Public Property AddToShippingUnits As Double
        Get
            Return mdbl_AddToShippingUnits
        End Get
        Set(value As Double)
            mdbl_AddToShippingUnits = value
            OnPropertyChanged("AddToShippingUnits")
        End Set
    End Property

    Dim mdbl_AddToShippingPrice As Double = 0.0
    <WC_DataStructure(True)>
    Public Property AddToShippingPrice As Double
        Get
            Return mdbl_AddToShippingPrice
        End Get
        Set(value As Double)
            mdbl_AddToShippingPrice = value
            OnPropertyChanged("AddToShippingPrice")
        End Set
    End Property

    ''' <summary>
    ''' SortOrder is only stored. These classes never sort, so whoever builds the option lists must
    ''' order by it.
    ''' </summary>
    Dim mint_SortOrder As Integer = 0
    <WC_DataStructure(True)>
    Public Property SortOrder As Integer
        Get
            Return mint_SortOrder
        End Get
        Set(value As Integer)
            mint_SortOrder = value
            OnPropertyChanged("SortOrder")
        End Set
    End Property


#End Region 'Properties

End Class ' WC_eCom_ItemOptions

''' <summary>
''' Groups options under a titled type for one item, with the member options held directly in
''' ItemOptions rather than through an id lookup.
''' </summary>
Public Class WC_eCom_ItemOptionTypes
    Inherits WC_DataStructureBase

#Region " P r o p e r t i e s "

    Dim mint_ItemOptionTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemOptionTypeID As Integer
        Get
            Return mint_ItemOptionTypeID
        End Get
        Set(value As Integer)
            mint_ItemOptionTypeID = value
            OnPropertyChanged("ItemOptionTypeID")
        End Set
    End Property

    Dim mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    Dim mint_OptionTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property OptionTypeID As Integer
        Get
            Return mint_OptionTypeID
        End Get
        Set(value As Integer)
            mint_OptionTypeID = value
            OnPropertyChanged("OptionTypeID")
        End Set
    End Property

    Dim mint_SortOrder As Integer = 0
    <WC_DataStructure(True)>
    Public Property SortOrder As Integer
        Get
            Return mint_SortOrder
        End Get
        Set(value As Integer)
            mint_SortOrder = value
            OnPropertyChanged("SortOrder")
        End Set
    End Property

    ''' <summary>
    ''' Stored flag only. Nothing here enforces that a cart item carries an option of a required
    ''' type.
    ''' </summary>
    Dim mbol_Required As Boolean = False
    <WC_DataStructure(True)>
    Public Property Required As Boolean
        Get
            Return mbol_Required
        End Get
        Set(value As Boolean)
            mbol_Required = value
            OnPropertyChanged("Required")
        End Set
    End Property

    ''' <summary>
    ''' The backing field has no New, so ItemOptions is Nothing until a list is assigned. Calling
    ''' Add on it first would fail. The setter raises a notification only when the whole list is
    ''' replaced; adding to or removing from the existing List(Of T) raises none.
    ''' </summary>
    Dim mobj_ItemOptions As List(Of WC_eCom_ItemOptions)
    <WC_DataStructure(True)>
    Public Property ItemOptions As List(Of WC_eCom_ItemOptions)
        Get
            Return mobj_ItemOptions
        End Get
        Set(value As List(Of WC_eCom_ItemOptions))
            mobj_ItemOptions = value
            OnPropertyChanged("ItemOptions")
        End Set
    End Property

#End Region 'Properties

End Class ' WC_eCom_ItemOptionTypes

''' <summary>
''' Main catalogue item record: pricing, images, restrictions, validity dates, download settings and
''' keywords. Every field has an initializer except mstr_ShortDescr, which is filled on first read
''' of ShortDescr, and the custom field list starts as an empty list.
''' </summary>
Public Class WC_eCom_Items

    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    ''' <summary>
    ''' Stored flag only. Filtering out inactive items is left to the code that loads or displays
    ''' them.
    ''' </summary>
    Dim mbol_Inactive As Boolean = False
    <WC_DataStructure(True)>
    Public Property Inactive As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged("Inactive")
        End Set
    End Property

    Dim mint_ItemTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemTypeID As Integer
        Get
            Return mint_ItemTypeID
        End Get
        Set(value As Integer)
            mint_ItemTypeID = value
            OnPropertyChanged("ItemTypeID")
        End Set
    End Property

    ''' <summary>
    ''' Single category id kept beside the many-to-many WC_eCom_ItemCategory links and beside the
    ''' Category name string further down. Setting one does not update the others.
    ''' </summary>
    Dim mint_CategoryID As Integer = 0
    <WC_DataStructure(True)>
    Public Property CategoryID As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(value As Integer)
            mint_CategoryID = value
            OnPropertyChanged("CategoryID")
        End Set
    End Property

    Dim mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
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
            OnPropertyChanged("Descr")
        End Set
    End Property

    Dim mint_SortOrder As Integer = 0
    <WC_DataStructure(True)>
    Public Property SortOrder As Integer
        Get
            Return mint_SortOrder
        End Get
        Set(value As Integer)
            mint_SortOrder = value
            OnPropertyChanged("SortOrder")
        End Set
    End Property

    ''' <summary>
    ''' Base price as a Double. Option surcharges from WC_eCom_ItemOptions.AddToPrice are not added
    ''' to it here.
    ''' </summary>
    Dim mdbl_Price As Double = 0.0
    <WC_DataStructure(True)>
    Public Property Price As Double
        Get
            Return mdbl_Price
        End Get
        Set(value As Double)
            mdbl_Price = value
            OnPropertyChanged("Price")
        End Set
    End Property

    Dim mstr_InfoURL As String = ""
    <WC_DataStructure(True)>
    Public Property InfoURL As String
        Get
            Return mstr_InfoURL
        End Get
        Set(value As String)
            mstr_InfoURL = value
            OnPropertyChanged("InfoURL")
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
            OnPropertyChanged("IconURL")
        End Set
    End Property

    Dim mstr_ImageURL As String = ""
    <WC_DataStructure(True)>
    Public Property ImageURL As String
        Get
            Return mstr_ImageURL
        End Get
        Set(value As String)
            mstr_ImageURL = value
            OnPropertyChanged("ImageURL")
        End Set
    End Property

    Dim mstr_ImageLink As String = ""
    <WC_DataStructure(True)>
    Public Property ImageLink As String
        Get
            Return mstr_ImageLink
        End Get
        Set(value As String)
            mstr_ImageLink = value
            OnPropertyChanged("ImageLink")
        End Set
    End Property

    Dim mstr_SmallImageURL As String = ""
    <WC_DataStructure(True)>
    Public Property SmallImageURL As String
        Get
            Return mstr_SmallImageURL
        End Get
        Set(value As String)
            mstr_SmallImageURL = value
            OnPropertyChanged("SmallImageURL")
        End Set
    End Property

    Dim mstr_SmallImageLink As String = ""
    <WC_DataStructure(True)>
    Public Property SmallImageLink As String
        Get
            Return mstr_SmallImageLink
        End Get
        Set(value As String)
            mstr_SmallImageLink = value
            OnPropertyChanged("SmallImageLink")
        End Set
    End Property

    ''' <summary>
    ''' SalesTax is only a flag. ItemNum_SalesTax below is a separate integer with its own setter,
    ''' and neither is derived from the other.
    ''' </summary>
    Dim mbol_SalesTax As Boolean = False
    <WC_DataStructure(True)>
    Public Property SalesTax As Boolean
        Get
            Return mbol_SalesTax
        End Get
        Set(value As Boolean)
            mbol_SalesTax = value
            OnPropertyChanged("SalesTax")
        End Set
    End Property

    Dim mdte_DateCreated As DateTime = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateCreated As DateTime
        Get
            Return mdte_DateCreated
        End Get
        Set(value As DateTime)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    Dim mdte_DateChanged As DateTime = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateChanged As DateTime
        Get
            Return mdte_DateChanged
        End Get
        Set(value As DateTime)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    Dim mstr_ChangedBy As String = ""
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

    Dim mbol_RestrictForMembersOnly As Boolean = False
    <WC_DataStructure(True)>
    Public Property RestrictForMembersOnly As Boolean
        Get
            Return mbol_RestrictForMembersOnly
        End Get
        Set(value As Boolean)
            mbol_RestrictForMembersOnly = value
            OnPropertyChanged("RestrictForMembersOnly")
        End Set
    End Property

    Dim mbol_RestrictForAffiliations As Boolean = False
    <WC_DataStructure(True)>
    Public Property RestrictForAffiliations As Boolean
        Get
            Return mbol_RestrictForAffiliations
        End Get
        Set(value As Boolean)
            mbol_RestrictForAffiliations = value
            OnPropertyChanged("RestrictForAffiliations")
        End Set
    End Property

    ''' <summary>
    ''' Expires, StartDate and EndDate are independent. No check here ties them together, so EndDate
    ''' may precede StartDate, and the dates keep their 1900 defaults while Expires is False.
    ''' </summary>
    Dim mbol_Expires As Boolean = False
    <WC_DataStructure(True)>
    Public Property Expires As Boolean
        Get
            Return mbol_Expires
        End Get
        Set(value As Boolean)
            mbol_Expires = value
            OnPropertyChanged("Expires")
        End Set
    End Property

    Dim mdte_StartDate As DateTime = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property StartDate As DateTime
        Get
            Return mdte_StartDate
        End Get
        Set(value As DateTime)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property

    Dim mdte_EndDate As DateTime = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property EndDate As DateTime
        Get
            Return mdte_EndDate
        End Get
        Set(value As DateTime)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property

    Dim mbol_ShowAsTeaserIfRestricted As Boolean = False
    <WC_DataStructure(True)>
    Public Property ShowAsTeaserIfRestricted As Boolean
        Get
            Return mbol_ShowAsTeaserIfRestricted
        End Get
        Set(value As Boolean)
            mbol_ShowAsTeaserIfRestricted = value
            OnPropertyChanged("ShowAsTeaserIfRestricted")
        End Set
    End Property

    Dim mstr_TeaserMessage As String = ""
    <WC_DataStructure(True)>
    Public Property TeaserMessage As String
        Get
            Return mstr_TeaserMessage
        End Get
        Set(value As String)
            mstr_TeaserMessage = value
            OnPropertyChanged("TeaserMessage")
        End Set
    End Property

    Dim mstr_RestrictedMessage As String = ""
    <WC_DataStructure(True)>
    Public Property RestrictedMessage As String
        Get
            Return mstr_RestrictedMessage
        End Get
        Set(value As String)
            mstr_RestrictedMessage = value
            OnPropertyChanged("RestrictedMessage")
        End Set
    End Property

    Dim mint_ItemNum As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemNum As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(value As Integer)
            mint_ItemNum = value
            OnPropertyChanged("ItemNum")
        End Set
    End Property

    Dim mint_ItemNum_SalesTax As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemNum_SalesTax As Integer
        Get
            Return mint_ItemNum_SalesTax
        End Get
        Set(value As Integer)
            mint_ItemNum_SalesTax = value
            OnPropertyChanged("ItemNum_SalesTax")
        End Set
    End Property

    ''' <summary>
    ''' Download settings are stored separately: setting ShippingAllowDownload does not set
    ''' ContentID or DownloadAccessDays. Each keeps its 0 default until assigned.
    ''' </summary>
    Dim mbol_ShippingAllowDownload As Boolean = False
    <WC_DataStructure(True)>
    Public Property ShippingAllowDownload As Boolean
        Get
            Return mbol_ShippingAllowDownload
        End Get
        Set(value As Boolean)
            mbol_ShippingAllowDownload = value
            OnPropertyChanged("ShippingAllowDownload")
        End Set
    End Property

    Dim mint_ContentID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ContentID As Integer
        Get
            Return mint_ContentID
        End Get
        Set(value As Integer)
            mint_ContentID = value
            OnPropertyChanged("ContentID")
        End Set
    End Property

    Dim mint_DownloadAccessDays As Integer = 0
    <WC_DataStructure(True)>
    Public Property DownloadAccessDays As Integer
        Get
            Return mint_DownloadAccessDays
        End Get
        Set(value As Integer)
            mint_DownloadAccessDays = value
            OnPropertyChanged("DownloadAccessDays")
        End Set
    End Property

    Dim mstr_Keywords As String = ""
    <WC_DataStructure(True)>
    Public Property Keywords As String
        Get
            Return mstr_Keywords
        End Get
        Set(value As String)
            mstr_Keywords = value
            OnPropertyChanged("Keywords")
        End Set
    End Property

    Dim mbol_LimitedInventory As Boolean = False
    <WC_DataStructure(True)>
    Public Property LimitedInventory As Boolean
        Get
            Return mbol_LimitedInventory
        End Get
        Set(value As Boolean)
            mbol_LimitedInventory = value
            OnPropertyChanged("LimitedInventory")
        End Set
    End Property

    ''' <summary>
    ''' Category and ItemType are display strings held alongside CategoryID and ItemTypeID. They are
    ''' filled by whatever loads the item, not computed from the ids.
    ''' </summary>
    Dim mstr_Category As String = ""
    <WC_DataStructure(True)>
    Public Property Category As String
        Get
            Return mstr_Category
        End Get
        Set(value As String)
            mstr_Category = value
            OnPropertyChanged("Category")
        End Set
    End Property

    Dim mstr_ItemType As String = ""
    <WC_DataStructure(True)>
    Public Property ItemType As String
        Get
            Return mstr_ItemType
        End Get
        Set(value As String)
            mstr_ItemType = value
            OnPropertyChanged("ItemType")
        End Set
    End Property

    ''' <summary>
    ''' Acts only as scratch storage for ShortDescr. It is overwritten on every read, so it never
    ''' holds a value that outlives the current Descr.
    ''' </summary>
    Dim mstr_ShortDescr As String = ""
    ''' <summary>
    ''' A read-only property with no setter, so OnPropertyChanged is never raised for ShortDescr.
    ''' When Descr changes, nothing here notifies that ShortDescr changed too.
    ''' </summary>
    <WC_DataStructure(True)>
    Public ReadOnly Property ShortDescr As String
        Get

            ' Splitting on single spaces means runs of spaces produce empty entries that count as
            ' words. For example, "a  b" gives three entries, "a", "" and "b". An empty Descr
            ' gives one empty entry.
            Dim lcol_Temp As String() = Me.mstr_Descr.Split(" "c)

            ' The limit is strictly more than 50 entries. A Descr of exactly 50 words is returned
            ' whole, with no ellipsis.
            If lcol_Temp.Length > 50 Then
                mstr_ShortDescr = ""
                ' The loop runs from 0 to 49, taking the first 50 entries, each followed by one
                ' space. For example, 60 words yields words 1 to 50 joined by spaces, with words
                ' 51 to 60 dropped.
                For i As Integer = 0 To 49
                    mstr_ShortDescr &= lcol_Temp(i) & " "
                Next
                ' TrimEnd drops the space added after the 50th entry before "..." is appended. It
                ' also removes trailing spaces left by empty entries, so the ellipsis follows the
                ' last non-space text directly.
                mstr_ShortDescr = mstr_ShortDescr.TrimEnd & "..."
            Else
                ' Shorter descriptions are returned unchanged, with no trimming or ellipsis.
                mstr_ShortDescr = mstr_Descr
            End If
            Return mstr_ShortDescr
        End Get
    End Property

    Dim mint_ProfileID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, unlike WC_eCom_ItemOptionTypes.ItemOptions, so callers can add to
    ''' it at once. This property carries no WC_DataStructure attribute, unlike its neighbours.
    ''' </summary>
    Dim mlst_CustomFieldValues As New List(Of WC_eCom_ItemTypeCustomFieldItemValue)
    Public Property CustomFieldValues As List(Of WC_eCom_ItemTypeCustomFieldItemValue)
        Get
            Return mlst_CustomFieldValues
        End Get
        Set(value As List(Of WC_eCom_ItemTypeCustomFieldItemValue))
            ' Assigning replaces the list reference and raises a notification. Changes made to the
            ' list's contents raise none.
            mlst_CustomFieldValues = value
            OnPropertyChanged("CustomFieldValues")
        End Set
    End Property


#End Region 'Properties


#Region "Methods ~ New etc."

#End Region 'Methods ~ New etc.

End Class

''' <summary>
''' Per-item shipping option holding a shipping type id, a unit count and an amount. Nothing here
''' computes the amount from the units.
''' </summary>
Public Class WC_eCom_ItemShippingOption
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_ItemShippingID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemShippingID As Integer
        Get
            Return mint_ItemShippingID
        End Get
        Set(value As Integer)
            mint_ItemShippingID = value
            OnPropertyChanged("ItemShippingID")
        End Set
    End Property

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    Dim mint_ShippingTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ShippingTypeID As Integer
        Get
            Return mint_ShippingTypeID
        End Get
        Set(value As Integer)
            mint_ShippingTypeID = value
            OnPropertyChanged("ShippingTypeID")
        End Set
    End Property

    Dim mdbl_ShippingUnits As Double = 0
    <WC_DataStructure(True)>
    Public Property ShippingUnits As Double
        Get
            Return mdbl_ShippingUnits
        End Get
        Set(value As Double)
            mdbl_ShippingUnits = value
            OnPropertyChanged("ShippingUnits")
        End Set
    End Property

    Dim mdbl_ShippingAmount As Double = 0
    <WC_DataStructure(True)>
    Public Property ShippingAmount As Double
        Get
            Return mdbl_ShippingAmount
        End Get
        Set(value As Double)
            mdbl_ShippingAmount = value
            OnPropertyChanged("ShippingAmount")
        End Set
    End Property

#End Region 'Properties

End Class ' WC_eCom_ItemShippingOption

''' <summary>
''' Per-item shipping type settings. The fixed amount, variable amount and formula are stored side
''' by side, and no code in these classes evaluates or combines them.
''' </summary>
Public Class WC_eCom_ItemShippingTypes
    Inherits WC_DataStructureBase

#Region "Properties"

    Dim mint_ItemShippingTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemShippingTypeID As Integer
        Get
            Return mint_ItemShippingTypeID
        End Get
        Set(value As Integer)
            mint_ItemShippingTypeID = value
            OnPropertyChanged("ItemShippingTypeID")
        End Set
    End Property

    Dim mint_ItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ItemID As Integer
        Get
            Return mint_ItemID
        End Get
        Set(value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    Dim mint_ShippingTypeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ShippingTypeID As Integer
        Get
            Return mint_ShippingTypeID
        End Get
        Set(value As Integer)
            mint_ShippingTypeID = value
            OnPropertyChanged("ShippingTypeID")
        End Set
    End Property

    Dim mdbl_ShippingUnits As Double = 0.0
    <WC_DataStructure(True)>
    Public Property ShippingUnits As Double
        Get
            Return mdbl_ShippingUnits
        End Get
        Set(value As Double)
            mdbl_ShippingUnits = value
            OnPropertyChanged("ShippingUnits")
        End Set
    End Property

    ''' <summary>
    ''' ShippingUnitLabel is a text label for ShippingUnits. The two are set independently and never
    ''' cross-checked.
    ''' </summary>
    Dim mstr_ShippingUnitLabel As String = ""
    <WC_DataStructure(True)>
    Public Property ShippingUnitLabel As String
        Get
            Return mstr_ShippingUnitLabel
        End Get
        Set(value As String)
            mstr_ShippingUnitLabel = value
            OnPropertyChanged("ShippingUnitLabel")
        End Set
    End Property

    Dim mdbl_FixedAmount As Double = 0.0
    <WC_DataStructure(True)>
    Public Property FixedAmount As Double
        Get
            Return mdbl_FixedAmount
        End Get
        Set(value As Double)
            mdbl_FixedAmount = value
            OnPropertyChanged("FixedAmount")
        End Set
    End Property

    Dim mdbl_VariableAmount As Double = 0.0
    <WC_DataStructure(True)>
    Public Property VariableAmount As Double
        Get
            Return mdbl_VariableAmount
        End Get
        Set(value As Double)
            mdbl_VariableAmount = value
            OnPropertyChanged("VariableAmount")
        End Set
    End Property

    ''' <summary>
    ''' The formula is kept as plain text and never parsed here. An empty string is the default, and
    ''' any interpretation belongs to the code that reads it.
    ''' </summary>
    Dim mstr_Formula As String = ""
    <WC_DataStructure(True)>
    Public Property Formula As String
        Get
            Return mstr_Formula
        End Get
        Set(value As String)
            mstr_Formula = value
            OnPropertyChanged("Formula")
        End Set
    End Property

#End Region 'Properties


#Region "Methods ~ New etc."

#End Region 'Methods ~ New etc.


End Class

#End Region 'Items
