''' <summary>
''' Defines one payment type and how it maps to accounting: its ID and name, description, GL
''' account, debit and credit accounts, normal balance, a cash-basis flag, flags for card, cash,
''' check and ACH kinds, the accounting package and card gateway IDs, and two external-system maps.
''' Every setter stores its value and raises the base class change notification. All scalar
''' properties carry WC_DataStructure(True), while the two map properties do not. No setter
''' validates or links values, so the kind flags are independent and more than one, or none, can be
''' true at once.
''' </summary>
Public Class WC_PaymentTypes
    Inherits WC_DataStructureBase

    'private
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' PaymentType and Descr are separate strings, and neither falls back to the other here.
    ''' </summary>
    Private mstr_PaymentType As String = ""
    Private mstr_Descr As String = ""
    Private mstr_GLAccountNum As String = ""
    ''' <summary>
    ''' Free text that is not checked against allowed values; it is not used here to choose between
    ''' DebitAccount and CreditAccount.
    ''' </summary>
    Private mstr_NormalBalance As String = ""
    ''' <summary>
    ''' Both dates start at a fixed early placeholder set in the initializer rather than the
    ''' construction day, so comparing against that placeholder shows whether a date was ever set.
    ''' </summary>
    Private mdte_DateChanged As Date = New Date(1900, 1, 1)
    Private mdte_DateCreated As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Stored alongside GLAccountNum, with no rule here about which one a posting uses.
    ''' </summary>
    Private mstr_DebitAccount As String = ""
    Private mstr_CreditAccount As String = ""
    ''' <summary>
    ''' Independent of the kind flags below, and nothing here sets or clears it when they change.
    ''' </summary>
    Private mbol_CashBasis As Boolean = False
    ''' <summary>
    ''' CreditCardType and the three flags at the end are plain Booleans with no mutual exclusion;
    ''' setting one leaves the others as they were.
    ''' </summary>
    Private mbol_CreditCardType As Boolean = False
    ''' <summary>
    ''' 0 until assigned; nothing here confirms that the ID matches a real accounting package, or
    ''' that CCGatewayID is set only when CreditCardType is true.
    ''' </summary>
    Private mint_AccountingPackageID As Integer = 0
    Private mint_CCGatewayID As Integer = 0
    Private mbol_CashType As Boolean = False
    Private mbol_CheckType As Boolean = False
    Private mbol_ACHType As Boolean = False
    ''' <summary>
    ''' Both maps start as Nothing, so callers must test for Nothing before reading their members.
    ''' </summary>
    Private mobj_ExternalReferenceToIntacctDepartment As WC_ExternalSystemMap = Nothing
    Private mobj_ExternalReferenceToIntacctLocation As WC_ExternalSystemMap = Nothing

    'public	

    <WC_DataStructure(True)>
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentTypeID = value
            ' The notification is raised after the store, even when the value is unchanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentType() As String
        Get
            Return mstr_PaymentType
        End Get
        Set(ByVal value As String)
            mstr_PaymentType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property GLAccountNum() As String
        Get
            Return mstr_GLAccountNum
        End Get
        Set(ByVal value As String)
            ' Stored as text, so leading zeros in account numbers survive.
            mstr_GLAccountNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("GLAccountNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property NormalBalance() As String
        Get
            Return mstr_NormalBalance
        End Get
        Set(ByVal value As String)
            mstr_NormalBalance = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NormalBalance"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DebitAccount() As String
        Get
            Return mstr_DebitAccount
        End Get
        Set(ByVal value As String)
            mstr_DebitAccount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DebitAccount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CreditAccount() As String
        Get
            Return mstr_CreditAccount
        End Get
        Set(ByVal value As String)
            mstr_CreditAccount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreditAccount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CashBasis() As Boolean
        Get
            Return mbol_CashBasis
        End Get
        Set(ByVal value As Boolean)
            mbol_CashBasis = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CashBasis"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CreditCardType() As Boolean
        Get
            Return mbol_CreditCardType
        End Get
        Set(ByVal value As Boolean)
            mbol_CreditCardType = value
            ' Changing this flag does not touch CCGatewayID or the other kind flags.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreditCardType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal value As Integer)
            mint_AccountingPackageID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CCGatewayID() As Integer
        Get
            Return mint_CCGatewayID
        End Get
        Set(ByVal value As Integer)
            mint_CCGatewayID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CCGatewayID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CashType() As Boolean
        Get
            Return mbol_CashType
        End Get
        Set(ByVal value As Boolean)
            mbol_CashType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CashType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CheckType() As Boolean
        Get
            Return mbol_CheckType
        End Get
        Set(ByVal value As Boolean)
            mbol_CheckType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CheckType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ACHType() As Boolean
        Get
            Return mbol_ACHType
        End Get
        Set(ByVal value As Boolean)
            mbol_ACHType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ACHType"))
        End Set
    End Property
    ''' <summary>
    ''' Not marked with WC_DataStructure(True), unlike the properties above, though its setter still
    ''' raises a notification.
    ''' </summary>
    Public Property ExternalReferenceToIntacctDepartment As WC_ExternalSystemMap
        Get
            Return mobj_ExternalReferenceToIntacctDepartment
        End Get
        Set(ByVal value As WC_ExternalSystemMap)
            mobj_ExternalReferenceToIntacctDepartment = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ExternalReferenceToIntacctDepartment"))
        End Set
    End Property
    Public Property ExternalReferenceToIntacctLocation As WC_ExternalSystemMap
        Get
            Return mobj_ExternalReferenceToIntacctLocation
        End Get
        Set(ByVal value As WC_ExternalSystemMap)
            ' Any map object or Nothing may be assigned, and no check ties it to the department
            ' map.
            mobj_ExternalReferenceToIntacctLocation = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ExternalReferenceToIntacctLocation"))
        End Set
    End Property

End Class
