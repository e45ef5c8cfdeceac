''' <summary>
''' The report menu texts that the main menu shows or hides by product licence, built from the
''' report metadata (WC_ReportMeta: CurrentMenuText, the HideForSyvaTix* flags and the category tags).
''' </summary>
Public Class WC_ReportListBuilder

    Private Shared Function GetReports() As List(Of WelviNo.WC_ReportMeta)
        Dim lst As List(Of WelviNo.WC_ReportMeta) = New BelreNo.WC_ReportMetaManager().GetActiveReportsMetaDataFromCache()
        Return If(lst, New List(Of WelviNo.WC_ReportMeta))
    End Function

    Private Shared Function MenuNames(Reports As IEnumerable(Of WelviNo.WC_ReportMeta)) As List(Of String)
        Return Reports.Where(Function(r) Not String.IsNullOrWhiteSpace(r.CurrentMenuText)).Select(Function(r) r.CurrentMenuText).Distinct().ToList()
    End Function

    ''' <summary>
    ''' The reports tagged with a category whose name holds TagText (any case).
    ''' </summary>
    Private Shared Function MenuNamesTagged(TagText As String) As List(Of String)
        Return MenuNames(GetReports().Where(Function(r) r.Tags IsNot Nothing AndAlso r.Tags.Any(Function(t) t.Tag IsNot Nothing AndAlso t.Tag.IndexOf(TagText, StringComparison.OrdinalIgnoreCase) >= 0)))
    End Function

    Public Shared Function GetAccelerateReportsToHideMenuNameList() As List(Of String)
        Return MenuNames(GetReports().Where(Function(r) r.HideForSyvaTixAccelerate))
    End Function

    Public Shared Function GetCoreReportsToHideMenuNameList() As List(Of String)
        Return MenuNames(GetReports().Where(Function(r) r.HideForSyvaTixCore))
    End Function

    Public Shared Function GetUnifyReportsToHideMenuNameList() As List(Of String)
        Return MenuNames(GetReports().Where(Function(r) r.HideForSyvaTixUnify))
    End Function

    Public Shared Function GetSalesOpportunitiesReportsMenuNameList() As List(Of String)
        Return MenuNamesTagged("Sales Opportunit")
    End Function

    Public Shared Function GetCertificationReportsMenuNameList() As List(Of String)
        Return MenuNamesTagged("Certification")
    End Function

    Public Shared Function GetProjectReportsMenuNameList() As List(Of String)
        Return MenuNamesTagged("Project")
    End Function

End Class
