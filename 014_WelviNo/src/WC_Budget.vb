''' <summary>
''' Holds one budget line: the budget, type, user, item and profile identifiers, a Month and Year,
''' the Quota, Target and Actual figures, and audit fields. Each setter stores its value and then
''' passes the property's name as a string to the base class's OnPropertyChanged. The first fourteen
''' properties carry WC_DataStructure(True). The last four, BudgetType, UserName, ItemName and
''' MonthName, carry no attribute. This class never fills those four from the matching identifiers,
''' so whatever loads the object must set both.
''' </summary>
Public Class WC_Budget
    Inherits WC_DataStructureBase

    Private mint_BudgetID As Integer = 0
    Private mint_BudgetTypeID As Integer = 0
    Private mstr_Descr As String = ""
    Private mint_Usernum As Integer = 0
    Private mint_ItemNum As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_Month As Integer = 0
    Private mint_Year As Integer = 0
    Private mdbl_Quota As Double = 0
    Private mdbl_Target As Double = 0
    Private mdbl_Actual As Double = 0
    ''' <summary>
    ''' Date.Today is evaluated each time an instance is created. Its time part is midnight, so
    ''' objects built on different days start with different dates. This differs from WC_Billing,
    ''' which uses a fixed literal.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""

    ''' <summary>
    ''' These display strings stay separate from the numeric fields. Setting BudgetTypeID, Usernum,
    ''' ItemNum or Month leaves BudgetType, UserName, ItemName and MonthName unchanged.
    ''' </summary>
    Private mstr_BudgetType As String = ""
    Private mstr_UserName As String = ""
    Private mstr_ItemName As String = ""
    Private mstr_MonthName As String = ""

    <WC_DataStructure(True)>
    Public Property BudgetID() As Integer
        Get
            Return mint_BudgetID
        End Get
        Set(ByVal Value As Integer)
            mint_BudgetID = Value
            ' The name string must match the property name exactly, since the compiler does not
            ' check it. Renaming the property without this literal leaves the notification naming
            ' a property that no longer exists.
            OnPropertyChanged("BudgetID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BudgetTypeID() As Integer
        Get
            Return mint_BudgetTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_BudgetTypeID = Value
            OnPropertyChanged("BudgetTypeID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = Value
            OnPropertyChanged("Descr")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Usernum() As Integer
        Get
            Return mint_Usernum
        End Get
        Set(ByVal Value As Integer)
            mint_Usernum = Value
            OnPropertyChanged("Usernum")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_ItemNum = Value
            OnPropertyChanged("ItemNum")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
            OnPropertyChanged("ProfileID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Month() As Integer
        Get
            Return mint_Month
        End Get
        Set(ByVal Value As Integer)
            ' Month is stored without a 1 through 12 check and starts at 0. MonthName is not
            ' derived from it, so setting Month to 3 leaves MonthName empty until assigned.
            mint_Month = Value
            OnPropertyChanged("Month")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Year() As Integer
        Get
            Return mint_Year
        End Get
        Set(ByVal Value As Integer)
            mint_Year = Value
            OnPropertyChanged("Year")
        End Set
    End Property

    ''' <summary>
    ''' Quota, Target and Actual are independent figures. No variance or percentage is computed
    ''' here, so a caller comparing Actual 80 against Target 100 must do the arithmetic itself.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Quota() As Double
        Get
            Return mdbl_Quota
        End Get
        Set(ByVal Value As Double)
            mdbl_Quota = Value
            OnPropertyChanged("Quota")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Target() As Double
        Get
            Return mdbl_Target
        End Get
        Set(ByVal Value As Double)
            mdbl_Target = Value
            OnPropertyChanged("Target")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Actual() As Double
        Get
            Return mdbl_Actual
        End Get
        Set(ByVal Value As Double)
            mdbl_Actual = Value
            OnPropertyChanged("Actual")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            mdte_DateCreated = Value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            mdte_DateChanged = Value
            ' DateChanged and ChangedBy are not updated when other properties change. The caller
            ' must set them to record an edit.
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = Value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

    ''' <summary>
    ''' Unlike WC_BudgetType.BudgetType, this BudgetType has no WC_DataStructure attribute. It also
    ''' does not follow changes to BudgetTypeID.
    ''' </summary>
    Public Property BudgetType() As String
        Get
            Return mstr_BudgetType
        End Get
        Set(ByVal Value As String)
            mstr_BudgetType = Value
            OnPropertyChanged("BudgetType")
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal Value As String)
            mstr_UserName = Value
            OnPropertyChanged("UserName")
        End Set
    End Property

    Public Property ItemName() As String
        Get
            Return mstr_ItemName
        End Get
        Set(ByVal Value As String)
            mstr_ItemName = Value
            OnPropertyChanged("ItemName")
        End Set
    End Property

    Public Property MonthName() As String
        Get
            Return mstr_MonthName
        End Get
        Set(ByVal Value As String)
            mstr_MonthName = Value
            OnPropertyChanged("MonthName")
        End Set
    End Property

End Class
