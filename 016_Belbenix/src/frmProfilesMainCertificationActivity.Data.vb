' Loads a profile's certifications, their requirements and its CEU activities through a Web API
' client into lists owned by the form, which back BindingSources and grids. Setting ProfileId runs
' Reload. Reload refills the lists, links each activity to its credit type and source, builds one
' row per held certification, re-sorts the rows, refreshes the bindings and selects the first row.
' UpdateActivityCountOnRequirements totals CEUs for each requirement against the selected
' certification's dates. The sort keeps its column and direction in fields between calls.
Imports System.ComponentModel
Imports WelviNo
Imports TeltaTia
Imports SyvaLio

''' <summary>The kinds of certification activity the CEU tab records (TeltaTia.WC_CertificationActivity.ActivityTypeEnum).</summary>
Public Enum eCertificationActivityType As Integer
    ''' <summary>
    ''' Each member takes its value from the TeltaTia enum, so a cast between the two enums keeps
    ''' the same meaning.
    ''' </summary>
    None = TeltaTia.WC_CertificationActivity.ActivityTypeEnum.None
    CertificationDate = TeltaTia.WC_CertificationActivity.ActivityTypeEnum.CertificationDate
    CertificationReinstated = TeltaTia.WC_CertificationActivity.ActivityTypeEnum.CertificationReinstated
    ''' <summary>A continuing-education activity that earns credit.</summary>
    Activity = TeltaTia.WC_CertificationActivity.ActivityTypeEnum.EarnedCredit
End Enum

''' <summary>
''' Loading of the certifications tab: the profile's certifications with their types and requirements,
''' and its CEU activities, read through the Web API; setting ProfileId loads them.
''' </summary>
Partial Public Class frmProfilesMainCertificationActivity

    Public Sub New()
        InitializeComponent()
        ' These lists are created once and after that are only cleared and refilled, because the
        ' BindingSources below hold these exact instances; assigning a new list would leave a grid
        ' bound to stale data.
        mlst_CertificationTypeDataRows = New List(Of CertificationTypeDataRow)
        mlst_CertificationTypes = New List(Of WC_CertificationType)
        mlst_ProfileCertifications = New List(Of WC_ProfileCertificationType)
        mlst_CertificationRequirements = New List(Of WC_CertificationRequirement)
        mlst_CEUCertificationActivities = New List(Of TeltaTia.WC_CertificationActivity)
        mlst_CECreditTypes = New List(Of TeltaTia.WC_CE_CreditType)
        mlst_CertificationActivitySources = New List(Of WC_CertificationActivitySource)
        bsCertificationTypeDataRows = New BindingSource With {.DataSource = mlst_CertificationTypeDataRows}
        bsCertificationRequirements = New BindingSource With {.DataSource = mlst_CertificationRequirements}
        bsCEUCertificationActivities = New BindingSource With {.DataSource = mlst_CEUCertificationActivities}
        bsCE_CreditTypes = New BindingSource With {.DataSource = mlst_CECreditTypes}
        ' With generation off, the grids show only the columns defined on the form.
        dgProfileCertifications.AutoGenerateColumns = False
        dgCertificationRequirements.AutoGenerateColumns = False
        dgCEUCertificationActivities.AutoGenerateColumns = False
        dgProfileCertifications.DataSource = bsCertificationTypeDataRows
        dgCertificationRequirements.DataSource = bsCertificationRequirements
        dgCEUCertificationActivities.DataSource = bsCEUCertificationActivities
    End Sub

    ''' <summary>The profile shown; setting it loads the tab.</summary>
    Public Property ProfileId() As Integer
        Get
            Return mint_ProfileId
        End Get
        Set(ByVal value As Integer)
            mint_ProfileId = value
            Reload()
        End Set
    End Property

    ''' <summary>The certification types the profile does not hold yet.</summary>
    Public ReadOnly Property AvailableCertificationTypes() As List(Of WC_CertificationType)
        Get
            ' Types are matched by CertificationTypeID. For example, with types 1, 2 and 3 and the
            ' profile holding 2, the result is 1 and 3.
            Dim held = mlst_ProfileCertifications.Select(Function(pc) pc.CertificationTypeID).ToList
            Return mlst_CertificationTypes.Where(Function(ct) Not held.Contains(ct.CertificationTypeID)).ToList
        End Get
    End Property

    ''' <summary>Reads everything the tab shows again; a failure shows the tab's "try again" panel.</summary>
    Public Sub Reload()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' All five reads finish before any list is cleared, so an exception during the reads
            ' leaves the previous data in place.
            Using client As New WebAPIClient()
                Dim lstTypes = New CertificationTypeClient(client.HttpClient).Get().ToList
                ' Profile certifications and activities are fetched in full and then filtered on
                ' the client to mint_ProfileId.
                Dim lstProfileCerts = client.ProfileCertificationTypes.Get().Where(Function(pc) pc.ProfileId = mint_ProfileId).ToList
                Dim lstActivities = client.CertificationActivities.Get().Where(Function(a) a.ProfileId = mint_ProfileId).ToList
                Dim lstCreditTypes = New CE_CreditTypeClient(client.HttpClient).Get().ToList
                Dim lstSources = New CertificationActivitySourceClient(client.HttpClient).Get().ToList

                mlst_CertificationTypes.Clear() : mlst_CertificationTypes.AddRange(lstTypes)
                mlst_ProfileCertifications.Clear() : mlst_ProfileCertifications.AddRange(lstProfileCerts)
                mlst_CECreditTypes.Clear() : mlst_CECreditTypes.AddRange(lstCreditTypes)
                mlst_CertificationActivitySources.Clear() : mlst_CertificationActivitySources.AddRange(lstSources)
                mlst_CEUCertificationActivities.Clear() : mlst_CEUCertificationActivities.AddRange(lstActivities)
                ' FirstOrDefault leaves CE_CreditType as Nothing when no credit type matches, and
                ' an activity without a source id keeps whatever source it already had.
                For Each activity In mlst_CEUCertificationActivities
                    activity.CE_CreditType = mlst_CECreditTypes.FirstOrDefault(Function(ct) ct.CECreditTypeID = activity.CECreditTypeID)
                    If activity.CertificationActivitySourceID.HasValue Then
                        activity.CertificationActivitySource = mlst_CertificationActivitySources.FirstOrDefault(Function(s) s.CertificationActivitySourceID = activity.CertificationActivitySourceID.Value)
                    End If
                Next
            End Using

            mlst_CertificationTypeDataRows.Clear()
            For Each pc In mlst_ProfileCertifications
                ' A row is added even when its type id is unknown; the row then gets Nothing as
                ' its type.
                mlst_CertificationTypeDataRows.Add(New CertificationTypeDataRow(mlst_CertificationTypes.FirstOrDefault(Function(ct) ct.CertificationTypeID = pc.CertificationTypeID), pc))
            Next
            ' Called without a name, so it re-sorts ascending on the remembered column, or leaves
            ' the order as loaded if no column was sorted yet.
            SortProfileCertifications()
            tblNoCertificationTypesContainer.Visible = False
            tblNoCEUsContainer.Visible = False
            ' ResetBindings(False) tells the bound grids that the list contents changed but their
            ' shape did not.
            bsCertificationTypeDataRows.ResetBindings(False)
            bsCEUCertificationActivities.ResetBindings(False)
            HandleCEUCertificationActivities_ListChange()
            ' Passes Nothing when the profile holds no certifications.
            SelectCertificationTypeDataRow(If(mlst_CertificationTypeDataRows.Count > 0, mlst_CertificationTypeDataRows(0), Nothing))
        Catch ex As Exception
            ' Any failure in the reads or in rebuilding the rows shows both panels, and by then
            ' some lists may already be refilled.
            tblNoCertificationTypesContainer.Visible = True
            tblNoCEUsContainer.Visible = True
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Same toggle, blank-name and unknown-column rules as the requirements sort.</summary>
    Private Sub SortProfileCertifications(Optional ByVal PropertyName As String = Nothing)
        ' Naming the current column while it is ascending flips it to descending. Any other name,
        ' or the current column while descending, sorts ascending, so repeated clicks alternate:
        ' ascending, descending, ascending.
        Dim direction As ListSortDirection = ListSortDirection.Ascending
        If Not String.IsNullOrWhiteSpace(PropertyName) AndAlso PropertyName = mstr_dgProfileCertificationSortPropertyName AndAlso mint_dgProfileCertificationSortDirection = ListSortDirection.Ascending Then
            direction = ListSortDirection.Descending
        End If
        ' A blank name falls back to the remembered column, and with none remembered nothing is
        ' sorted.
        Dim strPropertyName As String = If(String.IsNullOrWhiteSpace(PropertyName), mstr_dgProfileCertificationSortPropertyName, PropertyName)
        If String.IsNullOrWhiteSpace(strPropertyName) Then Exit Sub
        ' The column is resolved by reflection on the row's public properties; an unknown name
        ' exits and leaves the order and the remembered state unchanged.
        Dim prop = GetType(CertificationTypeDataRow).GetProperty(strPropertyName)
        If prop Is Nothing Then Exit Sub

        Dim q As IEnumerable(Of CertificationTypeDataRow)
        If direction = ListSortDirection.Ascending Then
            ' Keys are read through reflection, so the property's value type decides how rows
            ' compare.
            q = mlst_CertificationTypeDataRows.OrderBy(Function(r) prop.GetValue(r, Nothing))
        Else
            q = mlst_CertificationTypeDataRows.OrderByDescending(Function(r) prop.GetValue(r, Nothing))
        End If
        mint_dgProfileCertificationSortDirection = direction
        mstr_dgProfileCertificationSortPropertyName = strPropertyName
        ' The query reads mlst_CertificationTypeDataRows lazily, so it must be materialized before
        ' Clear, or the sorted result would be empty.
        Dim lstSorted = q.ToList
        mlst_CertificationTypeDataRows.Clear()
        mlst_CertificationTypeDataRows.AddRange(lstSorted)
    End Sub

    ''' <summary>
    ''' Counts, for each requirement shown, the CEUs of its credit type that the profile earned since the
    ''' selected certification began (or was reinstated): those still valid now, and those still valid
    ''' when the certification expires.
    ''' </summary>
    Private Sub UpdateActivityCountOnRequirements()
        Dim selected As CertificationTypeDataRow = Nothing
        ' The grid's selected row wins; with no selection the first row is used.
        If dgProfileCertifications.SelectedRows.Count > 0 Then selected = TryCast(dgProfileCertifications.SelectedRows(0).DataBoundItem, CertificationTypeDataRow)
        If selected Is Nothing AndAlso mlst_CertificationTypeDataRows.Count > 0 Then selected = mlst_CertificationTypeDataRows(0)
        ' With no certification date, the start stays at Date.MinValue so every activity of the
        ' credit type counts; with no expiration, the expiry test below counts every activity.
        Dim dteStart As Date = Date.MinValue
        Dim dteExpires As Date? = Nothing
        If selected IsNot Nothing AndAlso selected.ProfileCertification IsNot Nothing Then
            If selected.ProfileCertification.CertificationDate.HasValue Then dteStart = selected.ProfileCertification.CertificationDate.Value
            ' The later of the certification and reinstatement dates starts the window, so
            ' activities earned before a reinstatement no longer count.
            If selected.ProfileCertification.ReinstatedDate.HasValue AndAlso selected.ProfileCertification.ReinstatedDate.Value > dteStart Then dteStart = selected.ProfileCertification.ReinstatedDate.Value
            dteExpires = selected.ProfileCertification.ExpirationDate
        End If
        For Each requirement In mlst_CertificationRequirements
            ' An activity qualifies when its credit type matches the requirement and its
            ' ActivityDate is on or after the start; the two totals below both draw from this set.
            Dim lstActivities = mlst_CEUCertificationActivities.Where(Function(a) a.CECreditTypeID = requirement.CECreditTypeID AndAlso a.ActivityDate >= dteStart).ToList
            requirement.NumberOfUnitsEarned = lstActivities.Where(Function(a) Not a.Expired).Sum(Function(a) a.CEUs)
            ' An activity counts if it never expires, if the certification has no expiration, or
            ' if it stays valid at least until the certification expires; one that expires on the
            ' same day as the certification still counts.
            requirement.NumberOfUnitsEarnedWhenCertificationExpires = lstActivities.Where(Function(a) Not a.ExpirationDate.HasValue OrElse Not dteExpires.HasValue OrElse a.ExpirationDate.Value >= dteExpires.Value).Sum(Function(a) a.CEUs)
        Next
        ' The requirements are edited in place, so the binding is reset to show the new totals.
        bsCertificationRequirements.ResetBindings(False)
    End Sub

    ''' <summary>Fits the columns of a grid to their contents.</summary>
    Private Sub AutoAdjustDataGridViewColumns(ByVal Grid As DataGridView)
        ' Returns without resizing for Nothing or a grid with no columns.
        If Grid Is Nothing OrElse Grid.Columns.Count = 0 Then Exit Sub
        ' DisplayedCells sizes the columns to the rows currently visible, not to every row.
        Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

End Class
