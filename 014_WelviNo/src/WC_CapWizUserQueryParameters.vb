''' <summary>
''' Bundles the filters for one user query: three optional update times and a starting position.
''' Nullable(Of Date) lets each time filter be left out entirely, with HasValue False, instead of
''' being forced to a default date.
''' </summary>
Public Class WC_CapWizUserQueryParameters

#Region "Member Variables"
    Private _UpdatedSince As Nullable(Of Date)
    Private _UpdatedMin As Nullable(Of Date)
    Private _UpdatedMax As Nullable(Of Date)
    ''' <summary>
    ''' Unlike the dates, Start cannot be left unset: a new instance reports 0.
    ''' </summary>
    Private _Start As Integer = 0
#End Region

    Public Property UpdatedSince As Nullable(Of Date)
        Get
            Return _UpdatedSince
        End Get
        Set(value As Nullable(Of Date))
            _UpdatedSince = value
        End Set
    End Property

    Public Property UpdatedMin As Nullable(Of Date)
        Get
            Return _UpdatedMin
        End Get
        Set(value As Nullable(Of Date))
            _UpdatedMin = value
        End Set
    End Property

    Public Property UpdatedMax As Nullable(Of Date)
        Get
            Return _UpdatedMax
        End Get
        Set(value As Nullable(Of Date))
            _UpdatedMax = value
        End Set
    End Property

    Public Property Start As Integer
        Get
            Return _Start
        End Get
        Set(value As Integer)
            _Start = value
        End Set
    End Property
End Class
