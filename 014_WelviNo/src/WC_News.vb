''' <summary>
''' Represents one news article: identity, short and long text, type, a headline flag and several
''' dates. Each property writes its private field and then raises the inherited OnPropertyChanged
''' with its own name, so the object can be observed by name; nothing here validates values or links
''' one property to another.
''' </summary>
Public Class WC_News
    Inherits WC_DataStructureBase

    Private mint_ArticleID As Integer = 0
    Private mstr_ShortDescr As String = ""
    Private mstr_LongDescr As String = ""
    ''' <summary>
    ''' Every date field starts from the same fixed literal instead of the Date default, so a new
    ''' article carries that literal in ArticleDate, StartDate, EndDate, DateCreated and DateChanged
    ''' until assigned.
    ''' </summary>
    Private mdte_ArticleDate As Date = #1/1/1900#
    Private mstr_ArticleType As String = ""
    Private mdte_StartDate As Date = #1/1/1900#
    Private mdte_EndDate As Date = #1/1/1900#
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' Headline defaults to False, so an article is not flagged until a caller sets it.
    ''' </summary>
    Private mbol_Headline As Boolean = False


    <WC_DataStructure(True)>
    Public Property ArticleID() As Integer
        Get
            Return mint_ArticleID
        End Get
        Set(value As Integer)
            mint_ArticleID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ArticleID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ShortDescr() As String
        Get
            Return mstr_ShortDescr
        End Get
        Set(value As String)
            mstr_ShortDescr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ShortDescr"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property LongDescr() As String
        Get
            Return mstr_LongDescr
        End Get
        Set(value As String)
            ' LongDescr is kept as given, with no trimming or length limit, alongside the separate
            ' ShortDescr.
            mstr_LongDescr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("LongDescr"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ArticleDate() As Date
        Get
            Return mdte_ArticleDate
        End Get
        Set(value As Date)
            mdte_ArticleDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ArticleDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ArticleType() As String
        Get
            Return mstr_ArticleType
        End Get
        Set(value As String)
            mstr_ArticleType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ArticleType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartDate() As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            ' StartDate and EndDate are stored independently; no check keeps StartDate at or
            ' before EndDate, so callers must order them themselves.
            mdte_StartDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StartDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EndDate() As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EndDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            ' DateCreated and DateChanged are not stamped by the other setters; changing
            ' ShortDescr or LongDescr leaves DateChanged as it was unless a caller updates it.
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Headline() As Boolean
        Get
            Return mbol_Headline
        End Get
        Set(value As Boolean)
            mbol_Headline = value
            ' As in every setter here, the notification follows the field write and fires even for
            ' an unchanged value.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Headline"))
        End Set
    End Property

End Class
