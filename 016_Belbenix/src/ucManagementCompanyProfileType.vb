Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BelreNo
Imports SyvaLio

''' <summary>
''' Profile-type control for a management company: its apartment-association record
''' (WC_VertAptAssoc_ProfileType_ManagementCompany, edited in the grid) and the units of the properties
''' it manages (ProfileRelations of type Managed_Property), split into member and non-member units.
''' Loads in the background like ucOwnersProfileType and raises ProfileVerticalUserControlGetDataComplete.
''' </summary>
Public Class ucManagementCompanyProfileType
    Implements Belbenix.IProfileTypeUserControl

    Private mint_ProfileID As Integer = 0
    Private mbool_IsDataLoaded As Boolean = False
    Private mobj_VertAptAssoc_ProfileType_ManagementCompany As TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany = Nothing
    Private mbool_MembersExist As Boolean = False
    Private mbool_NonMembersExist As Boolean = False
    Private mint_TotalMemberUnits As Integer = 0
    Private mint_TotalNonMemberUnits As Integer = 0

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged
    Public Event ProfileVerticalUserControlGetDataComplete(sender As Object)

    Public Sub New(ByVal profileId As Integer)
        InitializeComponent()
        mint_ProfileID = profileId
    End Sub

    Public Sub New(ByVal vertAptAssoc_ProfileType_ManagementCompany As TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany)
        InitializeComponent()
        mint_ProfileID = vertAptAssoc_ProfileType_ManagementCompany.ProfileId
        mobj_VertAptAssoc_ProfileType_ManagementCompany = vertAptAssoc_ProfileType_ManagementCompany
    End Sub

    Public Property ProfileId() As Integer Implements IProfileVerticalUserControl.ProfileId
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Public ReadOnly Property VertAptAssoc_ProfileType_ManagementCompany() As TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany
        Get
            Return mobj_VertAptAssoc_ProfileType_ManagementCompany
        End Get
    End Property

    Public ReadOnly Property MembersExist() As Boolean
        Get
            Return mbool_MembersExist
        End Get
    End Property

    Public ReadOnly Property NonMembersExist() As Boolean
        Get
            Return mbool_NonMembersExist
        End Get
    End Property

    Public ReadOnly Property TotalMemberUnits() As Integer
        Get
            Return mint_TotalMemberUnits
        End Get
    End Property

    Public ReadOnly Property TotalNonMemberUnits() As Integer
        Get
            Return mint_TotalNonMemberUnits
        End Get
    End Property

    Public ReadOnly Property IsDirty As Boolean Implements IProfileVerticalUserControl.IsDirty
        Get
            Return mobj_VertAptAssoc_ProfileType_ManagementCompany IsNot Nothing AndAlso mobj_VertAptAssoc_ProfileType_ManagementCompany.ObjectCollectionState <> TeltaTia.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
        End Get
    End Property

    Public Sub GetData() Implements IProfileVerticalUserControl.GetData
        If mbool_IsDataLoaded Then Exit Sub
        Dim backgroundWorker As New BackgroundWorker
        AddHandler backgroundWorker.DoWork, AddressOf GetDataDoWork
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf GetDataCompleted
        backgroundWorker.RunWorkerAsync()
    End Sub

    Private Sub GetDataDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        If mobj_VertAptAssoc_ProfileType_ManagementCompany Is Nothing AndAlso mint_ProfileID > 0 Then
            Using apiClient As New WebAPIClient
                e.Result = apiClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.GetByProfileId(mint_ProfileID)
            End Using
        End If
        GetMemberAndNonMemberTotalUnitsData()
    End Sub

    Private Sub GetDataCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        Try
            If e.Error IsNot Nothing Then Throw e.Error
            If mobj_VertAptAssoc_ProfileType_ManagementCompany Is Nothing Then
                mobj_VertAptAssoc_ProfileType_ManagementCompany = TryCast(e.Result, TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany)
                If mobj_VertAptAssoc_ProfileType_ManagementCompany IsNot Nothing AndAlso mobj_VertAptAssoc_ProfileType_ManagementCompany.Id <= 0 Then mobj_VertAptAssoc_ProfileType_ManagementCompany = Nothing
                If mobj_VertAptAssoc_ProfileType_ManagementCompany Is Nothing Then
                    mobj_VertAptAssoc_ProfileType_ManagementCompany = New TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany()
                    mobj_VertAptAssoc_ProfileType_ManagementCompany.ProfileId = mint_ProfileID
                Else
                    mobj_VertAptAssoc_ProfileType_ManagementCompany.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                End If
            End If
            If Not mobj_VertAptAssoc_ProfileType_ManagementCompany.TotalUnitsInPortfolioOverridden Then
                mobj_VertAptAssoc_ProfileType_ManagementCompany.TotalUnitsInPortfolio = mint_TotalMemberUnits + mint_TotalNonMemberUnits
            End If
            pgProfileType.SelectedObject = mobj_VertAptAssoc_ProfileType_ManagementCompany
            PopulateMemberNonMemberTotalUnitsLabels()
            mbool_IsDataLoaded = True
            RaiseEvent ProfileVerticalUserControlGetDataComplete(Me)
        Finally
            DirectCast(sender, BackgroundWorker).Dispose()
        End Try
    End Sub

    Public Sub RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData
        GetMemberAndNonMemberTotalUnitsData()
        PopulateMemberNonMemberTotalUnitsLabels()
    End Sub

    ''' <summary>Sums the units of the managed properties, split by whether the property is a member.</summary>
    Private Sub GetMemberAndNonMemberTotalUnitsData()
        Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            Dim cmd As New SqlCommand("SELECT ISNULL(SUM(CASE WHEN Profile_View.Profile_Member = 0 THEN 0 ELSE ISNULL(Profile_View.Profile_NumberOfUnits, 0) END), 0), " & _
                                      "ISNULL(SUM(CASE WHEN Profile_View.Profile_Member = 1 THEN 0 ELSE ISNULL(Profile_View.Profile_NumberOfUnits, 0) END), 0) " & _
                                      "FROM ProfileRelations LEFT OUTER JOIN Profile_View ON Profile_View.Profile_ProfileID = ProfileRelations.RelProfileId " & _
                                      "WHERE ProfileRelations.ProfileID = @ProfileID AND ProfileRelations.RelationTypeId = @RelationTypeId", cn)
            cmd.Parameters.AddWithValue("@ProfileID", mint_ProfileID)
            cmd.Parameters.AddWithValue("@RelationTypeId", CInt(WC_EnumHelper.WC_ProfileRelationType.Managed_Property))
            cn.Open()
            Using reader As SqlDataReader = cmd.ExecuteReader
                If reader.Read Then
                    mint_TotalMemberUnits = CInt(reader(0))
                    mint_TotalNonMemberUnits = CInt(reader(1))
                End If
            End Using
        End Using
        mbool_MembersExist = mint_TotalMemberUnits > 0
        mbool_NonMembersExist = mint_TotalNonMemberUnits > 0
    End Sub

    Private Sub PopulateMemberNonMemberTotalUnitsLabels()
        lblNumberUnitsMemberValue.Text = "Member units: " & If(mbool_MembersExist, mint_TotalMemberUnits.ToString, "[None]")
        lblNumberUnitsNonMemberValue.Text = "Non-member units: " & If(mbool_NonMembersExist, mint_TotalNonMemberUnits.ToString, "[None]")
    End Sub

    Private Sub pgProfileType_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles pgProfileType.PropertyValueChanged
        RaiseEvent ProfileVerticalUserControlPropertyValueChanged(Me, New IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventArgs(e.ChangedItem.Label))
    End Sub

    Public Sub Save() Implements IProfileVerticalUserControl.Save
        If mobj_VertAptAssoc_ProfileType_ManagementCompany Is Nothing Then Exit Sub
        Using apiClient As New WebAPIClient
            If mobj_VertAptAssoc_ProfileType_ManagementCompany.Id <= 0 Then
                mobj_VertAptAssoc_ProfileType_ManagementCompany.Id = apiClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.Post(mobj_VertAptAssoc_ProfileType_ManagementCompany)
            Else
                apiClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.Put(mobj_VertAptAssoc_ProfileType_ManagementCompany.Id, mobj_VertAptAssoc_ProfileType_ManagementCompany)
            End If
        End Using
        mobj_VertAptAssoc_ProfileType_ManagementCompany.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
    End Sub

End Class
