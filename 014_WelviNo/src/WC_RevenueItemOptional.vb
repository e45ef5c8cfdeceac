''' <summary>
''' Records one optional add-on tied to a revenue item: two item numbers, a description, a flat
''' amount, a percentage of the line item amount, audit dates and user, an opt-in flag and a pending
''' action code. Like WC_RevenueItem, it inherits WC_DataStructureBase and every property is tagged
''' WC_DataStructure(True). Its setters, however, pass the property name as a plain string to
''' OnPropertyChanged instead of building PropertyChangedEventArgs. Each setter stores the value
''' first and notifies second, without comparing it to the old value.
''' </summary>
Public Class WC_RevenueItemOptional
    Inherits WC_DataStructureBase

    Private mint_ID As Integer                = 0
    Private mint_ItemNum As Integer           = 0
    Private mstr_Descr As String              = ""
    Private mdbl_FlatAmount As Double         = 0
    ''' <summary>
    ''' FlatAmount and PercentOfLineItemAmount are independent; this class neither combines them nor
    ''' requires one of them to be zero.
    ''' </summary>
    Private mdbl_PercentOfLineItemAmount As Double = 0
    ''' <summary>
    ''' Both dates take the day the object is constructed, so an instance built on one day and saved
    ''' on another keeps the earlier day unless a caller sets it.
    ''' </summary>
    Private mdte_DateCreated As Date          = Date.Today
    Private mdte_DateChanged As Date          = Date.Today
    Private mstr_ChangedBy As String          = ""

    'pk of the optional and the action
    Private mint_ItemNum_Optional As Integer   = 0
    ''' <summary>
    ''' Defaults to False, so a new record reads as not opted in until OptIn is set.
    ''' </summary>
    Private mbol_OptIn As Boolean              = False
    'to help make it easy to convert to a Dictionary where the key is defined and the value is
    'the Revenue Item Optional ID, the action can be used to indicate if the Key is an INSERT-0, UPDATE-1 or DELETE-2
    Private mint_Action As Integer             = 0

    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
            ' The name is passed as a hand-typed string, so renaming a property means updating
            ' this string to match exactly.
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
            OnPropertyChanged("ItemNum")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FlatAmount() As Double
        Get
            Return mdbl_FlatAmount
        End Get
        Set(ByVal value As Double)
            mdbl_FlatAmount = value
            OnPropertyChanged("FlatAmount")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PercentOfLineItemAmount() As Double
        Get
            Return mdbl_PercentOfLineItemAmount
        End Get
        Set(ByVal value As Double)
            mdbl_PercentOfLineItemAmount = value
            OnPropertyChanged("PercentOfLineItemAmount")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

    ''' <summary>
    ''' Kept separate from ItemNum; both default to 0, and nothing here stops them from holding the
    ''' same number.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ItemNum_Optional() As Integer
        Get
            Return mint_ItemNum_Optional
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum_Optional = value
            OnPropertyChanged("ItemNum_Optional")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property OptIn() As Boolean
        Get
            Return mbol_OptIn
        End Get
        Set(ByVal value As Boolean)
            mbol_OptIn = value
            OnPropertyChanged("OptIn")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Action() As Integer
        Get
            Return mint_Action
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted without checking against the codes listed beside the field,
            ' and the default of 0 means a new record reads as an insert.
            mint_Action = value
            OnPropertyChanged("Action")
        End Set
    End Property

End Class
