' Holds the filter for downloading CQ Roll Call users and turns it into a summary sentence for the
' UI. Each setter raises change notifications for its own property and for every derived property
' that reads it, so SearchDescription, UseDateRange and UpdatedMaxMinDate refresh without separate
' calls. When GetAllCapWizUsers is true, the date fields stay stored but are left out of the
' description.
Imports System.Text

Public Class CQRollCallDataViewModel
    Inherits WC_ViewModelBase

    Private mGetAllCapWizUsers As Boolean = True
    Private mUpdatedMin As Date
    Private mUseUpdateMax As Boolean = False
    Private mUpdatedMax As Date

    Public Property GetAllCapWizUsers As Boolean
        Get
            Return mGetAllCapWizUsers
        End Get
        Set(value As Boolean)
            mGetAllCapWizUsers = value
            OnPropertyChanged("GetAllCapWizUsers")
            ' UseDateRange is only the inverse of this flag, so it has to be notified here.
            OnPropertyChanged("UseDateRange")
            OnPropertyChanged("SearchDescription")
        End Set
    End Property

    Public ReadOnly Property UseDateRange As Boolean
        Get
            Return Not mGetAllCapWizUsers
        End Get
    End Property

    Public Property UpdatedMin As Date
        Get
            Return mUpdatedMin
        End Get
        Set(value As Date)
            mUpdatedMin = value
            OnPropertyChanged("UpdatedMin")
            OnPropertyChanged("SearchDescription")
            ' UpdatedMaxMinDate is derived from UpdatedMin, so it must be re-announced whenever
            ' the minimum moves.
            OnPropertyChanged("UpdatedMaxMinDate")
        End Set
    End Property

    Public ReadOnly Property UpdatedMaxMinDate As Date
        Get
            ' The earliest allowed maximum is one day after the minimum, keeping the same time of
            ' day; a minimum of Mar 3 gives Mar 4.
            Return mUpdatedMin + TimeSpan.FromDays(1)
        End Get
    End Property

    Public Property UseUpdateMax As Boolean
        Get
            ' Reports false whenever all users are selected, whatever flag was last stored.
            Return mUseUpdateMax AndAlso Not mGetAllCapWizUsers
        End Get
        Set(value As Boolean)
            mUseUpdateMax = value
            OnPropertyChanged("UseUpdateMax")
            OnPropertyChanged("SearchDescription")
        End Set
    End Property

    Public Property UpdatedMax As Date
        Get
            Return mUpdatedMax
        End Get
        Set(value As Date)
            mUpdatedMax = value
            OnPropertyChanged("UpdatedMax")
            OnPropertyChanged("SearchDescription")
        End Set
    End Property

    Public ReadOnly Property SearchDescription As String
        Get
            Const DateFormat As String = "MMM dd, yyyy"
            Dim tmpDescription As New StringBuilder
            tmpDescription.Append("Download")

            ' Both dates use the "MMM dd, yyyy" format, so Mar 3 reads as "Mar 03, 2024"-style
            ' text rather than a full timestamp.
            If GetAllCapWizUsers Then
                tmpDescription.Append(" all CQ Roll Call users")
            Else
                tmpDescription.Append(" CQRollCall users last updated on or after ")
                tmpDescription.Append(mUpdatedMin.ToString(DateFormat))
                tmpDescription.Append(" and before ")
                tmpDescription.Append(UpdatedMax.ToString(DateFormat))
            End If

            Return tmpDescription.ToString
        End Get
    End Property
End Class
