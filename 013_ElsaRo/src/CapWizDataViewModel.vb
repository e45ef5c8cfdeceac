' Holds the choices for a CapWiz user download: either all users, or only those updated within a
' date range. Each setter stores its field. It then raises PropertyChanged for its own name and
' for every computed property that reads that field, so UseDateRange, UpdatedMaxMinDate and
' SearchDescription refresh without setters of their own.
Imports System.ComponentModel
Imports System.Text

Public Class CapWizDataViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Starts as True, so a new instance describes downloading all users and UseDateRange is False.
    ''' </summary>
    Private mGetAllCapWizUsers As Boolean = True
    Private mUpdatedMin As Date
    Private mUseUpdateMax As Boolean = False
    Private mUpdatedMax As Date

    Public Property GetAllCapWizUsers() As Boolean
        Get
            Return Me.mGetAllCapWizUsers
        End Get
        Set(ByVal value As Boolean)
            Me.mGetAllCapWizUsers = value
            Me.OnPropertyChanged("GetAllCapWizUsers")
            Me.OnPropertyChanged("UseDateRange")
            Me.OnPropertyChanged("SearchDescription")
        End Set
    End Property

    ''' <summary>
    ''' Computed from GetAllCapWizUsers, whose setter raises this name.
    ''' </summary>
    Public ReadOnly Property UseDateRange() As Boolean
        Get
            Return Not Me.mGetAllCapWizUsers
        End Get
    End Property

    Public Property UpdatedMin() As Date
        Get
            Return Me.mUpdatedMin
        End Get
        Set(ByVal value As Date)
            Me.mUpdatedMin = value
            Me.OnPropertyChanged("UpdatedMin")
            Me.OnPropertyChanged("SearchDescription")
            Me.OnPropertyChanged("UpdatedMaxMinDate")
        End Set
    End Property

    Public ReadOnly Property UpdatedMaxMinDate() As Date
        Get
            ' One day after UpdatedMin, keeping its time of day: a minimum at midnight gives
            ' midnight of the next day.
            Dim dtMaxMin = Me.mUpdatedMin + TimeSpan.FromDays(1)
            Return dtMaxMin
        End Get
    End Property

    Public Property UseUpdateMax() As Boolean
        Get
            ' Reports False while all users are selected, whatever value was stored.
            Return Me.mUseUpdateMax AndAlso Me.mGetAllCapWizUsers = False
        End Get
        Set(ByVal value As Boolean)
            Me.mUseUpdateMax = value
            Me.OnPropertyChanged("UseUpdateMax")
            Me.OnPropertyChanged("SearchDescription")
        End Set
    End Property

    Public Property UpdatedMax() As Date
        Get
            Return Me.mUpdatedMax
        End Get
        Set(ByVal value As Date)
            Me.mUpdatedMax = value
            Me.OnPropertyChanged("UpdatedMax")
            Me.OnPropertyChanged("SearchDescription")
        End Set
    End Property

    Public ReadOnly Property SearchDescription() As String
        Get
            Dim sb As New StringBuilder
            sb.Append("Download")
            If Me.GetAllCapWizUsers = True Then
                sb.Append(" all CapWiz users")
            Else
                sb.Append(" CapWiz users last updated on or after ")
                ' The month abbreviation follows the current culture, with a two-digit day and a
                ' four-digit year.
                sb.Append(mUpdatedMin.ToString("MMM dd, yyyy"))
                sb.Append(" and before ")
                sb.Append(UpdatedMax.ToString("MMM dd, yyyy"))
            End If

            Return sb.ToString
        End Get
    End Property

End Class
