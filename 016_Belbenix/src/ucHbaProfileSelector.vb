' This user control shows five checked lists of profile criteria, all filled from the web API when
' the control loads. Each Selected property reads back the Code of every checked item in its list.
' HasSelections is True when any of those five lists is non-empty. Before Load has run, the lists
' have no items, so every Selected property returns an empty list.
Imports TeltaTia.Vertical.HBA
Imports SyvaLio

Public Class ucHbaProfileSelector


    Public ReadOnly Property HasSelections() As Boolean
        Get
            Dim hasAnySelections As Boolean = False
            ' Or (not OrElse) evaluates all five getters, building each list even after one is
            ' found non-empty. For example, if only one business activity is checked, the first
            ' count is 0, the second is 1, and the result is True.
            If SelectedMembershipTypeIds.Count > 0 Or SelectedBusinessActivitiyIds.Count > 0 Or SelectedMembershipStatuses.Count > 0 Or SelectedDollarVolumeIds.Count > 0 Or SelectedNumberOfUnitIds.Count > 0 Then
                hasAnySelections = True
            End If
            Return hasAnySelections
        End Get
    End Property

    Public ReadOnly Property SelectedMembershipTypeIds() As List(Of Integer)
        Get
            Dim selMembershipIds As New List(Of Integer)
            Dim checkedMemberships As CheckedListBox.CheckedItemCollection = chklstMembershipTypes.CheckedItems

            If checkedMemberships IsNot Nothing Then
                If checkedMemberships.Count > 0 Then
                    ' item is typed Object, so Code is resolved by late binding. Its value is
                    ' converted to Integer when added, and this fails at runtime if an item has no
                    ' Code or a non-numeric one.
                    For Each item In checkedMemberships
                        selMembershipIds.Add(item.Code)
                    Next
                End If

            End If

            Return selMembershipIds
        End Get
    End Property

    Public ReadOnly Property SelectedBusinessActivitiyIds() As List(Of String)
        Get
            Dim selBusActivityIds As New List(Of String)
            Dim checkedBusActivities As CheckedListBox.CheckedItemCollection = chklstBusinessActivities.CheckedItems

            If checkedBusActivities IsNot Nothing Then
                If checkedBusActivities.Count > 0 Then
                    For Each item In checkedBusActivities
                        ' Business activity codes are strings, unlike the other four lists, which
                        ' hold integer codes.
                        selBusActivityIds.Add(item.Code)
                    Next
                End If

            End If

            Return selBusActivityIds
        End Get
    End Property

    Public ReadOnly Property SelectedMembershipStatuses() As List(Of Integer)
        Get
            Dim selIds As New List(Of Integer)
            Dim checkedItems As CheckedListBox.CheckedItemCollection = chklstMembershipStatus.CheckedItems

            ' A list with no checked items still returns a new empty list, never Nothing, so
            ' callers can read Count directly.
            If checkedItems IsNot Nothing Then
                If checkedItems.Count > 0 Then
                    For Each item In checkedItems
                        selIds.Add(item.Code)
                    Next
                End If

            End If

            Return selIds
        End Get
    End Property

    Public ReadOnly Property SelectedDollarVolumeIds() As List(Of Integer)
        Get
            Dim selIds As New List(Of Integer)
            Dim checkedItems As CheckedListBox.CheckedItemCollection = chklstDollarVolumes.CheckedItems

            If checkedItems IsNot Nothing Then
                If checkedItems.Count > 0 Then
                    For Each item In checkedItems
                        selIds.Add(item.Code)
                    Next
                End If

            End If

            Return selIds
        End Get
    End Property

    Public ReadOnly Property SelectedNumberOfUnitIds() As List(Of Integer)
        Get
            Dim selIds As New List(Of Integer)
            Dim checkedItems As CheckedListBox.CheckedItemCollection = chklstNumberOfUnits.CheckedItems

            If checkedItems IsNot Nothing Then
                If checkedItems.Count > 0 Then
                    For Each item In checkedItems
                        selIds.Add(item.Code)
                    Next
                End If

            End If

            Return selIds
        End Get
    End Property


    Private Sub ucHbaProfileSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One client serves all five lookups. Each lookup is a separate call, made every time the
        ' control loads.
        Dim client As New WebAPIClient()
        ' Entries with Code of 0 or less are dropped before binding, so they can never be checked
        ' or returned by SelectedMembershipTypeIds.
        chklstMembershipTypes.DataSource = client.HbaProfile.GetMembershipTypes.Where(Function(x) x.Code > 0).ToList
        chklstMembershipTypes.DisplayMember = "Descr"
        ' ValueMember and DisplayMember name properties on the bound items. The Selected
        ' properties read Code directly from each item, not through ValueMember.
        chklstMembershipTypes.ValueMember = "Code"

        ' For string codes, only entries whose Code is an empty string are dropped.
        chklstBusinessActivities.DataSource = client.HbaProfile.GetBusinessActivities.Where(Function(x) x.Code <> "").ToList
        chklstBusinessActivities.DisplayMember = "Descr"
        chklstBusinessActivities.ValueMember = "Code"

        chklstMembershipStatus.DataSource = client.HbaProfile.GetMembershipStatuses.Where(Function(x) x.Code > 0).ToList
        chklstMembershipStatus.DisplayMember = "Descr"
        chklstMembershipStatus.ValueMember = "Code"

        chklstDollarVolumes.DataSource = client.HbaProfile.GetDollarVolumes.Where(Function(x) x.Code > 0).ToList
        chklstDollarVolumes.DisplayMember = "Descr"
        chklstDollarVolumes.ValueMember = "Code"

        chklstNumberOfUnits.DataSource = client.HbaProfile.GetNumberOfUnits.Where(Function(x) x.Code > 0).ToList
        chklstNumberOfUnits.DisplayMember = "Descr"
        chklstNumberOfUnits.ValueMember = "Code"
    End Sub
End Class
