' Edits the individual-specific details of a profile: a nickname, the date the individual entered
' the industry, and two checked lists that link the individual to profile designations and to
' other associations. GetData fetches the individual record and both lookup lists through
' WebAPIClient, then ticks each list item that has a stored link and keeps that link's ID in the
' item's ObjectData. The Load handler runs GetData before CreateBindings, because the bindings
' attach to whichever individual object exists at that moment. Mouse clicks toggle items and
' adjust the in-memory link collections. Save rebuilds both collections from the check states,
' tags each link Added, Modified or Removed, inserts or updates the individual, and then snapshots
' the values so IsDirty reads False.
Imports TeltaTia
Imports BelreNo
Imports SyvaLio
Public Class ucIndividualsProfileType
    Implements IProfileTypeUserControl

    ''' <summary>
    ''' Profile the individual belongs to; -1 from the parameterless constructor, and copied onto
    ''' the individual by CreateNewIndividual and by Save.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Set only after GetData finishes without error, so later calls return at once and a failed
    ''' load is tried again on the next call.
    ''' </summary>
    Dim mbool_IsDataLoaded = False
    ''' <summary>
    ''' Individual record shown and edited; stays Nothing after the profile-ID constructor until
    ''' GetData fetches or creates it, and serves as the data source for the bindings and both link
    ''' collections.
    ''' </summary>
    Dim mobj_VertAptAssoc_ProfileType_Individual As WC_VertAptAssoc_ProfileType_Individual = Nothing

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged


    ''' <summary>
    ''' Starts with a fresh individual whose ProfileID is -1, so GetData neither fetches one (the
    ''' object is already set) nor replaces it (its ProfileID is not 0).
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        '-----------------------------------------------
        ' Set the default property values of the class.
        mint_ProfileID = -1
        ' mint_ProfileID must already be -1 here because CreateNewIndividual copies it onto the
        ' new object.
        mobj_VertAptAssoc_ProfileType_Individual = CreateNewIndividual()

    End Sub
    ''' <summary>
    ''' Leaves the individual as Nothing so that GetData looks it up by this profile ID; a profile
    ''' ID of 0 skips the lookup and gets a new default individual instead.
    ''' </summary>
    Public Sub New(profileId As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        '-----------------------------------------------
        ' Set the default property values of the class.
        mint_ProfileID = profileId


    End Sub

    ''' <summary>
    ''' Setting this after GetData does not reload anything; it only changes the ProfileID that Save
    ''' writes onto the individual.
    ''' </summary>
    Public Property ProfileId As Integer Implements IProfileTypeUserControl.ProfileId
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a different object after Load leaves the nickname and date bindings attached to
    ''' the earlier object, since CreateBindings captured that instance.
    ''' </summary>
    Public Property VertAptAssoc_ProfileType_Individual() As WC_VertAptAssoc_ProfileType_Individual
        Get
            Return mobj_VertAptAssoc_ProfileType_Individual
        End Get
        Set(ByVal value As WC_VertAptAssoc_ProfileType_Individual)
            mobj_VertAptAssoc_ProfileType_Individual = value
        End Set
    End Property

    Public ReadOnly Property IsDirty As Boolean Implements IProfileTypeUserControl.IsDirty
        Get
            ' Compares current property values against the snapshot taken by
            ' SetCurrentObjectValuesAsObjectOriginalPropertyValues in GetData and Save; no
            ' snapshot is taken here for an individual made by CreateNewIndividual.
            Return VertAptAssoc_ProfileType_Individual.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges.Count > 0
        End Get
    End Property

    Public Sub GetData() Implements IProfileTypeUserControl.GetData
        Try
            ' Returning early preserves the user's check changes, which a second run would wipe by
            ' resetting ObjectData and rebinding both lists.
            If mbool_IsDataLoaded = True Then
                Exit Sub
            End If

            Using  objWebAPIClient As New WebAPIClient

                ' The lookup runs only when no object was supplied or created yet, and it finds
                ' the individual by its profile ID rather than its own ID.
                If mint_ProfileID <> 0 And mobj_VertAptAssoc_ProfileType_Individual Is Nothing Then
                    mobj_VertAptAssoc_ProfileType_Individual = objWebAPIClient.ProfileTypes.
                        VertAptAssoc_ProfileType_Individuals.GetByProfileID(mint_ProfileID)
                    If mobj_VertAptAssoc_ProfileType_Individual IsNot Nothing Then
                        ' Records the fetched values as the originals so IsDirty reports only
                        ' edits made after loading.
                        mobj_VertAptAssoc_ProfileType_Individual.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    End If
                End If

                ' A missing record, or one returned with ProfileID 0, is replaced by a new default
                ' individual, which Save inserts when its ID is 0 or less.
                If mobj_VertAptAssoc_ProfileType_Individual Is Nothing OrElse mobj_VertAptAssoc_ProfileType_Individual.ProfileID = 0 Then
                    mobj_VertAptAssoc_ProfileType_Individual = CreateNewIndividual()
                End If

                Dim lst_VertAptAssoc_ProfileDesignation As List(Of WC_VertAptAssoc_ProfileDesignation) =
                    objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileDesignations.GetAll

                ' ObjectData on each lookup item holds the ID of the individual's stored link row
                ' for that item, and 0 means no stored link; Save and the MouseDown handlers read
                ' it to choose Added, Modified or Removed.
                For Each objVertAptAssoc_ProfileDesignation As WC_VertAptAssoc_ProfileDesignation In lst_VertAptAssoc_ProfileDesignation
                    objVertAptAssoc_ProfileDesignation.ObjectData = 0
                Next
                ' DisplayMember and ValueMember name properties of the lookup objects, so the list
                ' shows the Designation text while each entry stays the whole lookup object that
                ' later casts rely on.
                chklstProfileDesignations.DataSource = lst_VertAptAssoc_ProfileDesignation
                chklstProfileDesignations.DisplayMember = "Designation"
                chklstProfileDesignations.ValueMember = "ID"

                ' Same preparation for other associations, shown by their Association text.
                Dim lst_VertAptAssoc_OtherAssociation As List(Of WC_VertAptAssoc_OtherAssociation) =
                objWebAPIClient.ProfileTypes.VertAptAssoc_OtherAssociations.GetAll

                For Each objVertAptAssoc_OtherAssociation As WC_VertAptAssoc_OtherAssociation In lst_VertAptAssoc_OtherAssociation
                    objVertAptAssoc_OtherAssociation.ObjectData = 0
                Next
                chklstOtherAssociations.DataSource = lst_VertAptAssoc_OtherAssociation
                chklstOtherAssociations.DisplayMember = "Association"
                chklstOtherAssociations.ValueMember = "ID"

                ' Matches every stored link to its lookup item by DesignationID with a nested
                ' scan. Example: a link with ID 17 and DesignationID 4 puts 17 into ObjectData of
                ' the item whose ID is 4 and ticks it; a link whose DesignationID matches no item
                ' is ignored.
                For Each objVertAptAssoc_ProfileType_Individual_Designation As WC_VertAptAssoc_ProfileType_Individual_Designation In
            mobj_VertAptAssoc_ProfileType_Individual.Designations

                    For intItemIndex As Integer = 0 To chklstProfileDesignations.Items.Count - 1
                        If CType(chklstProfileDesignations.Items(intItemIndex), WC_VertAptAssoc_ProfileDesignation).ID =
                        objVertAptAssoc_ProfileType_Individual_Designation.DesignationID Then
                            CType(chklstProfileDesignations.Items(intItemIndex), WC_VertAptAssoc_ProfileDesignation).ObjectData =
                            objVertAptAssoc_ProfileType_Individual_Designation.ID
                            chklstProfileDesignations.SetItemChecked(intItemIndex, True)
                        End If
                    Next

                Next

                ' Same matching for other-association links, keyed on OtherAssociationID.
                For Each objVertAptAssoc_ProfileType_Individual_OtherAssociation As WC_VertAptAssoc_ProfileType_Individual_OtherAssociation In
            mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations

                    For intItemIndex As Integer = 0 To chklstOtherAssociations.Items.Count - 1
                        If CType(chklstOtherAssociations.Items(intItemIndex), WC_VertAptAssoc_OtherAssociation).ID =
                        objVertAptAssoc_ProfileType_Individual_OtherAssociation.OtherAssociationID Then
                            CType(chklstOtherAssociations.Items(intItemIndex), WC_VertAptAssoc_OtherAssociation).ObjectData =
                            objVertAptAssoc_ProfileType_Individual_OtherAssociation.ID
                            chklstOtherAssociations.SetItemChecked(intItemIndex, True)
                        End If
                    Next

                Next

            End Using

            mbool_IsDataLoaded = True

        Catch ex As Exception
            ' Errors are shown here and not rethrown, so the Load handler never receives them and
            ' mbool_IsDataLoaded stays False.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub RefreshDependentData() Implements IProfileTypeUserControl.RefreshDependentData

        Using objWebAPIClient As New WebAPIClient


        End Using

    End Sub

    ''' <summary>
    ''' The individual must already exist, so GetData has to run first; exceptions from the Web API
    ''' calls are not caught here and pass to the caller.
    ''' </summary>
    Public Sub Save() Implements IProfileTypeUserControl.Save

        Using  objWebAPIClient As New WebAPIClient

            ' Writes the control's current ProfileId onto the record, so a ProfileId set after
            ' loading is the one that gets saved.
            mobj_VertAptAssoc_ProfileType_Individual.ProfileID = mint_ProfileID

            Dim lst_WC_VertAptAssoc_ProfileType_Individual_Designation As _
                List(Of WC_VertAptAssoc_ProfileType_Individual_Designation) =
                New List(Of WC_VertAptAssoc_ProfileType_Individual_Designation)

            Dim int_ChkLst_ItemIndex As Integer = 0

            ' Builds the whole link list from check states and ObjectData. Example: checked with
            ' ObjectData 17 gives a Modified link with ID 17; checked with 0 gives an Added link
            ' with ID 0; unchecked with 23 gives a Removed link with ID 23; unchecked with 0 is
            ' left out.
            For int_ChkLst_ItemIndex = 0 To chklstProfileDesignations.Items.Count - 1

                If chklstProfileDesignations.GetItemChecked(int_ChkLst_ItemIndex) Then
                    Dim objWC_VertAptAssoc_ProfileType_Individual_Designation As WC_VertAptAssoc_ProfileType_Individual_Designation =
                        New WC_VertAptAssoc_ProfileType_Individual_Designation

                    ' Items holds plain Object values, so ObjectData and ID here are resolved by
                    ' late binding at run time.
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.ID =
                        chklstProfileDesignations.Items(int_ChkLst_ItemIndex).ObjectData
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.IndividualID = mobj_VertAptAssoc_ProfileType_Individual.ID
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.DesignationID =
                        chklstProfileDesignations.Items(int_ChkLst_ItemIndex).ID
                    If objWC_VertAptAssoc_ProfileType_Individual_Designation.ID <= 0 Then
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Else
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    End If
                    lst_WC_VertAptAssoc_ProfileType_Individual_Designation.Add(objWC_VertAptAssoc_ProfileType_Individual_Designation)
                Else
                    ' Only a link stored earlier (ObjectData above 0) needs a Removed entry; an
                    ' unchecked item that was never linked has nothing to delete.
                    If chklstProfileDesignations.Items(int_ChkLst_ItemIndex).ObjectData > 0 Then
                        Dim objWC_VertAptAssoc_ProfileType_Individual_Designation As WC_VertAptAssoc_ProfileType_Individual_Designation =
                            New WC_VertAptAssoc_ProfileType_Individual_Designation
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.ID =
                            chklstProfileDesignations.Items(int_ChkLst_ItemIndex).ObjectData
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.IndividualID = mobj_VertAptAssoc_ProfileType_Individual.ID
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.DesignationID =
                            chklstProfileDesignations.Items(int_ChkLst_ItemIndex).ID
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        lst_WC_VertAptAssoc_ProfileType_Individual_Designation.Add(objWC_VertAptAssoc_ProfileType_Individual_Designation)
                    End If
                End If

            Next

            Dim lst_WC_VertAptAssoc_ProfileType_Individual_OtherAssociation As _
                List(Of WC_VertAptAssoc_ProfileType_Individual_OtherAssociation) =
                New List(Of WC_VertAptAssoc_ProfileType_Individual_OtherAssociation)

            int_ChkLst_ItemIndex = 0
            ' Same three-way rule for other associations, keyed on OtherAssociationID.
            For int_ChkLst_ItemIndex = 0 To chklstOtherAssociations.Items.Count - 1

                If chklstOtherAssociations.GetItemChecked(int_ChkLst_ItemIndex) Then
                    Dim objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation As WC_VertAptAssoc_ProfileType_Individual_OtherAssociation =
                        New WC_VertAptAssoc_ProfileType_Individual_OtherAssociation
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ID =
                        chklstOtherAssociations.Items(int_ChkLst_ItemIndex).ObjectData
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.IndividualID = mobj_VertAptAssoc_ProfileType_Individual.ID
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.OtherAssociationID =
                        chklstOtherAssociations.Items(int_ChkLst_ItemIndex).ID
                    If objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ID <= 0 Then
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState =
                            WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Else
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState =
                            WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    End If
                    lst_WC_VertAptAssoc_ProfileType_Individual_OtherAssociation.
                    Add(objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation)
                Else
                    If chklstOtherAssociations.Items(int_ChkLst_ItemIndex).ObjectData > 0 Then
                        Dim objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation As WC_VertAptAssoc_ProfileType_Individual_OtherAssociation =
                            New WC_VertAptAssoc_ProfileType_Individual_OtherAssociation
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.IndividualID = mobj_VertAptAssoc_ProfileType_Individual.ID
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.OtherAssociationID =
                            chklstOtherAssociations.Items(int_ChkLst_ItemIndex).ID
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ID =
                            chklstOtherAssociations.Items(int_ChkLst_ItemIndex).ObjectData
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        lst_WC_VertAptAssoc_ProfileType_Individual_OtherAssociation.Add(objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation)
                    End If
                End If

            Next
            ' Replaces both collections outright, so whatever the MouseDown handlers placed in
            ' them is superseded by these rebuilt lists.
            mobj_VertAptAssoc_ProfileType_Individual.Designations = lst_WC_VertAptAssoc_ProfileType_Individual_Designation
            mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations = lst_WC_VertAptAssoc_ProfileType_Individual_OtherAssociation

            ' An ID of 0 or less marks a record never stored, so it is inserted; any positive ID
            ' is updated.
            If VertAptAssoc_ProfileType_Individual.ID <= 0 Then
                objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Individuals.Insert(VertAptAssoc_ProfileType_Individual)
            Else
                objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Individuals.Update(VertAptAssoc_ProfileType_Individual)
            End If

        End Using

        ' Reached only if Insert or Update did not throw; makes the saved values the new baseline
        ' so IsDirty reads False until the next edit.
        mobj_VertAptAssoc_ProfileType_Individual.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

    End Sub

    ''' <summary>
    ''' GetData must run first because it fills mobj_VertAptAssoc_ProfileType_Individual, the
    ''' instance CreateBindings binds to.
    ''' </summary>
    Private Sub ucPropertiesProfileType_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            GetData()
            CreateBindings()

        Catch ex As Exception
            ' GetData catches its own exceptions, so failures reaching this block come mainly from
            ' CreateBindings; each one is recorded through IG_Error with user, database, stack
            ' trace, inner exception and form name before being shown.
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Date.Now.ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace

            ig_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Defaults for a record not yet stored: today's date, an empty nickname, and the ProfileID
    ''' held at the moment of the call.
    ''' </summary>
    Private Function CreateNewIndividual() As WC_VertAptAssoc_ProfileType_Individual
        Dim objVertAptAssoc_ProfileType_Individual As New WC_VertAptAssoc_ProfileType_Individual
        objVertAptAssoc_ProfileType_Individual.DateEnteredIndustry = Date.Today
        objVertAptAssoc_ProfileType_Individual.NickName = ""
        objVertAptAssoc_ProfileType_Individual.ProfileID = mint_ProfileID
        Return objVertAptAssoc_ProfileType_Individual
    End Function

    Private Sub CreateBindings()


        ' OnPropertyChanged pushes each keystroke or date change straight into the object, so
        ' IsDirty reflects an edit before the control loses focus.
        txtNickName.DataBindings.Add("Text", mobj_VertAptAssoc_ProfileType_Individual, "NickName", True, DataSourceUpdateMode.OnPropertyChanged)
        dteDateEnteredIndustry.DataBindings.Add("Value", mobj_VertAptAssoc_ProfileType_Individual, "DateEnteredIndustry", True, DataSourceUpdateMode.OnPropertyChanged)


    End Sub

    ''' <summary>
    ''' Toggles the item on mouse down so a single click changes it, then mirrors the new state in
    ''' the individual's Designations collection.
    ''' </summary>
    Private Sub chklstProfileDesignations_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles chklstProfileDesignations.MouseDown
        ' IndexFromPoint returns -1 when the click is not on an item, and the next test skips that
        ' case.
        Dim intItemIndex As Integer = chklstProfileDesignations.IndexFromPoint(e.Location)
        If intItemIndex >= 0 Then
            chklstProfileDesignations.SetItemChecked(intItemIndex, Not chklstProfileDesignations.GetItemChecked(intItemIndex))
            ' Where is deferred: its source sequence is fixed here, but matching runs each time
            ' the result is enumerated, including in the loop below that reassigns Designations.
            Dim lstWC_VertAptAssoc_ProfileType_Individual_Designations As IEnumerable(Of WC_VertAptAssoc_ProfileType_Individual_Designation) =
                mobj_VertAptAssoc_ProfileType_Individual.Designations.Where(Function(x) x.DesignationID =
               CType(chklstProfileDesignations.Items(intItemIndex), WC_VertAptAssoc_ProfileDesignation).ID)
            If chklstProfileDesignations.GetItemChecked(intItemIndex) Then
                Dim objWC_VertAptAssoc_ProfileType_Individual_Designation =
                lstWC_VertAptAssoc_ProfileType_Individual_Designations.FirstOrDefault
                ' No link yet, so one is built from the item's ObjectData: Added when it is 0
                ' (never stored), Modified when it carries a stored link ID, then appended with
                ' Concat.
                If objWC_VertAptAssoc_ProfileType_Individual_Designation Is Nothing Then
                    objWC_VertAptAssoc_ProfileType_Individual_Designation = New WC_VertAptAssoc_ProfileType_Individual_Designation
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.ID =
                    chklstProfileDesignations.Items(intItemIndex).ObjectData
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.IndividualID = mobj_VertAptAssoc_ProfileType_Individual.ID
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.DesignationID =
                    chklstProfileDesignations.Items(intItemIndex).ID
                    If objWC_VertAptAssoc_ProfileType_Individual_Designation.ID <= 0 Then
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Else
                        objWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    End If
                    mobj_VertAptAssoc_ProfileType_Individual.Designations = mobj_VertAptAssoc_ProfileType_Individual.Designations.Concat(
                        {objWC_VertAptAssoc_ProfileType_Individual_Designation})
                Else
                    ' An existing link is marked Modified again, which also undoes a Removed mark
                    ' left by an earlier uncheck.
                    objWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                End If
            Else
                ' Unchecking drops links that were never stored (ID 0 or less) from the
                ' collection, but only marks stored ones Removed so the deletion is sent on save.
                For Each objtWC_VertAptAssoc_ProfileType_Individual_Designation As WC_VertAptAssoc_ProfileType_Individual_Designation In lstWC_VertAptAssoc_ProfileType_Individual_Designations
                    If objtWC_VertAptAssoc_ProfileType_Individual_Designation.ID <= 0 Then
                        mobj_VertAptAssoc_ProfileType_Individual.Designations = mobj_VertAptAssoc_ProfileType_Individual.Designations.Except(
                        {objtWC_VertAptAssoc_ProfileType_Individual_Designation})
                    Else
                        objtWC_VertAptAssoc_ProfileType_Individual_Designation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                    End If
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the designation handler for other associations, matching links on OtherAssociationID
    ''' against the clicked item's ID.
    ''' </summary>
    Private Sub chklstOtherAssociations_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles chklstOtherAssociations.MouseDown
        Dim intItemIndex As Integer = chklstOtherAssociations.IndexFromPoint(e.Location)
        If intItemIndex >= 0 Then
            chklstOtherAssociations.SetItemChecked(intItemIndex, Not chklstOtherAssociations.GetItemChecked(intItemIndex))
            Dim lstWC_VertAptAssoc_ProfileType_Individual_OtherAssociations As IEnumerable(Of WC_VertAptAssoc_ProfileType_Individual_OtherAssociation) =
                mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations.Where(Function(x) x.OtherAssociationID =
               CType(chklstOtherAssociations.Items(intItemIndex), WC_VertAptAssoc_OtherAssociation).ID)
            If chklstOtherAssociations.GetItemChecked(intItemIndex) Then
                Dim objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation =
                lstWC_VertAptAssoc_ProfileType_Individual_OtherAssociations.FirstOrDefault
                If objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation Is Nothing Then
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation = New WC_VertAptAssoc_ProfileType_Individual_OtherAssociation
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ID =
                    chklstOtherAssociations.Items(intItemIndex).ObjectData
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.IndividualID = mobj_VertAptAssoc_ProfileType_Individual.ID
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.OtherAssociationID =
                    chklstOtherAssociations.Items(intItemIndex).ID
                    If objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ID <= 0 Then
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Else
                        objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    End If
                    mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations = mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations.Concat(
                        {objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation})
                Else
                    objWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                End If
            Else
                ' Same split as for designations: unstored links leave the collection, stored ones
                ' are marked Removed.
                For Each objtWC_VertAptAssoc_ProfileType_Individual_OtherAssociation As WC_VertAptAssoc_ProfileType_Individual_OtherAssociation In lstWC_VertAptAssoc_ProfileType_Individual_OtherAssociations
                    If objtWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ID <= 0 Then
                        mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations = mobj_VertAptAssoc_ProfileType_Individual.OtherAssociations.Except(
                        {objtWC_VertAptAssoc_ProfileType_Individual_OtherAssociation})
                    Else
                        objtWC_VertAptAssoc_ProfileType_Individual_OtherAssociation.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                    End If
                Next
            End If

        End If
    End Sub

End Class
