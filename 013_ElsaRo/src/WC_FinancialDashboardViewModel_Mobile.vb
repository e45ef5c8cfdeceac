' Builds the mobile financial dashboard by creating a fresh dashboard object and passing it
' through two manager calls, month-to-date revenue and then month-to-date cash. Each call receives
' the dashboard returned by the previous step.
Imports WelviNo
Imports BelreNo

Public Class WC_FinancialDashboardViewModel_Mobile
    Private mobj_FinancialDashboard As WC_FinancialDashboard_Mobile
    Private mobj_FinancialDashboardManager As WC_FinancialDashboardManager_Mobile

    Public Property FinancialDashboard As WC_FinancialDashboard_Mobile
        Get
            Return mobj_FinancialDashboard
        End Get
        Set(value As WC_FinancialDashboard_Mobile)
            mobj_FinancialDashboard = value
        End Set
    End Property

    Public Function GetMobileFinancialDashboardData() As WC_FinancialDashboard_Mobile
        ' A new manager and a new dashboard are created on every call, so earlier results are
        ' discarded.
        mobj_FinancialDashboardManager = New WC_FinancialDashboardManager_Mobile
        mobj_FinancialDashboard = New WC_FinancialDashboard_Mobile

        mobj_FinancialDashboard = mobj_FinancialDashboardManager.GetMonthToDateRevenueTotal(mobj_FinancialDashboard)
        ' Receives the result of the revenue call, so both totals end up on the returned
        ' dashboard.
        mobj_FinancialDashboard = mobj_FinancialDashboardManager.GetMonthToDateCashTotal(mobj_FinancialDashboard)

        Return mobj_FinancialDashboard
    End Function

End Class
