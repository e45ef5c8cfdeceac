''' <summary>
''' Bundles a WC_Transaction with a Message string and a Success flag as plain properties. Unlike
''' the classes it carries, it has no base class and raises no change events. Message stays Nothing
''' and Success False until assigned.
''' </summary>
Public Class WC_TransactionPostResponse

    Private mobj_Transaction As WC_Transaction
    Public Property Transaction As WC_Transaction
        Get
            Return mobj_Transaction
        End Get
        Set(value As WC_Transaction)
            mobj_Transaction = value
        End Set
    End Property

    Private mstr_Message As String

    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
        End Set
    End Property

    Private mbol_Success As Boolean
    Public Property Success As Boolean
        Get
            Return mbol_Success
        End Get
        Set(value As Boolean)
            mbol_Success = value
        End Set
    End Property
End Class
