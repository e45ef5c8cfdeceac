' Describes one conversion run with stored properties for its id, start and end dates, size,
' customer, type, user and target database. It also holds a list of WC_ConversionLogDetail lines
' and exposes two read-only values derived from the dates. Stored properties carry
' WC_DataStructureAttribute(True), while derived values and the list carry False. Setters pass
' property names to the inherited OnPropertyChanged.
Imports System.ComponentModel

Public Class WC_ConversionLogHeader
    Inherits WC_DataStructureBase

    Private mint_ConversionHeaderID As Integer
    ''' <summary>
    ''' 1 January 1900 serves as the "not set" marker that RunTime tests for, so both dates start
    ''' unset.
    ''' </summary>
    Private mdte_StartDate As Date = #1/1/1900#
    Private mdte_EndDate As Date = #1/1/1900#
    Private mint_TotalSize As Integer
    Private mint_CustomerID As Integer
    Private mstr_ConversionType As String
    Private mstr_UserName As String
    Private mstr_TargetDatabase As String
    ''' <summary>
    ''' The list is created once per instance and never replaced; adding or removing details changes
    ''' it in place without raising any property notification.
    ''' </summary>
    Private mlst_ConversionDetails As New List(Of WC_ConversionLogDetail)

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
    Public Property StartDate() As Date
        Get
            Return Me.mdte_StartDate
        End Get
        Set(ByVal value As Date)
            Me.mdte_StartDate = value
            Me.OnPropertyChanged("StartDate")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property EndDate() As Date
        Get
            Return Me.mdte_EndDate
        End Get
        Set(ByVal value As Date)
            Me.mdte_EndDate = value
            Me.OnPropertyChanged("EndDate")
            ' RunTime and RunTimeText are computed from EndDate, so both are announced whenever
            ' EndDate changes.
            Me.OnPropertyChanged("RunTime")
            Me.OnPropertyChanged("RunTimeText")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property TotalSize() As Integer
        Get
            Return Me.mint_TotalSize
        End Get
        Set(ByVal value As Integer)
            Me.mint_TotalSize = value
            Me.OnPropertyChanged("TotalSize")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property CustomerID() As Integer
        Get
            Return Me.mint_CustomerID
        End Get
        Set(ByVal value As Integer)
            Me.mint_CustomerID = value
            Me.OnPropertyChanged("CustomerID")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ConversionType() As String
        Get
            Return Me.mstr_ConversionType
        End Get
        Set(ByVal value As String)
            Me.mstr_ConversionType = value
            Me.OnPropertyChanged("ConversionType")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property UserName() As String
        Get
            Return Me.mstr_UserName
        End Get
        Set(ByVal value As String)
            Me.mstr_UserName = value
            Me.OnPropertyChanged("UserName")
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property TargetDatabase() As String
        Get
            Return Me.mstr_TargetDatabase
        End Get
        Set(ByVal value As String)
            Me.mstr_TargetDatabase = value
            Me.OnPropertyChanged("TargetDatabase")
        End Set
    End Property

    <WC_DataStructureAttribute(False)>
    Public ReadOnly Property RunTime() As TimeSpan
        Get
            ' Both dates must be later than the 1900 marker. For example, a start of 10:00 and an
            ' end of 12:30 on the same day gives 02:30:00. If either date is unset, the result is
            ' zero, and an end earlier than the start gives a negative span.
            If Me.mdte_EndDate > #1/1/1900# And Me.mdte_StartDate > #1/1/1900# Then
                Return Me.mdte_EndDate.Subtract(Me.mdte_StartDate)
            Else
                Return New TimeSpan(0, 0, 0)
            End If
        End Get
    End Property

    <WC_DataStructureAttribute(False)>
    Public ReadOnly Property RunTimeText() As String
        Get
            ' Shows only whole days, hours and minutes, so 1 day 3 h 25 min 40 s becomes "1 Days 3
            ' Hours 25 Minutes" and an unset run gives "0 Days 0 Hours 0 Minutes"; seconds are
            ' dropped and the unit words never change for singular values.
            Dim objRuntime As TimeSpan = Me.RunTime
            Dim sbText As New System.Text.StringBuilder

            sbText.Append(objRuntime.Days.ToString)
            sbText.Append(" Days ")
            sbText.Append(objRuntime.Hours.ToString)
            sbText.Append(" Hours ")
            sbText.Append(objRuntime.Minutes.ToString)
            sbText.Append(" Minutes")

            Return sbText.ToString
        End Get
    End Property


    ''' <summary>
    ''' The property is read-only, but it returns the same list instance, so callers can add to it
    ''' directly.
    ''' </summary>
    <WC_DataStructureAttribute(False)>
    Public ReadOnly Property ConversionDetails() As List(Of WC_ConversionLogDetail)
        Get
            Return mlst_ConversionDetails
        End Get
    End Property
End Class
