''' <summary>
''' Holds the definition of one adjustment type: its code and description, the GLAccountNum, debit
''' and credit account strings, its normal balance, cash-basis and reversing-entry flags, an
''' accounting package identifier, and created and changed dates. All twelve properties carry
''' WC_DataStructure(True) and follow the same pattern: a private field plus a setter that writes
''' the value and then raises the inherited OnPropertyChanged with the property's name. No property
''' validates, parses or derives anything from another.
''' </summary>
Public Class WC_AdjustmentType
    Inherits WC_DataStructureBase

    Private mint_AdjustmentTypeID As Integer = 0
    Private mstr_AdjustmentType As String = ""
    Private mstr_Descr As String = ""
    Private mstr_GLAccountNum As String = ""
    ''' <summary>
    ''' Free text with no check against allowed values, so any string the caller assigns is kept as
    ''' is.
    ''' </summary>
    Private mstr_NormalBalance As String = ""
    ''' <summary>
    ''' Both dates default to the same fixed literal rather than Date.MinValue, so an unset date
    ''' compares equal to that literal.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    ''' <summary>
    ''' Nothing in this class refreshes DateChanged when other properties are set; callers must
    ''' assign it themselves.
    ''' </summary>
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' The account strings are kept as text, so any leading zeros or separators survive and no
    ''' numeric range applies.
    ''' </summary>
    Private mstr_DebitAccount As String = ""
    Private mstr_CreditAccount As String = ""
    ''' <summary>
    ''' Boolean flags start False, so a new instance is neither cash basis nor reversing until set.
    ''' </summary>
    Private mbol_CashBasis As Boolean = False
    ''' <summary>
    ''' Zero until assigned; this class does not check that it matches any known package.
    ''' </summary>
    Private mint_AccountingPackageID As Integer = 0
    Private mbol_ReversingEntry As Boolean = False

    <WC_DataStructure(True)>
    Public Property AdjustmentTypeID() As Integer
        Get
            Return mint_AdjustmentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_AdjustmentTypeID = value
            ' Notifies after the write and without comparing old and new values, so reassigning
            ' the current ID still raises the event.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AdjustmentType() As String
        Get
            Return mstr_AdjustmentType
        End Get
        Set(ByVal value As String)
            mstr_AdjustmentType = value
            ' The literal passed here is the only link to the property name; a renamed property
            ' with an unchanged literal would report the old name.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentType"))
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
    Public Property ReversingEntry() As Boolean
        Get
            Return mbol_ReversingEntry
        End Get
        Set(ByVal value As Boolean)
            mbol_ReversingEntry = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReversingEntry"))
        End Set
    End Property
End Class
