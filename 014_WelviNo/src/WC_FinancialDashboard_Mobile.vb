''' <summary>
''' Carries revenue and cash figures for a dashboard as plain values, each split into MTD, YTD and
''' YOY groups plus two year-to-month totals. Nothing is computed here: percentages and colors are
''' stored exactly as given, so the caller must keep each percent consistent with its amount and
''' budget and choose each color. The class has no base type, and its setters raise no change
''' notification, unlike the other data classes here.
''' </summary>
Public Class WC_FinancialDashboard_Mobile

    ''' <summary>
    ''' Every Double field starts at 0, so a figure that was never set looks the same as a real
    ''' zero.
    ''' </summary>
    Private mdbl_RevenueMTDBudget As Double = 0
    Private mdbl_RevenueMTDAmt As Double = 0
    Private mdbl_RevenueMTDPct As Double = 0
    ''' <summary>
    ''' Colors are opaque strings; no format is checked or converted.
    ''' </summary>
    Private mstr_RevenueMTDColor As String = ""

    Private mdbl_RevenueYTDBudget As Double = 0
    Private mdbl_RevenueYTDAmt As Double = 0
    Private mdbl_RevenueYTDPct As Double = 0
    Private mstr_RevenueYTDColor As String = ""

    Private mdbl_RevenueYOYAmt As Double = 0
    Private mdbl_RevenueYOYPct As Double = 0
    Private mstr_RevenueYOYColor As String = 0

    ''' <summary>
    ''' The two year-to-month totals are kept side by side, with no comparison between them computed
    ''' here.
    ''' </summary>
    Private mdbl_RevenueLastYearToMonth As Double = 0
    Private mdbl_RevenueYearToMonth As Double = 0

    Private mdbl_CashMTDBudget As Double = 0
    Private mdbl_CashMTDAmt As Double = 0
    Private mdbl_CashMTDPct As Double = 0
    Private mstr_CashMTDColor As String = ""

    Private mdbl_CashYTDBudget As Double = 0
    Private mdbl_CashYTDAmt As Double = 0
    Private mdbl_CashYTDPct As Double = 0
    Private mstr_CashYTDColor As String = ""

    Private mdbl_CashYOYAmt As Double = 0
    Private mdbl_CashYOYPct As Double = 0
    Private mstr_CashYOYColor As String = 0

    Private mdbl_CashLastYearToMonth As Double = 0
    Private mdbl_CashYearToMonth As Double = 0

#Region "Revenue"
    ''' <summary>
    ''' Property names spell out Amount and Percent while the fields use Amt and Pct, so a renamed
    ''' field must be updated in both accessors.
    ''' </summary>
    Public Property RevenueMTDBudget As Double
        Set(ByVal value As Double)
            mdbl_RevenueMTDBudget = value
        End Set
        Get
            Return mdbl_RevenueMTDBudget
        End Get
    End Property
    Public Property RevenueMTDAmount As Double
        Set(ByVal value As Double)
            mdbl_RevenueMTDAmt = value
        End Set
        Get
            Return mdbl_RevenueMTDAmt
        End Get
    End Property
    ''' <summary>
    ''' Setting the amount or the budget never updates this value; the percent scale, fraction or
    ''' whole percent, is whatever the caller stores.
    ''' </summary>
    Public Property RevenueMTDPercent As Double
        Set(ByVal value As Double)
            mdbl_RevenueMTDPct = value
        End Set
        Get
            Return mdbl_RevenueMTDPct
        End Get
    End Property
    ''' <summary>
    ''' Returned exactly as stored, and empty until set.
    ''' </summary>
    Public Property RevenueMTDColor As String
        Set(ByVal value As String)
            mstr_RevenueMTDColor = value
        End Set
        Get
            Return mstr_RevenueMTDColor
        End Get
    End Property

    Public Property RevenueYTDBudget As Double
        Set(ByVal value As Double)
            mdbl_RevenueYTDBudget = value
        End Set
        Get
            Return mdbl_RevenueYTDBudget
        End Get
    End Property
    Public Property RevenueYTDAmount As Double
        Set(ByVal value As Double)
            mdbl_RevenueYTDAmt = value
        End Set
        Get
            Return mdbl_RevenueYTDAmt
        End Get
    End Property
    Public Property RevenueYTDPercent As Double
        Set(ByVal value As Double)
            mdbl_RevenueYTDPct = value
        End Set
        Get
            Return mdbl_RevenueYTDPct
        End Get
    End Property
    Public Property RevenueYTDColor As String
        Set(ByVal value As String)
            mstr_RevenueYTDColor = value
        End Set
        Get
            Return mstr_RevenueYTDColor
        End Get
    End Property

    ''' <summary>
    ''' The YOY group has no budget, only an amount, a percent and a color.
    ''' </summary>
    Public Property RevenueYOYAmount As Double
        Set(ByVal value As Double)
            mdbl_RevenueYOYAmt = value
        End Set
        Get
            Return mdbl_RevenueYOYAmt
        End Get
    End Property
    Public Property RevenueYOYPercent As Double
        Set(ByVal value As Double)
            mdbl_RevenueYOYPct = value
        End Set
        Get
            Return mdbl_RevenueYOYPct
        End Get
    End Property
    Public Property RevenueYOYColor As String
        Set(ByVal value As String)
            mstr_RevenueYOYColor = value
        End Set
        Get
            Return mstr_RevenueYOYColor
        End Get
    End Property

    ''' <summary>
    ''' Independent of RevenueYearToMonth; neither value is derived from the MTD or YTD figures.
    ''' </summary>
    Public Property RevenueLastYearToMonth As Double
        Set(ByVal value As Double)
            mdbl_RevenueLastYearToMonth = value
        End Set
        Get
            Return mdbl_RevenueLastYearToMonth
        End Get
    End Property
    Public Property RevenueYearToMonth As Double
        Set(ByVal value As Double)
            mdbl_RevenueYearToMonth = value
        End Set
        Get
            Return mdbl_RevenueYearToMonth
        End Get
    End Property

#End Region

#Region "Cash"
    ''' <summary>
    ''' Cash mirrors the Revenue region property for property; adding a figure to one region leaves
    ''' the other unchanged.
    ''' </summary>
    Public Property CashMTDBudget As Double
        Set(ByVal value As Double)
            mdbl_CashMTDBudget = value
        End Set
        Get
            Return mdbl_CashMTDBudget
        End Get
    End Property
    Public Property CashMTDAmount As Double
        Set(ByVal value As Double)
            mdbl_CashMTDAmt = value
        End Set
        Get
            Return mdbl_CashMTDAmt
        End Get
    End Property
    ''' <summary>
    ''' Like its revenue counterpart, this is stored as given and not recomputed from CashMTDAmount
    ''' and CashMTDBudget.
    ''' </summary>
    Public Property CashMTDPercent As Double
        Set(ByVal value As Double)
            mdbl_CashMTDPct = value
        End Set
        Get
            Return mdbl_CashMTDPct
        End Get
    End Property
    Public Property CashMTDColor As String
        Set(ByVal value As String)
            mstr_CashMTDColor = value
        End Set
        Get
            Return mstr_CashMTDColor
        End Get
    End Property

    ''' <summary>
    ''' YTD values are kept apart from the MTD ones; nothing here adds MTD amounts into YTD.
    ''' </summary>
    Public Property CashYTDBudget As Double
        Set(ByVal value As Double)
            mdbl_CashYTDBudget = value
        End Set
        Get
            Return mdbl_CashYTDBudget
        End Get
    End Property
    Public Property CashYTDAmount As Double
        Set(ByVal value As Double)
            mdbl_CashYTDAmt = value
        End Set
        Get
            Return mdbl_CashYTDAmt
        End Get
    End Property
    Public Property CashYTDPercent As Double
        Set(ByVal value As Double)
            mdbl_CashYTDPct = value
        End Set
        Get
            Return mdbl_CashYTDPct
        End Get
    End Property
    Public Property CashYTDColor As String
        Set(ByVal value As String)
            mstr_CashYTDColor = value
        End Set
        Get
            Return mstr_CashYTDColor
        End Get
    End Property

    ''' <summary>
    ''' Stored independently of the year-to-month totals below, so the caller must keep them
    ''' consistent.
    ''' </summary>
    Public Property CashYOYAmount As Double
        Set(ByVal value As Double)
            mdbl_CashYOYAmt = value
        End Set
        Get
            Return mdbl_CashYOYAmt
        End Get
    End Property
    Public Property CashYOYPercent As Double
        Set(ByVal value As Double)
            mdbl_CashYOYPct = value
        End Set
        Get
            Return mdbl_CashYOYPct
        End Get
    End Property
    Public Property CashYOYColor As String
        Set(ByVal value As String)
            mstr_CashYOYColor = value
        End Set
        Get
            Return mstr_CashYOYColor
        End Get
    End Property

    Public Property CashLastYearToMonth As Double
        Set(ByVal value As Double)
            mdbl_CashLastYearToMonth = value
        End Set
        Get
            Return mdbl_CashLastYearToMonth
        End Get
    End Property
    ''' <summary>
    ''' Last of the mirrored pair; like the others, a plain stored Double with no validation.
    ''' </summary>
    Public Property CashYearToMonth As Double
        Set(ByVal value As Double)
            mdbl_CashYearToMonth = value
        End Set
        Get
            Return mdbl_CashYearToMonth
        End Get
    End Property

#End Region

End Class
