''' <summary>
''' Holds one survey's id, title, description, open flag, start and end dates, and audit dates. Each
''' property is tagged WC_DataStructure(True) and raises PropertyChanged under its own name after it
''' is set. IsOpen is stored independently of StartDate and EndDate; nothing here derives one from
''' the others or checks that the end follows the start.
''' </summary>
Public Class WC_Survey
    Inherits WC_DataStructureBase

    Sub New()

    End Sub

    ''' <summary>
    ''' SurveyID starts at 0 until a caller assigns one.
    ''' </summary>
    Private mint_SurveyID As Integer = 0
    <WC_DataStructure(True)>
    Public Property SurveyID As Integer
        Get
            Return Me.mint_SurveyID
        End Get
        Set(value As Integer)
            Me.mint_SurveyID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SurveyID"))
        End Set
    End Property

    Private mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title As String
        Get
            Return Me.mstr_Title
        End Get
        Set(value As String)
            Me.mstr_Title = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Title"))
        End Set
    End Property

    ''' <summary>
    ''' Descr and Title start as empty strings rather than Nothing.
    ''' </summary>
    Private mstr_Descr As String = ""
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return Me.mstr_Descr
        End Get
        Set(value As String)
            Me.mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    ''' <summary>
    ''' IsOpen defaults to False, so a new survey reads as closed whatever its dates say.
    ''' </summary>
    Private mbol_IsOpen As Boolean = False
    <WC_DataStructure(True)>
    Public Property IsOpen As Boolean
        Get
            Return Me.mbol_IsOpen
        End Get
        Set(value As Boolean)
            Me.mbol_IsOpen = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsOpen"))
        End Set
    End Property

    ''' <summary>
    ''' StartDate, EndDate and both audit dates default to the same fixed literal instead of Date's
    ''' zero value, so comparisons against an unset date see that literal.
    ''' </summary>
    Private mdte_StartDate As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property StartDate As Date
        Get
            Return Me.mdte_StartDate
        End Get
        Set(value As Date)
            Me.mdte_StartDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StartDate"))
        End Set
    End Property

    Private mdte_EndDate As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property EndDate As Date
        Get
            Return Me.mdte_EndDate
        End Get
        Set(value As Date)
            Me.mdte_EndDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EndDate"))
        End Set
    End Property


    Private mdte_DateCreated As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return Me.mdte_DateCreated
        End Get
        Set(value As Date)
            Me.mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    ''' <summary>
    ''' Only callers set DateChanged; changing Title or any other property does not update it.
    ''' </summary>
    Private mdte_DateChanged As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return Me.mdte_DateChanged
        End Get
        Set(value As Date)
            Me.mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
End Class
