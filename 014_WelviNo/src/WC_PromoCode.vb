''' <summary>
''' Holds one promo code's settings in memory: its identity, a discount amount plus a DiscountTypes
''' value, a use limit, and start and end windows that are each split into a Date part and a String
''' time part. Every setter stores its field and then calls OnPropertyChanged with the property
''' name, except TotalAppliedDiscountAmount, which only stores. The settings properties carry
''' WC_DataStructure(True), while UseCount and the properties after it do not. UsesRemaining and
''' HasInfiniteUses are worked out from MaxUses and UseCount on each read, so either one changes as
''' soon as those two are set.
''' </summary>
Public Class WC_PromoCode
    Inherits WC_DataStructureBase

    Public Sub New()
    End Sub

    Private mint_PromoCodeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property PromoCodeID() As Integer
        Get
            Return mint_PromoCodeID
        End Get
        Set(ByVal value As Integer)
            mint_PromoCodeID = value
            OnPropertyChanged("PromoCodeID")
        End Set
    End Property

    Private mstr_Name As String = ""
    <WC_DataStructure(True)>
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    Private mstr_Code As String = ""
    <WC_DataStructure(True)>
    Public Property Code() As String
        Get
            Return mstr_Code
        End Get
        Set(ByVal value As String)
            mstr_Code = value
            OnPropertyChanged("Code")
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain Integer rather than the enum, so any number is accepted; the default is
    ''' DiscountTypes.Dollar, which is 0, and Percent is 1.
    ''' </summary>
    Private mint_DiscountType As Integer = WC_PromoCode.DiscountTypes.Dollar
    <WC_DataStructure(True)>
    Public Property DiscountType() As Integer
        Get
            Return mint_DiscountType
        End Get
        Set(ByVal value As Integer)
            mint_DiscountType = value
            OnPropertyChanged("DiscountType")
        End Set
    End Property

    Private mdbl_Discount As Double = 0
    <WC_DataStructure(True)>
    Public Property Discount() As Double
        Get
            Return mdbl_Discount
        End Get
        Set(ByVal value As Double)
            mdbl_Discount = value
            OnPropertyChanged("Discount")
        End Set
    End Property

    ''' <summary>
    ''' Zero or any negative value means there is no limit; see HasInfiniteUses.
    ''' </summary>
    Private mint_MaxUses As Integer = 0
    <WC_DataStructure(True)>
    Public Property MaxUses() As Integer
        Get
            Return mint_MaxUses
        End Get
        Set(ByVal value As Integer)
            mint_MaxUses = value
            OnPropertyChanged("MaxUses")
        End Set
    End Property

    Private mbol_StartsNow As Boolean = False
    <WC_DataStructure(True)>
    Public Property StartsNow() As Boolean
        Get
            Return mbol_StartsNow
        End Get
        Set(ByVal value As Boolean)
            mbol_StartsNow = value
            OnPropertyChanged("StartsNow")
        End Set
    End Property

    Private mbol_Expires As Boolean = False
    <WC_DataStructure(True)>
    Public Property Expires() As Boolean
        Get
            Return mbol_Expires
        End Get
        Set(ByVal value As Boolean)
            mbol_Expires = value
            OnPropertyChanged("Expires")
        End Set
    End Property

    ''' <summary>
    ''' Field initializers run for each new instance, so StartDate and EndDate both default to the
    ''' day the object is built, and StartTime and EndTime start empty.
    ''' </summary>
    Private mdte_StartDate As Date = Date.Today
    <WC_DataStructure(True)>
    Public Property StartDate() As Date
        Get
            Return mdte_StartDate
        End Get
        Set(ByVal value As Date)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property

    Private mstr_StartTime As String = ""
    <WC_DataStructure(True)>
    Public Property StartTime() As String
        Get
            Return mstr_StartTime
        End Get
        Set(ByVal value As String)
            mstr_StartTime = value
            OnPropertyChanged("StartTime")
        End Set
    End Property

    Private mdte_EndDate As Date = Date.Today
    <WC_DataStructure(True)>
    Public Property EndDate() As Date
        Get
            Return mdte_EndDate
        End Get
        Set(ByVal value As Date)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property

    Private mstr_EndTime As String = ""
    <WC_DataStructure(True)>
    Public Property EndTime() As String
        Get
            Return mstr_EndTime
        End Get
        Set(ByVal value As String)
            mstr_EndTime = value
            OnPropertyChanged("EndTime")
        End Set
    End Property

    Private mint_UseCount As Integer = 0
    Public Property UseCount() As Integer
        Get
            Return mint_UseCount
        End Get
        Set(ByVal value As Integer)
            mint_UseCount = value
            ' Any assignment, even of 0, marks the count as set. The flag's change is raised
            ' before the UseCount change, and the flag can later be cleared through IsUseCountSet
            ' without touching the count.
            Me.IsUseCountSet = True
            OnPropertyChanged("UseCount")
        End Set
    End Property

    Private mint_IsUseCountSet As Boolean = False
    Public Property IsUseCountSet As Boolean
        Get
            Return mint_IsUseCountSet
        End Get
        Set(value As Boolean)
            mint_IsUseCountSet = value
            OnPropertyChanged("IsUseCountSet")
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, so a list must be assigned before any IDs are added.
    ''' </summary>
    Private mlst_AssociatedEventPriceIDs As List(Of Integer)
    Public Property AssociatedEventPriceIDs As List(Of Integer)
        Get
            Return mlst_AssociatedEventPriceIDs
        End Get
        Set(value As List(Of Integer))
            mlst_AssociatedEventPriceIDs = value
            OnPropertyChanged("AssociatedEventPriceIDs")
        End Set
    End Property

    ''' <summary>
    ''' Like AssociatedEventPriceIDs, this starts as Nothing until it is assigned.
    ''' </summary>
    Private mobj_AdjustmentType As WC_AdjustmentType
    Public Property AdjustmentType As WC_AdjustmentType
        Get
            Return mobj_AdjustmentType
        End Get
        Set(value As WC_AdjustmentType)
            mobj_AdjustmentType = value
            OnPropertyChanged("AdjustmentType")
        End Set
    End Property

    Public ReadOnly Property UsesRemaining As Integer
        Get
            ' This is plain subtraction with no floor. MaxUses 10 and UseCount 3 give 7, but
            ' MaxUses 0 and UseCount 3 give -3, so check HasInfiniteUses first.
            Return mint_MaxUses - mint_UseCount
        End Get
    End Property

    Public ReadOnly Property HasInfiniteUses As Boolean
        Get
            ' True for MaxUses 0 or below, for example -1, whatever UseCount is.
            Return mint_MaxUses <= 0
        End Get
    End Property

    Private mint_TotalAppliedDiscountAmount As Decimal = 0D
    Public Property TotalAppliedDiscountAmount As Decimal
        Get
            Return mint_TotalAppliedDiscountAmount
        End Get
        Set(value As Decimal)
            mint_TotalAppliedDiscountAmount = value
        End Set
    End Property

    Public Enum DiscountTypes
        Dollar = 0
        Percent = 1
    End Enum

End Class
