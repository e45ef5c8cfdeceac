Imports SyvaLio

''' <summary>
''' The HBA tab of a profile: the profile's home builders association record (WC_HBAProfile, read and
''' written through the Web API's HbaProfile client) edited in the grid. A change raises
''' ProfileVerticalUserControlPropertyValueChanged so the profile screen enables Save; GetChangedProfileIds
''' tells the screen which profiles the save moves for the HBA export.
''' </summary>
Public Class ucHbaProfile
    Implements Belbenix.IProfileVerticalUserControl

    Private mint_ProfileID As Integer = 0
    Private mobj_HbaProfile As TeltaTia.Vertical.HBA.WC_HBAProfile = Nothing
    Private mbool_IsDirty As Boolean = False

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged

    Public Sub New(ByVal profileId As Integer)
        InitializeComponent()
        mint_ProfileID = profileId
    End Sub

    Public Property ProfileId() As Integer Implements IProfileVerticalUserControl.ProfileId
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            If value <> mint_ProfileID Then
                mint_ProfileID = value
                mobj_HbaProfile = Nothing
                mbool_IsDirty = False
            End If
        End Set
    End Property

    Public ReadOnly Property IsDirty As Boolean Implements IProfileVerticalUserControl.IsDirty
        Get
            Return mbool_IsDirty
        End Get
    End Property

    Public Sub GetData() Implements IProfileVerticalUserControl.GetData
        If mint_ProfileID <= 0 Then Exit Sub
        Using apiClient As New WebAPIClient
            mobj_HbaProfile = apiClient.HbaProfile.GetHbaProfile(mint_ProfileID)
        End Using
        mbool_IsDirty = False
        pgProfileType.SelectedObject = mobj_HbaProfile
    End Sub

    Public Sub RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData
        GetData()
    End Sub

    ''' <summary>The profiles whose HBA record has unsaved changes (this profile, or none).</summary>
    Public Function GetChangedProfileIds() As List(Of Integer)
        If Not mbool_IsDirty OrElse mint_ProfileID <= 0 Then Return New List(Of Integer)
        Return New List(Of Integer) From {mint_ProfileID}
    End Function

    Private Sub pgProfileType_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles pgProfileType.PropertyValueChanged
        mbool_IsDirty = True
        RaiseEvent ProfileVerticalUserControlPropertyValueChanged(Me, New IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventArgs(e.ChangedItem.Label))
    End Sub

    Public Sub Save() Implements IProfileVerticalUserControl.Save
        If mobj_HbaProfile Is Nothing OrElse Not mbool_IsDirty Then Exit Sub
        Using apiClient As New WebAPIClient
            apiClient.HbaProfile.Upsert(mobj_HbaProfile)
        End Using
        mbool_IsDirty = False
    End Sub

End Class
