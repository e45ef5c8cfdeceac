''' <summary>
''' Holds one coupon record as private fields, each exposed through a property whose setter stores
''' the value and then calls the inherited OnPropertyChanged with that property's name. The first
''' group of properties, CouponID through CouponTypeID, carries the WC_DataStructure(True)
''' attribute; the CouponType_ group in the EXTRAS region holds details of a coupon type and carries
''' no such attribute. Nothing in the class links the two groups, so CouponTypeID and
''' CouponType_CouponTypeID are set independently and may differ. Every field starts at 0, 0.0,
''' False, an empty string or 1/1/1900, so a new instance reports those values until each property
''' is assigned.
''' </summary>
Public Class WC_Coupon
    Inherits WC_DataStructureBase

#Region "Members"

#Region "Local Variables"
    ''' <summary>
    ''' Integer fields start at 0, so a new instance reads CouponID and ProfileID as 0 until a
    ''' caller assigns them.
    ''' </summary>
    Dim mint_CouponID As Integer = 0
    Dim mint_ProfileID As Integer = 0
    ''' <summary>
    ''' String fields start as empty strings, so reading a property of a new instance gives ""
    ''' rather than Nothing; the setters still accept Nothing and store it as given.
    ''' </summary>
    Dim mstr_Title As String = ""
    Dim mstr_Descr As String = ""
    Dim mstr_URL As String = ""
    ''' <summary>
    ''' Date fields start at 1/1/1900 rather than Date.MinValue, so a check against Date.MinValue
    ''' will not match a fresh instance; compare against 1/1/1900 instead.
    ''' </summary>
    Dim mdte_Expires As Date = #1/1/1900#
    Dim mstr_Email As String = ""
    Dim mstr_Phone As String = ""
    Dim mstr_DisplayName As String = ""
    Dim mstr_Address1 As String = ""
    Dim mstr_Address2 As String = ""
    Dim mstr_City As String = ""
    Dim mstr_State As String = ""
    Dim mstr_Zip As String = ""
    ''' <summary>
    ''' Approved starts False, and nothing in this class sets it and ApprovedBy together; each is
    ''' assigned on its own.
    ''' </summary>
    Dim mbol_Approved As Boolean = False
    Dim mstr_ApprovedBy As String = ""
    Dim mdbl_Price As Double = 0.0
    Dim mstr_Notes As String = ""
    Dim mstr_Reference As String = ""
    Dim mstr_LogoLocation As String = ""
    Dim mstr_LogoLink As String = ""
    Dim mstr_CreatedByFirstName As String = ""
    Dim mstr_CreatedByLastName As String = ""
    Dim mstr_CreatedByEmail As String = ""
    Dim mstr_CreatedByPhone As String = ""
    Dim mdte_DateCreated As Date = #1/1/1900#
    Dim mdte_DateChanged As Date = #1/1/1900#
    Dim mstr_ChangedBY As String = ""
    ''' <summary>
    ''' Type id stored on the coupon itself; the CouponType_ fields below are separate and are never
    ''' filled from this value here.
    ''' </summary>
    Dim mint_CouponTypeID As Integer = 0
    'Extras (CouponType)
    Dim mint_CouponType_CouponTypeID As Integer = 0
    ''' <summary>
    ''' Fields from here down back the properties in the EXTRAS region and describe a coupon type
    ''' rather than the coupon.
    ''' </summary>
    Dim mstr_CouponType_CouponType As String = ""
    Dim mstr_CouponType_Description As String = ""
    Dim mbol_CouponType_MembersOnly As Boolean = False
    Dim mbol_CouponType_Active As Boolean = False
    Dim mdte_CouponType_Expires As Date = #1/1/1900#
    Dim mbol_CouponType_ShowInDirectory As Boolean = False
    Dim mstr_CouponType_AdminEmailAdd As String = ""
    Dim mstr_CouponType_DirectoryIcon As String = ""
    Dim mstr_CouponType_TemplateName As String = ""
    Dim mstr_CouponType_OrgLogo As String = ""
    Dim mstr_CouponType_Comments As String = ""
    ''' <summary>
    ''' Starts at 0; the class only stores this value and never compares it with any count of
    ''' coupons.
    ''' </summary>
    Dim mint_CouponType_MaxCouponsPerProfile As Integer = 0


#End Region

#End Region

#Region "Properties"

    ''' <summary>
    ''' Every property from here through CouponTypeID carries WC_DataStructure(True); what the
    ''' attribute drives lies outside this class, so a property added to this group without it would
    ''' be treated differently by any code that reads the attribute.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property CouponID() As Integer
        Get
            Return (mint_CouponID)
        End Get
        Set(ByVal value As Integer)
            ' The field is written before the event is raised, so a handler that reads CouponID
            ' sees the new value. There is no equality check, so assigning the same value still
            ' raises the event.
            mint_CouponID = value
            ' The name string must match the property name exactly, since listeners identify the
            ' changed property by PropertyName; renaming the property without this string leaves
            ' them watching a name that no longer exists.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ProfileID() As Integer
        Get
            Return (mint_ProfileID)
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Title() As String
        Get
            Return (mstr_Title)
        End Get
        Set(ByVal value As String)
            mstr_Title = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Title"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return (mstr_Descr)
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property URL() As String
        Get
            Return (mstr_URL)
        End Get
        Set(ByVal value As String)
            mstr_URL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("URL"))
        End Set
    End Property

    ''' <summary>
    ''' Expires is typed DateTime while its field is Date; in Visual Basic these are the same type,
    ''' so no conversion takes place.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property Expires() As DateTime
        Get
            Return (mdte_Expires)
        End Get
        Set(ByVal value As DateTime)
            mdte_Expires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Expires"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Email() As String
        Get
            Return (mstr_Email)
        End Get
        Set(ByVal value As String)
            mstr_Email = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Email"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Phone() As String
        Get
            Return (mstr_Phone)
        End Get
        Set(ByVal value As String)
            mstr_Phone = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Phone"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DisplayName() As String
        Get
            Return (mstr_DisplayName)
        End Get
        Set(ByVal value As String)
            mstr_DisplayName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DisplayName"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Address1() As String
        Get
            Return (mstr_Address1)
        End Get
        Set(ByVal value As String)
            mstr_Address1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address1"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Address2() As String
        Get
            Return (mstr_Address2)
        End Get
        Set(ByVal value As String)
            mstr_Address2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address2"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property City() As String
        Get
            Return (mstr_City)
        End Get
        Set(ByVal value As String)
            mstr_City = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("City"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property State() As String
        Get
            Return (mstr_State)
        End Get
        Set(ByVal value As String)
            mstr_State = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("State"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Zip() As String
        Get
            Return (mstr_Zip)
        End Get
        Set(ByVal value As String)
            ' Zip is kept as a String, so a code with leading zeros such as "02134" keeps all five
            ' characters instead of becoming 2134.
            mstr_Zip = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Zip"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Approved() As Boolean
        Get
            Return (mbol_Approved)
        End Get
        Set(ByVal value As Boolean)
            ' Assigning True here fills neither ApprovedBy nor any date; callers set ApprovedBy
            ' separately.
            mbol_Approved = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Approved"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ApprovedBy() As String
        Get
            Return (mstr_ApprovedBy)
        End Get
        Set(ByVal value As String)
            mstr_ApprovedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApprovedBy"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Price() As Double
        Get
            Return (mdbl_Price)
        End Get
        Set(ByVal value As Double)
            ' Stored as given with no range check, so zero or negative prices are accepted and
            ' still raise the change event.
            mdbl_Price = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Price"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Notes() As String
        Get
            Return (mstr_Notes)
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Reference() As String
        Get
            Return (mstr_Reference)
        End Get
        Set(ByVal value As String)
            mstr_Reference = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Reference"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property LogoLocation() As String
        Get
            Return (mstr_LogoLocation)
        End Get
        Set(ByVal value As String)
            mstr_LogoLocation = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("LogoLocation"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property LogoLink() As String
        Get
            Return (mstr_LogoLink)
        End Get
        Set(ByVal value As String)
            mstr_LogoLink = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("LogoLink"))
        End Set
    End Property

    ''' <summary>
    ''' The CreatedBy fields hold the creator's contact details as plain strings, separate from the
    ''' coupon's own Email and Phone, and each is set independently.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property CreatedByFirstName() As String
        Get
            Return (mstr_CreatedByFirstName)
        End Get
        Set(ByVal value As String)
            mstr_CreatedByFirstName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreatedByFirstName"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property CreatedByLastName() As String
        Get
            Return (mstr_CreatedByLastName)
        End Get
        Set(ByVal value As String)
            mstr_CreatedByLastName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreatedByLastName"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property CreatedByEmail() As String
        Get
            Return (mstr_CreatedByEmail)
        End Get
        Set(ByVal value As String)
            mstr_CreatedByEmail = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreatedByEmail"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CreatedByPhone() As String
        Get
            Return (mstr_CreatedByPhone)
        End Get
        Set(ByVal value As String)
            mstr_CreatedByPhone = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreatedByPhone"))
        End Set
    End Property

    ''' <summary>
    ''' No setter here fills DateCreated or DateChanged automatically; both stay at 1/1/1900 until a
    ''' caller assigns them.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property DateCreated() As DateTime
        Get
            Return (mdte_DateCreated)
        End Get
        Set(ByVal value As DateTime)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As DateTime
        Get
            Return (mdte_DateChanged)
        End Get
        Set(ByVal value As DateTime)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    ''' <summary>
    ''' The capital Y is part of both the property name and the event name string, so bindings and
    ''' listeners must use ChangedBY exactly.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property ChangedBY() As String
        Get
            Return (mstr_ChangedBY)
        End Get
        Set(ByVal value As String)
            mstr_ChangedBY = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBY"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CouponTypeID() As Integer
        Get
            Return (mint_CouponTypeID)
        End Get
        Set(ByVal value As Integer)
            ' Changing CouponTypeID does not refresh the CouponType_ properties; they keep
            ' whatever values were last assigned to them.
            mint_CouponTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponTypeID"))
        End Set
    End Property


#Region "EXTRAS"
    ''' <summary>
    ''' Properties in this region lack the WC_DataStructure attribute, unlike the group above, but
    ''' their setters raise change notifications the same way.
    ''' </summary>
    Public Property CouponType_CouponTypeID() As Integer
        Get
            Return (mint_CouponType_CouponTypeID)
        End Get
        Set(ByVal value As Integer)
            ' Holds its own copy of a type id; CouponTypeID above is a separate field, and nothing
            ' here keeps the two equal.
            mint_CouponType_CouponTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_CouponTypeID"))
        End Set
    End Property


    Public Property CouponType_CouponType() As String
        Get
            Return (mstr_CouponType_CouponType)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_CouponType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_CouponType"))
        End Set
    End Property

    Public Property CouponType_Description() As String
        Get
            Return (mstr_CouponType_Description)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_Description = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_Description"))
        End Set
    End Property

    Public Property CouponType_MembersOnly() As Boolean
        Get
            Return (mbol_CouponType_MembersOnly)
        End Get
        Set(ByVal value As Boolean)
            mbol_CouponType_MembersOnly = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_MembersOnly"))
        End Set
    End Property

    Public Property CouponType_Active() As Boolean
        Get
            Return (mbol_CouponType_Active)
        End Get
        Set(ByVal value As Boolean)
            mbol_CouponType_Active = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_Active"))
        End Set
    End Property

    ''' <summary>
    ''' Separate from the coupon's own Expires; the class never compares or combines the two dates.
    ''' </summary>
    Public Property CouponType_Expires() As Date
        Get
            Return (mdte_CouponType_Expires)
        End Get
        Set(ByVal value As Date)
            mdte_CouponType_Expires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_Expires"))
        End Set
    End Property

    Public Property CouponType_ShowInDirectory() As Boolean
        Get
            Return (mbol_CouponType_ShowInDirectory)
        End Get
        Set(ByVal value As Boolean)
            mbol_CouponType_ShowInDirectory = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_ShowInDirectory"))
        End Set
    End Property

    Public Property CouponType_AdminEmailAdd() As String
        Get
            Return (mstr_CouponType_AdminEmailAdd)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_AdminEmailAdd = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_AdminEmailAdd"))
        End Set
    End Property

    Public Property CouponType_DirectoryIcon() As String
        Get
            Return (mstr_CouponType_DirectoryIcon)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_DirectoryIcon = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_DirectoryIcon"))
        End Set
    End Property

    Public Property CouponType_TemplateName() As String
        Get
            Return (mstr_CouponType_TemplateName)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_TemplateName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_TemplateName"))
        End Set
    End Property

    Public Property CouponType_OrgLogo() As String
        Get
            Return (mstr_CouponType_OrgLogo)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_OrgLogo = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_OrgLogo"))
        End Set
    End Property

    Public Property CouponType_Comments() As String
        Get
            Return (mstr_CouponType_Comments)
        End Get
        Set(ByVal value As String)
            mstr_CouponType_Comments = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_Comments"))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0; the class only stores this value and enforces no limit with it.
    ''' </summary>
    Public Property CouponType_MaxCouponsPerProfile() As Integer
        Get
            Return (mint_CouponType_MaxCouponsPerProfile)
        End Get
        Set(ByVal value As Integer)
            mint_CouponType_MaxCouponsPerProfile = value
            ' As in every setter, the event name repeats the full property name including its
            ' CouponType_ prefix, so a listener must match the prefixed name.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CouponType_MaxCouponsPerProfile"))
        End Set
    End Property

#End Region


#End Region

End Class
