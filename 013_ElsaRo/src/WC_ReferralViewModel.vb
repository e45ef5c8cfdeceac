' Loads referral statistics for a date range into three collections: referrals, impressions and
' leads. The range can optionally be narrowed to one profile. The Populate methods append the
' manager's results to their collection. The totals and the banner and website figures re-sum
' ReferralsToShow on every read, so they reflect whatever has been loaded so far. The NameValueSet
' methods turn those totals into name/value pairs, mostly two-slice percentage splits. IncludeBots
' is forwarded to the manager, so it affects only loads made after it is set.
Imports BelreNo
Imports WelviNo

Public Class WC_ReferralViewModel
    Inherits WC_ViewModelBase

#Region "Private variables"

    Private mobj_ReferralsCollection As New WC_ObservableCollection(Of WC_Referral)
    Private mobj_ImpressionsCollection As New WC_ObservableCollection(Of WC_Referral)
    Private mobj_LeadsCollection As New WC_ObservableCollection(Of WC_Referral)

    ''' <summary>
    ''' Mirrors the manager's flag; setting it through IncludeBots keeps both values equal.
    ''' </summary>
    Private mbol_IncludeBots As Boolean = True

    Private mobj_ReferralsManager As New WC_ReferralManager

#End Region

#Region "Public properties"

    Public ReadOnly Property ReferralsCollection As WC_ObservableCollection(Of WC_Referral)
        Get
            Return mobj_ReferralsCollection
        End Get
    End Property

    Public ReadOnly Property ImpressionsCollection As WC_ObservableCollection(Of WC_Referral)
        Get
            Return mobj_ImpressionsCollection
        End Get
    End Property

    Public ReadOnly Property LeadsCollection As WC_ObservableCollection(Of WC_Referral)
        Get
            Return mobj_LeadsCollection
        End Get
    End Property

    ''' <summary>
    ''' Sum of ReferralsToShow across the impressions collection, recomputed on each read, so the
    ''' percentage methods walk the collection several times.
    ''' </summary>
    Public ReadOnly Property TotalImpressions() As Integer
        Get
            Dim intTotalImpressions As Integer = 0
            For Each obj_Impression In mobj_ImpressionsCollection
                intTotalImpressions += obj_Impression.ReferralsToShow
            Next
            Return intTotalImpressions
        End Get
    End Property

    Public ReadOnly Property TotalLeads() As Integer
        Get
            Dim intTotalLeads As Integer = 0
            For Each obj_Lead In mobj_LeadsCollection
                intTotalLeads += obj_Lead.ReferralsToShow
            Next
            Return intTotalLeads
        End Get
    End Property

    ''' <summary>
    ''' Counts only impression rows whose ReferralType equals "AD".
    ''' </summary>
    Public ReadOnly Property BannerImpressions() As Integer
        Get
            Dim intTotalBannerImpressions As Integer = 0
            For Each obj_Impression In mobj_ImpressionsCollection
                If obj_Impression.ReferralType = "AD" Then
                    intTotalBannerImpressions += obj_Impression.ReferralsToShow
                End If
            Next
            Return intTotalBannerImpressions
        End Get
    End Property

    ''' <summary>
    ''' Counts lead rows of type "AC", so it stays zero until PopulateSummmaryLeads has added rows.
    ''' </summary>
    Public ReadOnly Property BannerClicks() As Integer
        Get
            Dim intTotalBannerClicks As Integer = 0
            For Each obj_Lead In mobj_LeadsCollection
                If obj_Lead.ReferralType = "AC" Then
                    intTotalBannerClicks += obj_Lead.ReferralsToShow
                End If
            Next
            Return intTotalBannerClicks
        End Get
    End Property

    ''' <summary>
    ''' Reads the referrals collection, not the impressions collection, summing rows of type "D"; it
    ''' depends on PopulateSummmaryReferrals having been called.
    ''' </summary>
    Public ReadOnly Property WebsiteImpressions() As Integer
        Get
            Dim intTotalWebsiteImpressions As Integer = 0
            For Each obj_Impression In mobj_ReferralsCollection
                If obj_Impression.ReferralType = "D" Then
                    intTotalWebsiteImpressions += obj_Impression.ReferralsToShow
                End If
            Next
            Return intTotalWebsiteImpressions
        End Get
    End Property

    ''' <summary>
    ''' Also reads the referrals collection, summing rows of type "W".
    ''' </summary>
    Public ReadOnly Property WebsiteLeads() As Integer
        Get
            Dim intTotalWebsiteLeads As Integer = 0
            For Each obj_Impression In mobj_ReferralsCollection
                If obj_Impression.ReferralType = "W" Then
                    intTotalWebsiteLeads += obj_Impression.ReferralsToShow
                End If
            Next
            Return intTotalWebsiteLeads
        End Get
    End Property

    Public Property IncludeBots() As Boolean
        Get
            Return mbol_IncludeBots
        End Get
        Set(value As Boolean)
            mbol_IncludeBots = value
            mobj_ReferralsManager.IncludeBots = value
        End Set
    End Property

#End Region

#Region "Constructor"

    Public Sub New()

    End Sub

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Appends summary rows for the date range. The type filter is passed only together with a
    ''' nonzero ProfileID; with ProfileID 0 the manager's two-argument overload is used.
    ''' </summary>
    Public Sub PopulateSummmaryReferrals(ByVal FirstReferralDate As DateTime, ByVal LastReferralDate As DateTime, Optional ByVal ProfileID As Integer = 0, Optional ByVal referralTypes As String = "")

        If ProfileID <> 0 Then
            For Each obj_Referrals As WC_Referral In mobj_ReferralsManager.GetReferralSummaryData(FirstReferralDate, LastReferralDate, ProfileID, referralTypes)
                mobj_ReferralsCollection.Add(obj_Referrals)
            Next
        Else
            For Each obj_Referrals As WC_Referral In mobj_ReferralsManager.GetReferralSummaryData(FirstReferralDate, LastReferralDate)
                mobj_ReferralsCollection.Add(obj_Referrals)
            Next
        End If

    End Sub

    ''' <summary>
    ''' The default type list is a comma-separated set of single-quoted codes. It reaches the
    ''' manager only together with a nonzero ProfileID. "AD" in this list is the type
    ''' BannerImpressions counts.
    ''' </summary>
    Public Sub PopulateSummmaryImpressions(ByVal FirstReferralDate As DateTime, ByVal LastReferralDate As DateTime, Optional ByVal ProfileID As Integer = 0, Optional ByVal ReferralTypes As String = "'BD','BV','CV','D','ND','LV','SD','SM','DV','AD'")

        If ProfileID <> 0 Then
            For Each obj_Referrals As WC_Referral In mobj_ReferralsManager.GetImpressionSummaryData(FirstReferralDate, LastReferralDate, ProfileID, ReferralTypes)
                mobj_ImpressionsCollection.Add(obj_Referrals)
            Next
        Else
            For Each obj_Referrals As WC_Referral In mobj_ReferralsManager.GetReferralSummaryData(FirstReferralDate, LastReferralDate)
                mobj_ImpressionsCollection.Add(obj_Referrals)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for leads; the default list includes "AC", the type BannerClicks sums.
    ''' </summary>
    Public Sub PopulateSummmaryLeads(ByVal FirstReferralDate As DateTime, ByVal LastReferralDate As DateTime, Optional ByVal ProfileID As Integer = 0, Optional ByVal ReferralTypes As String = "'AC','CD','E','F','M','SC','W','LW','LD','LE','SNFB','SNTW','SNLI','SNPN','SNBL','SNYT','SNFL','SNPC','SNYP','SNOT','SNGP','SNIG','SNFS'")

        If ProfileID <> 0 Then
            For Each obj_Referrals As WC_Referral In mobj_ReferralsManager.GetLeadSummaryData(FirstReferralDate, LastReferralDate, ProfileID, ReferralTypes)
                mobj_LeadsCollection.Add(obj_Referrals)
            Next
        Else
            For Each obj_Referrals As WC_Referral In mobj_ReferralsManager.GetLeadSummaryData(FirstReferralDate, LastReferralDate)
                mobj_LeadsCollection.Add(obj_Referrals)
            Next
        End If

    End Sub

    ''' <summary>
    ''' With ProfileID 0 the empty list is returned without calling the manager; otherwise the
    ''' manager's list replaces it.
    ''' </summary>
    Public Function GetReferralsByMonth(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date, Optional ByVal ProfileID As Integer = 0) As WC_NamedList(Of WC_NameValue)

        Dim lst_Referrals As New WC_NamedList(Of WC_NameValue)

        If ProfileID <> 0 Then
            lst_Referrals = mobj_ReferralsManager.GetReferralTotalsByMonth(FirstReferralDate, LastReferralDate, ProfileID)
        End If

        Return lst_Referrals

    End Function

    ''' <summary>
    ''' One pair per loaded referral row, named by its description with the count as text; rows that
    ''' share a description are not merged.
    ''' </summary>
    Public Function GetReferralsByTypeNameValueSet() As WC_NamedList(Of WC_NameValue)

        Dim obj_NameValueSet As New WC_NamedList(Of WC_NameValue)
        For Each obj_Referral As WC_Referral In ReferralsCollection

            Dim obj_NameValue As New WC_NameValue

            obj_NameValue.Name = obj_Referral.ReferralTypeDescription
            obj_NameValue.Value = obj_Referral.ReferralsToShow.ToString

            obj_NameValueSet.Add(obj_NameValue)

        Next

        Return obj_NameValueSet

    End Function

    ''' <summary>
    ''' Two-slice split of leads against impressions. Example: 25 leads and 200 impressions give 25
    ''' / 200 * 100 = 12.5 for the first pair and 100 - 12.5 = 87.5 for the second.
    ''' </summary>
    Public Function GetLeadVsTotalImpressionNameValueSet() As WC_NamedList(Of WC_NameValue)
        Dim obj_NameValueSet As New WC_NamedList(Of WC_NameValue)
        Dim PercentageOfLeads As New WC_NameValue
        Dim PercentageNotLeads As New WC_NameValue

        PercentageOfLeads.Name = "Impressions"
        ' The / operator yields a Double, so the integer counts are not truncated. With no
        ' impressions the share is 0 rather than a division by zero.
        PercentageOfLeads.Value = If(TotalImpressions > 0, Math.Round((TotalLeads / TotalImpressions) * 100, 2), 0)

        PercentageNotLeads.Name = "Total"
        ' A zero share makes the remainder a full 100.
        If PercentageOfLeads.Value = 0 Then
            PercentageNotLeads.Value = 100
        Else
            PercentageNotLeads.Value = If(TotalImpressions > 0, (100 - Math.Round((TotalLeads / TotalImpressions) * 100, 2)).ToString, "0")
        End If

        obj_NameValueSet.Add(PercentageOfLeads)
        obj_NameValueSet.Add(PercentageNotLeads)

        Return obj_NameValueSet
    End Function

    ''' <summary>
    ''' Banner share of impressions, clamped to the range 0 to 100. Example: 30 banner impressions
    ''' out of 120 give 25, and the remainder is 75.
    ''' </summary>
    Public Function GetBannerVsTotalImpressionNameValueSet() As WC_NamedList(Of WC_NameValue)
        Dim obj_NameValueSet As New WC_NamedList(Of WC_NameValue)
        Dim PercentageOfBanner As New WC_NameValue
        Dim PercentageNotBanner As New WC_NameValue

        PercentageOfBanner.Name = "Banner"
        PercentageOfBanner.Value = If(TotalImpressions > 0, Math.Round((BannerImpressions / TotalImpressions) * 100, 2), 0)

        If PercentageOfBanner.Value > 100 Then
            PercentageOfBanner.Value = 100
        ElseIf PercentageOfBanner.Value < 0 Then
            PercentageOfBanner.Value = 0
        End If

        PercentageNotBanner.Name = "Total"
        If PercentageOfBanner.Value = 0 Then
            PercentageNotBanner.Value = 100
        Else
            PercentageNotBanner.Value = If(TotalImpressions > 0, (100 - Math.Round((BannerImpressions / TotalImpressions) * 100, 2)).ToString, "0")
        End If

        obj_NameValueSet.Add(PercentageOfBanner)
        obj_NameValueSet.Add(PercentageNotBanner)

        Return obj_NameValueSet
    End Function

    ''' <summary>
    ''' Share of "D" referrals against impressions. The numerator comes from the referrals
    ''' collection and the denominator from the impressions collection, so the ratio is not bounded
    ''' by 100, and the clamp caps it. Example: 45 out of 60 gives 75 and a remainder of 25.
    ''' </summary>
    Public Function GetDirectoryVsTotalImpressionNameValueSet() As WC_NamedList(Of WC_NameValue)
        Dim obj_NameValueSet As New WC_NamedList(Of WC_NameValue)
        Dim PercentageOfDirectory As New WC_NameValue
        Dim PercentageNotDirectory As New WC_NameValue

        PercentageOfDirectory.Name = "Directory"
        ' A zero total yields 0 instead of dividing.
        PercentageOfDirectory.Value = If(TotalImpressions <> 0, Math.Round((WebsiteImpressions / TotalImpressions) * 100, 2), 0)

        If PercentageOfDirectory.Value > 100 Then
            PercentageOfDirectory.Value = 100
        ElseIf PercentageOfDirectory.Value < 0 Then
            PercentageOfDirectory.Value = 0
        End If

        PercentageNotDirectory.Name = "Total"
        If PercentageOfDirectory.Value = 0 Then
            PercentageNotDirectory.Value = 100
        Else
            ' The remainder is taken from the clamped value, so the two slices total 100.
            PercentageNotDirectory.Value = (100 - PercentageOfDirectory.Value).ToString
        End If

        obj_NameValueSet.Add(PercentageOfDirectory)
        obj_NameValueSet.Add(PercentageNotDirectory)

        Return obj_NameValueSet
    End Function

#End Region

End Class
