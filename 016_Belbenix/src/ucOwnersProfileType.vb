' Loads, shows and saves the owner record for one profile ID, and ties its properties to a status
' drop-down, an override check box and a total-units box through Windows Forms data binding.
' Loading runs on a BackgroundWorker. The worker fetches the owner record, the status list and
' related profiles through WebAPIClient, and sums member and non-member units with a direct SQL
' query. The completion handler then reads those results by position, binds the controls and
' raises the completion event. IsDirty compares live values with original ones, and Save posts or
' puts the record and then marks its current values as original.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports BelreNo
Imports TeltaTia
Imports SyvaLio.WebAPIClient
Imports SyvaLio

''' <summary>
''' This control binds object properties of the <seealso cref="WC_VertAptAssoc_ProfileType_Owner"/> to its databound control properties.
''' </summary>
Public Class ucOwnersProfileType

    Implements Belbenix.IProfileTypeUserControl

    ''' <summary>
    ''' A value of -1 marks an owner not yet saved, and Save posts whenever it sees -1.
    ''' GetDataCompleted fetches a stored record only when this is nonzero and no owner object is
    ''' held.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Set once the completion handler has bound the controls; GetData then returns early, so
    ''' bindings are not added a second time.
    ''' </summary>
    Private mbool_IsDataLoaded = False
    ''' <summary>
    ''' Nothing until loaded when the control is built from a profile ID alone; every binding added
    ''' in GetDataCompleted targets this object.
    ''' </summary>
    Private mobj_VertAptAssoc_ProfileType_Owner As WelviNo.WC_VertAptAssoc_ProfileType_Owner = Nothing

    ''' <summary>
    ''' Filled by GetMemberAndNonMemberTotalUnitsData from the unit sums and read through the
    ''' MembersExist and NonMembersExist properties.
    ''' </summary>
    Private mbool_MembersExist As Integer = 0
    Private mbool_NonMembersExist As Integer = 0
    ''' <summary>
    ''' Sums from the SQL query; while the override is off, their total becomes
    ''' TotalUnitsInPortfolio.
    ''' </summary>
    Private mint_TotalMemberUnits As Integer = 0
    Private mint_TotalNonMemberUnits As Integer = 0

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged

#Disable Warning BC40006
    Public Event ProfileVerticalUserControlGetDataComplete(sender As Object)
#Enable Warning BC40006

    ' Holds all the property profiles this owner is associated with
    Private ownedPropertyProfiles As New List(Of WC_Profile)

    ''' <summary>
    ''' Builds a control for a new owner, with ID -1 and a fresh owner object, so GetDataCompleted
    ''' keeps that object and Save posts it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mint_ProfileID = -1
        mobj_VertAptAssoc_ProfileType_Owner = CreateNewOwner()

    End Sub

    ''' <summary>
    ''' Leaves the owner object Nothing, so GetDataCompleted takes the record fetched for this ID,
    ''' or creates one if no record with a positive Id exists.
    ''' </summary>
    Public Sub New(ByVal profileId As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mint_ProfileID = profileId

    End Sub

    ''' <summary>
    ''' Takes an existing owner object; because it is not Nothing, GetDataCompleted binds to it
    ''' instead of replacing it with the fetched record.
    ''' </summary>
    Public Sub New(ByVal vertAptAssoc_ProfileType_Owner As WelviNo.WC_VertAptAssoc_ProfileType_Owner)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mint_ProfileID = vertAptAssoc_ProfileType_Owner.ProfileId
        Me.mobj_VertAptAssoc_ProfileType_Owner = vertAptAssoc_ProfileType_Owner

    End Sub

    Public Property ProfileId() As Integer Implements IProfileVerticalUserControl.ProfileId
        Get
            Return Me.mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ProfileID = value
        End Set
    End Property

    Public ReadOnly Property VertAptAssoc_ProfileType_Owner() As WelviNo.WC_VertAptAssoc_ProfileType_Owner
        Get
            Return Me.mobj_VertAptAssoc_ProfileType_Owner
        End Get
    End Property

    Public ReadOnly Property MembersExist As Boolean
        Get
            Return mbool_MembersExist
        End Get
    End Property

    Public ReadOnly Property NonMembersExist As Boolean
        Get
            Return mbool_NonMembersExist
        End Get
    End Property

    Public ReadOnly Property TotalMemberUnits As Integer
        Get
            Return mint_TotalMemberUnits
        End Get
    End Property

    Public ReadOnly Property TotalNonMemberUnits As Integer
        Get
            Return mint_TotalNonMemberUnits
        End Get
    End Property

    ''' <summary>
    ''' Example: if the focused NumericUpDown shows 150 while the original TotalUnitsInPortfolio is
    ''' 120, the first check returns True before the owner object is consulted.
    ''' </summary>
    Public ReadOnly Property IsDirty As Boolean Implements IProfileVerticalUserControl.IsDirty
        Get

            ' Only the focused text or numeric box is checked. Its bound control property is
            ' compared with the owner's stored original value for the bound member, so an edit the
            ' binding has not yet written back still counts.
            If TypeOf Me.ActiveControl Is TextBox OrElse TypeOf Me.ActiveControl Is NumericUpDown Then
                For Each binding As System.Windows.Forms.Binding In Me.ActiveControl.DataBindings
                    Dim pProperty = Me.ActiveControl.GetType.GetProperty(binding.PropertyName)
                    If pProperty.GetValue(Me.ActiveControl, Nothing) <> Me.VertAptAssoc_ProfileType_Owner.GetObjectPropertyOriginalValue(binding.BindingMemberInfo.BindingMember) Then
                        Return True
                    End If
                Next
            End If

            ' Past the focused-control check, the control is dirty only when the owner reports
            ' properties needing persistence whose values differ from their originals.
            If Me.VertAptAssoc_ProfileType_Owner IsNot Nothing Then
                If VertAptAssoc_ProfileType_Owner.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges.Count > 0 Then
                    'object property is not equal to stored property for database persistence
                    Return True
                End If

                Return False
            Else
                Return False
            End If

        End Get
    End Property

    ''' <summary>
    ''' Populates the entire user control with the entries for the specified <paramref name="ProfileId"/>, or generic data if the <paramref name="ProfileId"/>= Nothing
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetData() Implements IProfileVerticalUserControl.GetData

        ' A second call after loading does nothing, which also keeps the drop-down from getting a
        ' second SelectedValue binding.
        If mbool_IsDataLoaded = True Then
            Exit Sub
        End If

        'Fired to the host form can handle threading
        GetDataAsync()

    End Sub

    ''' <summary>
    ''' DoWork runs on a pool thread, so all work on controls is left to the completion handler.
    ''' </summary>
    Private Sub GetDataAsync()
        Dim backgroundWorker As New BackgroundWorker

        AddHandler backgroundWorker.DoWork, AddressOf GetDataDoWork
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf GetDataCompleted

        backgroundWorker.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Results go into an ArrayList whose positions the completion handler reads by index: 0 owner,
    ''' 1 status types, 2 related profiles, 3 and 4 member and non-member units, 5 and 6 the two
    ''' exist flags.
    ''' </summary>
    Private Sub GetDataDoWork(sender As Object, e As DoWorkEventArgs)

        Dim oResults As New ArrayList


        Using apiClient As New WebAPIClient

            Dim objVertAptAssoc_ProfileType_Owner As WelviNo.WC_VertAptAssoc_ProfileType_Owner = apiClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.GetByProfileId(mint_ProfileID)
            Dim ownerStatusTypes As List(Of WelviNo.WC_VertAptAssoc_OwnerStatusType) = apiClient.ProfileTypes.VertAptAssoc_OwnerStatusTypes.Get

            ' Add to the list all the property profiles this owner is associated with
            Dim relatedPropertyProfiles = apiClient.Profiles.GetRelatedProfiles(mint_ProfileID, 10)


            oResults.Add(objVertAptAssoc_ProfileType_Owner)
            oResults.Add(ownerStatusTypes)
            oResults.Add(relatedPropertyProfiles)

        End Using

        ' Runs on the worker thread after the API client is disposed; it writes the unit and exist
        ' fields directly, not only through the result list.
        GetMemberAndNonMemberTotalUnitsData()
        oResults.Add(mint_TotalMemberUnits)
        oResults.Add(mint_TotalNonMemberUnits)
        oResults.Add(mbool_MembersExist)
        oResults.Add(mbool_NonMembersExist)

        e.Result = oResults

    End Sub

    ''' <summary>
    ''' Order matters here: the owner object must be settled before any binding is added, and
    ''' TotalUnitsInPortfolio is computed before the numeric box is bound, so the box first shows
    ''' the computed value.
    ''' </summary>
    Private Sub GetDataCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)

        Try

            Dim isNewOwner As Boolean = False

            If mint_ProfileID <> 0 And mobj_VertAptAssoc_ProfileType_Owner Is Nothing Then 'values save to the database

                mobj_VertAptAssoc_ProfileType_Owner = e.Result(0)
                ' A fetched record whose Id is 0 or less counts as absent and falls through to
                ' CreateNewOwner below.
                If mobj_VertAptAssoc_ProfileType_Owner IsNot Nothing AndAlso mobj_VertAptAssoc_ProfileType_Owner.Id <= 0 Then
                    mobj_VertAptAssoc_ProfileType_Owner = Nothing
                End If

                ' Snapshots the fetched values as originals so IsDirty starts out False.
                If mobj_VertAptAssoc_ProfileType_Owner IsNot Nothing Then mobj_VertAptAssoc_ProfileType_Owner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

            End If

            ' Reached for a new-owner control, for a profile ID of 0, or when no stored record
            ' exists. isNewOwner then keeps the computed total from being marked as original.
            If Me.mobj_VertAptAssoc_ProfileType_Owner Is Nothing Then
                Me.mobj_VertAptAssoc_ProfileType_Owner = CreateNewOwner()
                isNewOwner = True
            End If

            ' Related property profiles
            ownedPropertyProfiles = e.Result(2)

            ' Only positions 3 and 4 are read back; MembersExist and NonMembersExist come from the
            ' fields the worker already set.
            mint_TotalMemberUnits = e.Result(3)
            mint_TotalNonMemberUnits = e.Result(4)

            PopulateMemberNonMemberTotalUnitsLabels()

            'bind checkbox to total num portfolio owned boxes
            If chkOverride.DataBindings("Checked") Is Nothing Then chkOverride.DataBindings.Add("Checked", mobj_VertAptAssoc_ProfileType_Owner, "TotalUnitsInPortfolioOverridden", True, DataSourceUpdateMode.OnPropertyChanged)

            'bind total num portfolio owned boxe to owner totalunitsinportfolio
            If Not mobj_VertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverridden Then
                ' Example: 120 member units and 30 non-member units give a portfolio total of 150.
                mobj_VertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolio = TotalMemberUnits + TotalNonMemberUnits
                ' For a stored owner the derived total is accepted as original, so loading alone
                ' does not make the control dirty.
                If Not isNewOwner Then
                    mobj_VertAptAssoc_ProfileType_Owner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                End If
            End If
            ' Guarded so a repeated run does not add a second Value binding.
            If numTotalUnitsOwned.DataBindings("Value") Is Nothing Then numTotalUnitsOwned.DataBindings.Add("Value", mobj_VertAptAssoc_ProfileType_Owner, "TotalUnitsInPortfolio", True, DataSourceUpdateMode.OnPropertyChanged)

            'ddlOwnerStatusType
            Dim xOwnerStatusTypes As List(Of WelviNo.WC_VertAptAssoc_OwnerStatusType) = e.Result(1)
            ' DataSource, DisplayMember and ValueMember are set before SelectedValue is bound, so
            ' the owner's OwnerStatusTypeId can be matched against the Id values.
            ddlOwnerStatusType.DataSource = xOwnerStatusTypes
            ddlOwnerStatusType.DisplayMember = "Name"
            ddlOwnerStatusType.ValueMember = "Id"
            ddlOwnerStatusType.DataBindings.Add("SelectedValue", mobj_VertAptAssoc_ProfileType_Owner, "OwnerStatusTypeId", True, DataSourceUpdateMode.OnPropertyChanged)

            mbool_IsDataLoaded = True

            ' Tells listening hosts that the owner object is settled and the bindings are in
            ' place.
            RaiseEvent ProfileVerticalUserControlGetDataComplete(Me)

        Catch ex As Exception
            Throw ex
        Finally
            ' The worker is disposed here on every path, including after a rethrow.
            If sender IsNot Nothing AndAlso TypeOf (sender) Is BackgroundWorker Then
                Try
                    DirectCast(sender, BackgroundWorker).Dispose()
                Catch dex As Exception
                    'nothing to do here as it just means the background worker was already succcess fully disposed elsewhere
                End Try
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Re-runs the unit query on the calling thread and refreshes the labels; TotalUnitsInPortfolio
    ''' is left unchanged.
    ''' </summary>
    Public Sub RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData
        GetMemberAndNonMemberTotalUnitsData()
        PopulateMemberNonMemberTotalUnitsLabels()
    End Sub

    ''' <summary>
    ''' Loads the member and non-member unit totals of the related properties
    ''' </summary>
    Private Sub GetMemberAndNonMemberTotalUnitsData()

        Dim oDb As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)

        ' Each profile related through ProfileRelations with RelationTypeId 9 adds its unit count,
        ' with null counted as 0, to the member sum when Profile_Member is 1 and to the non-member
        ' sum when it is 0. A null Profile_Member fails both CASE tests, so its units land in both
        ' sums. A relation with no Profile_View row adds 0.
        Dim oCmd As New SqlCommand
        'use ProfileRelations view & parent profileid
        Dim xSql As XElement = <xml>
                                   ;with tmp_Data as (
select 
TotalUnits = isnull(Profile_View.Profile_NumberOfUnits, 0)
, MemberUnits = CASE WHEN Profile_View.Profile_Member = 0 THEN 0 ELSE isnull(Profile_View.Profile_NumberOfUnits, 0) END
, NonMemberUnits = CASE WHEN Profile_View.Profile_Member = 1 THEN 0 ELSE isnull(Profile_View.Profile_NumberOfUnits, 0) END

from ProfileRelations 
LEFT OUTER JOIN Profile_View on Profile_View.Profile_ProfileID = ProfileRelations.RelProfileId 
 Where ProfileRelations.ProfileID = [[profileid]] 
 and ProfileRelations.RelationTypeId = 9
 )

 Select TotalUnits = ISNULL(Sum(TotalUnits), 0), MemberUnits = ISNULL(SUM(MemberUnits), 0), NonMemberUnits = ISNULL(SUM(NonMemberUnits), 0) From tmp_Data
                               </xml>

        Dim xml As XElement = xSql
        ' The query text lives in an XML literal; Value yields that text, and the [[profileid]]
        ' placeholder becomes a real SQL parameter.
        Dim strSql As String = xml.Value.Replace("[[profileid]]", "@profileid")

        oCmd.CommandText = strSql
        oCmd.Parameters.AddWithValue("@profileid", mint_ProfileID)
        oCmd.Connection = oDb
        oDb.Open()

        Dim reader As SqlDataReader = oCmd.ExecuteReader

        ' An aggregate without GROUP BY returns exactly one row. Columns 1 and 2 are read, and
        ' column 0, the overall total, is ignored.
        Do While reader.Read = True
            mint_TotalMemberUnits = reader.GetInt32(1)
            mint_TotalNonMemberUnits = reader.GetInt32(2)
        Loop
        reader.Close()

        oDb.Close()

        ' Example: sums of 0 and 45 set MembersExist to False and NonMembersExist to True.
        If mint_TotalMemberUnits > 0 Then
            mbool_MembersExist = True
        Else
            mbool_MembersExist = False
        End If

        If mint_TotalNonMemberUnits > 0 Then
            mbool_NonMembersExist = True
        Else
            mbool_NonMembersExist = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the member and non-member labels, or if neither exist, sets to the default "none"
    ''' </summary>
    Private Sub PopulateMemberNonMemberTotalUnitsLabels()

        ' A zero sum shows "[None]" with the label disabled instead of showing 0.
        If MembersExist Then
            lblNumberUnitsMemberValue.Text = TotalMemberUnits.ToString
            lblNumberUnitsMemberValue.Enabled = True
        Else
            lblNumberUnitsMemberValue.Text = "[None]"
            lblNumberUnitsMemberValue.Enabled = False
        End If

        If NonMembersExist Then
            lblNumberUnitsNonMemberValue.Text = TotalNonMemberUnits.ToString
            lblNumberUnitsNonMemberValue.Enabled = True
        Else
            lblNumberUnitsNonMemberValue.Text = "[None]"
            lblNumberUnitsNonMemberValue.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Looks up the stored record again, instead of relying on the in-memory Id, to choose between
    ''' insert and update.
    ''' </summary>
    Public Sub Save() Implements IProfileVerticalUserControl.Save


        Using apiClient As New WebAPIClient
            Dim objVertAptAssoc_ProfileType_Owner As WelviNo.WC_VertAptAssoc_ProfileType_Owner = apiClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.GetByProfileId(Me.ProfileId)
            If objVertAptAssoc_ProfileType_Owner IsNot Nothing AndAlso objVertAptAssoc_ProfileType_Owner.Id <= 0 Then
                objVertAptAssoc_ProfileType_Owner = Nothing
            End If

            ' Posts when the control was built for a new owner or when no record with a positive
            ' Id is stored; the value Post returns is kept as the object's Id.
            If ProfileId = -1 OrElse objVertAptAssoc_ProfileType_Owner Is Nothing Then
                Me.mobj_VertAptAssoc_ProfileType_Owner.Id = apiClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.Post(Me.mobj_VertAptAssoc_ProfileType_Owner)
            Else
                apiClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.Put(Me.mobj_VertAptAssoc_ProfileType_Owner.Id, Me.mobj_VertAptAssoc_ProfileType_Owner)
            End If
        End Using

        ' Marks the saved values as originals, so IsDirty returns False until the next edit.
        Me.mobj_VertAptAssoc_ProfileType_Owner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

    End Sub

    ''' <summary>
    ''' Errors raised while starting the load are recorded through IG_Error, with user, database and
    ''' form names, and then shown to the user.
    ''' </summary>
    Private Sub ucOwnersProfileType_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call GetData()
        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Creates intial instance of an owner
    ''' </summary>
    ''' <returns>WC_VertAptAssoc_ProfileType_Owner</returns>
    Private Function CreateNewOwner() As WelviNo.WC_VertAptAssoc_ProfileType_Owner
        ' ProfileId is copied from the field, so it is -1 when the default constructor calls this;
        ' status type Id 1 and override off are the starting values.
        Dim objVertAptAssoc_ProfileType_Owner As New WelviNo.WC_VertAptAssoc_ProfileType_Owner
        objVertAptAssoc_ProfileType_Owner.ProfileId = mint_ProfileID
        objVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverridden = False
        objVertAptAssoc_ProfileType_Owner.OwnerStatusTypeId = 1
        Return objVertAptAssoc_ProfileType_Owner
    End Function

    ''' <summary>
    ''' Since this event also runs on change, this function will also run when the form loads.  Do not attempt to put form load code here because it will not run at this point. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub chkOverride_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverride.CheckedChanged

        ' Also fires when the Checked binding sets the box during load, so whether the numeric box
        ' is editable follows the stored override flag.
        If chkOverride.Checked Then
            numTotalUnitsOwned.Enabled = True
            numTotalUnitsOwned.ReadOnly = False
        Else
            numTotalUnitsOwned.Enabled = False
            numTotalUnitsOwned.ReadOnly = True
        End If

    End Sub

    ''' <summary>
    ''' Unlike CheckedChanged, Click is not raised by the binding during load, so only a user's
    ''' toggle resets the total. On unchecking, the computed sum goes into the box and its Value
    ''' binding carries it to TotalUnitsInPortfolio.
    ''' </summary>
    Private Sub chkOverride_Click(sender As Object, e As EventArgs) Handles chkOverride.Click
        If chkOverride.Checked Then
            numTotalUnitsOwned.Enabled = True
            numTotalUnitsOwned.ReadOnly = False
        Else
            numTotalUnitsOwned.Value = TotalMemberUnits + TotalNonMemberUnits
            numTotalUnitsOwned.Enabled = False
            numTotalUnitsOwned.ReadOnly = True
        End If
    End Sub

End Class
