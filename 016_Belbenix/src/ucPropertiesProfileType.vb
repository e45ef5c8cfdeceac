' Loads and edits one property profile's apartment-association record, along with the profiles
' that own it and the ones that manage it. GetData starts a BackgroundWorker. Its GetDataDoWork
' runs two ProfileRelations queries through GetRelatedProfileIDs, then asks the web API for the
' record and the related profiles, and returns a three-slot ArrayList. GetDataCompleted reads
' those slots in the same order, fills the two labels and the property grid, and raises
' ProfileVerticalUserControlGetDataComplete. Grid edits set the dirty flag. Save posts the record
' if it has no Id yet and puts it otherwise. The loaded flag makes GetData a one-time load until
' RefreshDependentData clears it.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BelreNo
Imports SyvaLio

''' <summary>
''' Profile-type control for a property: its apartment-association record
''' (WC_VertAptAssoc_ProfileType_Property, edited in the grid), and the profiles that own it
''' (ProfileRelations of type 9, as ucOwnersProfileType counts them) and manage it (Managed_Property).
''' Loads in the background and raises ProfileVerticalUserControlGetDataComplete.
''' </summary>
Public Class ucPropertiesProfileType
    Implements Belbenix.IProfileTypeUserControl

    ''' <summary>
    ''' Relation type ID that selects owners from ProfileRelations. Management companies use the
    ''' Managed_Property enum value instead, so the two lists come from two separate queries.
    ''' </summary>
    Private Const mint_OwnsPropertyRelationTypeId As Integer = 9

    ''' <summary>
    ''' When this is zero or less, GetDataDoWork asks the API for neither the record nor the related
    ''' profiles, so both lists load empty.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Set only at the end of a successful GetDataCompleted. GetData returns at once while it is
    ''' True, and RefreshDependentData clears it.
    ''' </summary>
    Private mbool_IsDataLoaded As Boolean = False
    ''' <summary>
    ''' Set by any grid edit and cleared only after Save's API call returns, so a Post or Put that
    ''' throws leaves it True.
    ''' </summary>
    Private mbool_IsDirty As Boolean = False
    ''' <summary>
    ''' The object the grid edits. It stays Nothing until loaded unless the record constructor
    ''' supplied it. Once set it is never reloaded, because GetDataCompleted fills it only while it
    ''' is Nothing.
    ''' </summary>
    Private mobj_VertAptAssoc_ProfileType_Property As WelviNo.WC_VertAptAssoc_ProfileType_Property = Nothing
    ''' <summary>
    ''' Starts empty so OwnerProfiles never returns Nothing before the first load. GetDataCompleted
    ''' replaces this list instead of filling it, so a reference taken earlier keeps the old
    ''' contents; the same holds for the management list below.
    ''' </summary>
    Private mobj_OwnerProfiles As New List(Of TeltaTia.WC_Profile)
    Private mobj_ManagementCompanyProfiles As New List(Of TeltaTia.WC_Profile)

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged
    Public Event ProfileVerticalUserControlGetDataComplete(sender As Object)

    Public Sub New(ByVal profileId As Integer)
        InitializeComponent()
        mint_ProfileID = profileId
    End Sub

    ''' <summary>
    ''' The record must not be Nothing, since its ProfileId is read at once. Because the record is
    ''' already set, GetDataDoWork skips the record request and loads only the owner and manager
    ''' lists.
    ''' </summary>
    Public Sub New(ByVal vertAptAssoc_ProfileType_Property As WelviNo.WC_VertAptAssoc_ProfileType_Property)
        InitializeComponent()
        mint_ProfileID = vertAptAssoc_ProfileType_Property.ProfileId
        mobj_VertAptAssoc_ProfileType_Property = vertAptAssoc_ProfileType_Property
    End Sub

    ''' <summary>
    ''' Setting a new ID does not clear the loaded flag, so the new ID is used only by a load
    ''' started through RefreshDependentData.
    ''' </summary>
    Public Property ProfileId() As Integer Implements IProfileVerticalUserControl.ProfileId
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Public ReadOnly Property VertAptAssoc_ProfileType_Property() As WelviNo.WC_VertAptAssoc_ProfileType_Property
        Get
            Return mobj_VertAptAssoc_ProfileType_Property
        End Get
    End Property

    Public ReadOnly Property OwnerProfiles() As List(Of TeltaTia.WC_Profile)
        Get
            Return mobj_OwnerProfiles
        End Get
    End Property

    Public ReadOnly Property ManagementCompanyProfiles() As List(Of TeltaTia.WC_Profile)
        Get
            Return mobj_ManagementCompanyProfiles
        End Get
    End Property

    Public ReadOnly Property IsDirty As Boolean Implements IProfileVerticalUserControl.IsDirty
        Get
            Return mbool_IsDirty
        End Get
    End Property

    Public Sub GetData() Implements IProfileVerticalUserControl.GetData
        If mbool_IsDataLoaded Then Exit Sub
        ' The worker is disposed in GetDataCompleted's Finally block, not here, because it must
        ' live until RunWorkerCompleted fires.
        Dim backgroundWorker As New BackgroundWorker
        AddHandler backgroundWorker.DoWork, AddressOf GetDataDoWork
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf GetDataCompleted
        backgroundWorker.RunWorkerAsync()
    End Sub

    ''' <summary>The IDs of the profiles related to this property by the given relation type (they hold the relation).</summary>
    Private Function GetRelatedProfileIDs(ByVal RelationTypeId As Integer) As List(Of Integer)
        Dim lst As New List(Of Integer)
        Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            ' The property sits on the RelProfileID side, so the ProfileID column yields the
            ' profiles that hold the relation toward it.
            Dim cmd As New SqlCommand("SELECT ProfileID FROM ProfileRelations WHERE RelProfileID = @ProfileID AND RelationTypeId = @RelationTypeId", cn)
            cmd.Parameters.AddWithValue("@ProfileID", mint_ProfileID)
            cmd.Parameters.AddWithValue("@RelationTypeId", RelationTypeId)
            cn.Open()
            Using reader As SqlDataReader = cmd.ExecuteReader
                While reader.Read
                    ' Null IDs are skipped. Duplicate rows are kept, which only repeats entries
                    ' used by the Contains checks in GetDataDoWork and adds nothing to the
                    ' filtered lists.
                    If Not IsDBNull(reader(0)) Then lst.Add(CInt(reader(0)))
                End While
            End Using
        End Using
        Return lst
    End Function

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. Results go back by position: slot 0 holds
    ''' the fetched record or Nothing, slot 1 the owners, slot 2 the management companies, matching
    ''' the indexes GetDataCompleted reads.
    ''' </summary>
    Private Sub GetDataDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim oResults As New ArrayList
        Dim lstOwnerIDs As List(Of Integer) = GetRelatedProfileIDs(mint_OwnsPropertyRelationTypeId)
        Dim lstManagerIDs As List(Of Integer) = GetRelatedProfileIDs(WC_EnumHelper.WC_ProfileRelationType.Managed_Property)
        Using apiClient As New WebAPIClient
            If mobj_VertAptAssoc_ProfileType_Property Is Nothing AndAlso mint_ProfileID > 0 Then
                oResults.Add(apiClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.GetByProfileId(mint_ProfileID))
            Else
                ' Nothing keeps the slot positions fixed when the record came from the constructor
                ' or the profile ID is not positive.
                oResults.Add(Nothing)
            End If
            Dim lstRelated As List(Of TeltaTia.WC_Profile) = If(mint_ProfileID > 0, apiClient.Profiles.GetRelatedProfiles(mint_ProfileID).ToList, New List(Of TeltaTia.WC_Profile))
            ' Both lists filter one related-profile set by the IDs from ProfileRelations. For
            ' example, related profiles 5, 7 and 9 with owner IDs {5, 9} and manager IDs {7} give
            ' owners [5, 9] and managers [7]. A profile whose ID is in both sets appears in both
            ' lists.
            oResults.Add(lstRelated.Where(Function(p) lstOwnerIDs.Contains(p.ProfileId)).ToList)
            oResults.Add(lstRelated.Where(Function(p) lstManagerIDs.Contains(p.ProfileId)).ToList)
        End Using
        e.Result = oResults
    End Sub

    Private Sub GetDataCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        Try
            ' A DoWork exception is rethrown here. It leaves the lists, labels, grid and loaded
            ' flag unchanged, and Finally still disposes the worker.
            If e.Error IsNot Nothing Then Throw e.Error
            Dim oResults As ArrayList = CType(e.Result, ArrayList)
            If mobj_VertAptAssoc_ProfileType_Property Is Nothing Then
                mobj_VertAptAssoc_ProfileType_Property = TryCast(oResults(0), WelviNo.WC_VertAptAssoc_ProfileType_Property)
                ' A record returned with Id zero or less counts as absent and is replaced by a new
                ' one carrying this profile's ID. The grid therefore always gets an object, and
                ' Save will Post it.
                If mobj_VertAptAssoc_ProfileType_Property IsNot Nothing AndAlso mobj_VertAptAssoc_ProfileType_Property.Id <= 0 Then mobj_VertAptAssoc_ProfileType_Property = Nothing
                If mobj_VertAptAssoc_ProfileType_Property Is Nothing Then
                    mobj_VertAptAssoc_ProfileType_Property = New WelviNo.WC_VertAptAssoc_ProfileType_Property()
                    mobj_VertAptAssoc_ProfileType_Property.ProfileId = mint_ProfileID
                End If
            End If
            mobj_OwnerProfiles = CType(oResults(1), List(Of TeltaTia.WC_Profile))
            mobj_ManagementCompanyProfiles = CType(oResults(2), List(Of TeltaTia.WC_Profile))
            ' The labels show the profile IDs joined by a comma and space, for example "Owners: 5,
            ' 9", or "[None]" when the list is empty.
            lblOwners.Text = "Owners: " & If(mobj_OwnerProfiles.Count = 0, "[None]", String.Join(", ", mobj_OwnerProfiles.Select(Function(p) p.ProfileId.ToString)))
            lblManagementCompanies.Text = "Management companies: " & If(mobj_ManagementCompanyProfiles.Count = 0, "[None]", String.Join(", ", mobj_ManagementCompanyProfiles.Select(Function(p) p.ProfileId.ToString)))
            pgProfileType.SelectedObject = mobj_VertAptAssoc_ProfileType_Property
            ' The flag and the event come last, so listeners find the lists, labels and grid
            ' already filled.
            mbool_IsDataLoaded = True
            RaiseEvent ProfileVerticalUserControlGetDataComplete(Me)
        Finally
            DirectCast(sender, BackgroundWorker).Dispose()
        End Try
    End Sub

    Public Sub RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData
        ' Clearing the flag makes GetData start a new worker. The record already held is kept;
        ' only the relation lists and labels are refreshed.
        mbool_IsDataLoaded = False
        GetData()
    End Sub

    Private Sub pgProfileType_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles pgProfileType.PropertyValueChanged
        ' The grid writes straight into the record object, so the change is already in what Save
        ' will send. This handler adds only the flag and the notification carrying the item's
        ' label.
        mbool_IsDirty = True
        RaiseEvent ProfileVerticalUserControlPropertyValueChanged(Me, New IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventArgs(e.ChangedItem.Label))
    End Sub

    Public Sub Save() Implements IProfileVerticalUserControl.Save
        ' When the ID constructor was used and no load has completed, the record is Nothing and
        ' Save does nothing.
        If mobj_VertAptAssoc_ProfileType_Property Is Nothing Then Exit Sub
        Using apiClient As New WebAPIClient
            If mobj_VertAptAssoc_ProfileType_Property.Id <= 0 Then
                ' The value Post returns becomes the Id, so the next Save takes the Put branch
                ' instead of creating a second record.
                mobj_VertAptAssoc_ProfileType_Property.Id = apiClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.Post(mobj_VertAptAssoc_ProfileType_Property)
            Else
                apiClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.Put(mobj_VertAptAssoc_ProfileType_Property.Id, mobj_VertAptAssoc_ProfileType_Property)
            End If
        End Using
        mbool_IsDirty = False
    End Sub

End Class
