''' <summary>
''' Holds one detail line of a conversion log: its own id, the header id it belongs to, a message
''' and a timestamp. Each setter stores the value and then passes the property name to the inherited
''' OnPropertyChanged.
''' </summary>
Public Class WC_ConversionLogDetail
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' With no initializers, the integer ids start at 0 and Message starts as Nothing.
    ''' </summary>
    Private mint_ConversionDetailID As Integer

    ''' <summary>
    ''' This is only a stored id; nothing in this class links a detail to a header object, which
    ''' instead keeps its details in its own list.
    ''' </summary>
    Private mint_ConversionHeaderID As Integer
    Private mstr_Message As String
    ''' <summary>
    ''' Assigning Nothing to a Date yields Date.MinValue (1 January 0001), unlike the 1 January 1900
    ''' default used by WC_ConversionLogHeader.
    ''' </summary>
    Private mdte_DateTimeStamp As Date = Nothing



    <WC_DataStructureAttribute(True)>
    Public Property ConversionDetailID() As Integer
        Get
            Return Me.mint_ConversionDetailID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ConversionDetailID = value
            Me.OnPropertyChanged("ConversionDetailID")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ConversionHeaderID() As Integer
        Get
            Return Me.mint_ConversionHeaderID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ConversionHeaderID = value
            Me.OnPropertyChanged("ConversionHeaderID")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property Message() As String
        Get
            Return Me.mstr_Message
        End Get
        Set(ByVal value As String)
            Me.mstr_Message = value
            Me.OnPropertyChanged("Message")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property DateTimeStamp() As Date
        Get
            Return Me.mdte_DateTimeStamp
        End Get
        Set(ByVal value As Date)
            Me.mdte_DateTimeStamp = value
            Me.OnPropertyChanged("DateTimeStamp")
        End Set
    End Property

End Class
