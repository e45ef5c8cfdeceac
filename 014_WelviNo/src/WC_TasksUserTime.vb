' Record of hours one user books against one task on one day, linked by TaskID and Usernum, with a
' free-text description, creation and change dates and the ChangedBy name. It follows the same
' pattern as the other WC_DataStructureBase records: each setter stores into its field before
' calling OnPropertyChanged, and every property carries WC_DataStructure(True). Defaults are 0 for
' the numbers, empty strings for the text, and 1/1/1900 for the three dates.
Imports System.ComponentModel

Public Class WC_TasksUserTime
    Inherits WelviNo.WC_DataStructureBase

    ''' <summary>
    ''' ID stays 0 until a value is assigned, so a freshly built entry cannot be told apart from one
    ''' whose ID really is 0.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_TaskID As Integer = 0
    Private mint_Usernum As Integer = 0
    Private mdte_Date As Date = #1/1/1900#
    ''' <summary>
    ''' Hours is a Double with no range check: fractional entries such as 1.5 or 0.25 are kept as
    ''' given, and zero or negative values are accepted as well.
    ''' </summary>
    Private mdbl_Hours As Double = 0
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""

#Region "Properties"

    <WC_DataStructure(True)> _
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property


    <WC_DataStructure(True)> _
    Public Property TaskID() As Integer
        Get
            Return mint_TaskID
        End Get
        Set(ByVal value As Integer)
            mint_TaskID = value
            OnPropertyChanged(New PropertyChangedEventArgs("TaskID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Usernum() As Integer
        Get
            Return mint_Usernum
        End Get
        Set(ByVal value As Integer)
            mint_Usernum = value
            OnPropertyChanged(New PropertyChangedEventArgs("Usernum"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property HoursDate() As Date
        Get
            Return mdte_Date
        End Get
        Set(ByVal value As Date)
            mdte_Date = value
            OnPropertyChanged(New PropertyChangedEventArgs("Date"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Hours() As Double
        Get
            Return mdbl_Hours
        End Get
        Set(ByVal value As Double)
            mdbl_Hours = value
            OnPropertyChanged(New PropertyChangedEventArgs("Hours"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    ''' <summary>
    ''' ChangedBy is a free string, not a user number, so it is not tied to Usernum; callers set
    ''' each of them independently.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

#End Region


End Class
