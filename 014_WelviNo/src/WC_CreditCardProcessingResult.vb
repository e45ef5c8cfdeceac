''' <summary>
''' Holds the outcome of one card processing attempt: a success flag, a result text, a card number
''' key, an integer transaction number, and a transaction identifier and authorization code as
''' strings. The defaults are False, empty strings and zero, so a new instance reads as not
''' succeeded until Succeeded is set. Each setter writes its field and then calls OnPropertyChanged
''' with the property name as a string. Unlike the other record classes here, none of these
''' properties carries the WC_DataStructure attribute, and no value is checked against another or
''' tied to it.
''' </summary>
Public Class WC_CreditCardProcessingResult
    Inherits WC_DataStructureBase

    Private mbol_Succeeded As Boolean = False
    Private mstr_Result As String = ""
    Private mstr_CreditCardNumberKey As String = ""
    Private mint_CCTransactionID As Integer = 0
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""

#Region " Properties "
    Public Property Succeeded As Boolean
        Get
            Return mbol_Succeeded
        End Get
        Set(value As Boolean)
            mbol_Succeeded = value
            OnPropertyChanged("Succeeded")
        End Set
    End Property

    Public Property Result As String
        Get
            Return mstr_Result
        End Get
        Set(value As String)
            mstr_Result = value
            OnPropertyChanged("Result")
        End Set
    End Property

    Public Property CreditCardNumberKey As String
        Get
            Return mstr_CreditCardNumberKey
        End Get
        Set(value As String)
            mstr_CreditCardNumberKey = value
            OnPropertyChanged("CreditCardNumberKey")
        End Set
    End Property

    Public Property CCTransactionID As Integer
        Get
            Return mint_CCTransactionID
        End Get
        Set(value As Integer)
            mint_CCTransactionID = value
            OnPropertyChanged("CCTransactionID")
        End Set
    End Property

    Public Property TransactionID As String
        Get
            Return mstr_TransactionID
        End Get
        Set(value As String)
            mstr_TransactionID = value
            OnPropertyChanged("TransactionID")
        End Set
    End Property

    Public Property AuthorizationCode As String
        Get
            Return mstr_AuthorizationCode
        End Get
        Set(value As String)
            mstr_AuthorizationCode = value
            OnPropertyChanged("AuthorizationCode")
        End Set
    End Property
#End Region
End Class
