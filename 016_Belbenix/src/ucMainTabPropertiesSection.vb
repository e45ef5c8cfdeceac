' Shows a property record's unit count and its linked owner and management-company profiles as one
' section of a profile's main tab. The constructor stores the record and both profile lists, and
' the Load handler then binds the unit count to the record and sets each link's text and state
' from its list's size. Clicking a link either opens the single linked profile or switches the
' parent form's tabs when there are several. IsDirty compares the focused edit control with the
' record's original values.
Imports System.Reflection
Imports TeltaTia

Public Class ucMainTabPropertiesSection
    Implements IProfileTypeUserControl
    ''' <summary>
    ''' Data source for the numUnits binding made in Load; ProfileId reads and writes straight
    ''' through it, so it must be set before either is used.
    ''' </summary>
    Private mobj_VertAptAssoc_ProfileType_Property As WelviNo.WC_VertAptAssoc_ProfileType_Property = Nothing
    Private mobj_OwnerProfiles As List(Of WC_Profile) = Nothing
    Private mobj_ManagementCompanyProfiles As List(Of WC_Profile) = Nothing

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged
    Public ReadOnly Property VertAptAssoc_ProfileType_Property() As WelviNo.WC_VertAptAssoc_ProfileType_Property
        Get
            Return mobj_VertAptAssoc_ProfileType_Property
        End Get
    End Property
    Public ReadOnly Property OwnerProfiles As List(Of WC_Profile)
        Get
            Return mobj_OwnerProfiles
        End Get
    End Property
    Public ReadOnly Property ManagementCompanyProfiles As List(Of WC_Profile)
        Get
            Return mobj_ManagementCompanyProfiles
        End Get
    End Property
    Public ReadOnly Property IsDirty As Boolean Implements IProfileVerticalUserControl.IsDirty
        Get
            If TypeOf (Me.ActiveControl) Is TextBox OrElse TypeOf (Me.ActiveControl) Is NumericUpDown Then
                ' Each binding's PropertyName (for example "Value" on numUnits) is read from the
                ' control by reflection and compared with the original value of its bound member
                ' (for example NumberOfUnits); the first difference returns True.
                For Each objBindings As Binding In Me.ActiveControl.DataBindings
                    Dim objCtlPropertyInfo As PropertyInfo = Me.ActiveControl.GetType().GetProperty(objBindings.PropertyName)
                    If objCtlPropertyInfo.GetValue(Me.ActiveControl, Nothing) <> VertAptAssoc_ProfileType_Property.GetObjectPropertyOriginalValue(objBindings.BindingMemberInfo.BindingMember) Then
                        Return True
                    End If
                Next
            End If
            ' Also reached when the focused control is not a TextBox or NumericUpDown, so edits
            ' left in unfocused controls are not counted.
            Return False
        End Get
    End Property
    Public Property ProfileId As Integer Implements IProfileVerticalUserControl.ProfileId
        Get
            Return VertAptAssoc_ProfileType_Property.ProfileId
        End Get
        Set(ByVal value As Integer)
            VertAptAssoc_ProfileType_Property.ProfileId = value
        End Set
    End Property

#Region "Constructors and Destructors"
    ''' <summary>
    ''' Load reads both lists and binds to the record, so passing Nothing for any of them makes Load
    ''' throw.
    ''' </summary>
    Public Sub New(ByRef vertAptAssoc_ProfileType_Property As WelviNo.WC_VertAptAssoc_ProfileType_Property, ownerProfiles As List(Of WC_Profile), managementCompanyProfiles As List(Of WC_Profile))

        InitializeComponent()

        mobj_VertAptAssoc_ProfileType_Property = vertAptAssoc_ProfileType_Property
        mobj_OwnerProfiles = ownerProfiles
        mobj_ManagementCompanyProfiles = managementCompanyProfiles

    End Sub

#End Region
    Private Sub ucMainTabPropertiesSection_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The final True turns on formatting, and OnPropertyChanged pushes each change of
        ' numUnits.Value into NumberOfUnits at once rather than on validation.
        numUnits.DataBindings.Add("Value", mobj_VertAptAssoc_ProfileType_Property, "NumberOfUnits", True, DataSourceUpdateMode.OnPropertyChanged)

        ' A count of 0 shows "[None]" and disables the link so it cannot be clicked, 1 shows that
        ' profile's ReportName, and 2 or more shows "[Multiple]".
        If mobj_OwnerProfiles.Count = 0 Then
            lnkOwner.Text = "[None]"
            lnkOwner.Enabled = False
        ElseIf mobj_OwnerProfiles.Count = 1 Then
            lnkOwner.Text = mobj_OwnerProfiles.First().ReportName
            lnkOwner.Enabled = True
        Else
            lnkOwner.Text = "[Multiple]"
            lnkOwner.Enabled = True
        End If

        ' Same three cases as the owner link, applied to the management-company list.
        If mobj_ManagementCompanyProfiles.Count = 0 Then
            lnkManagementCompany.Text = "[None]"
            lnkManagementCompany.Enabled = False
        ElseIf mobj_ManagementCompanyProfiles.Count = 1 Then
            lnkManagementCompany.Text = mobj_ManagementCompanyProfiles.First().ReportName
            lnkManagementCompany.Enabled = True
        Else
            lnkManagementCompany.Text = "[Multiple]"
            lnkManagementCompany.Enabled = True
        End If

    End Sub

    Private Sub lnkOwner_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOwner.LinkClicked
        ' With one owner, IG_Profile opens that profile; with several, ParentForm must be a
        ' frmProfilesMain, as CType throws InvalidCastException otherwise; with none nothing
        ' happens.
        If mobj_OwnerProfiles.Count = 1 Then
            Dim objIG_Profile As IG_Profile = New IG_Profile
            objIG_Profile.AddProfileToProfileMainForm(mobj_OwnerProfiles.First().ProfileId, True, -1)

            objIG_Profile = Nothing
        ElseIf mobj_OwnerProfiles.Count > 1 Then
            CType(Me.ParentForm, frmProfilesMain).TabControl1.SelectedIndex = 5
        End If
    End Sub

    ''' <summary>
    ''' Mirrors lnkOwner_LinkClicked, using the management-company list.
    ''' </summary>
    Private Sub lnkManagementCompany_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkManagementCompany.LinkClicked
        If mobj_ManagementCompanyProfiles.Count = 1 Then
            Dim objIG_Profile As IG_Profile = New IG_Profile
            objIG_Profile.AddProfileToProfileMainForm(mobj_ManagementCompanyProfiles.First().ProfileId, True, -1)
            objIG_Profile = Nothing
        ElseIf mobj_ManagementCompanyProfiles.Count > 1 Then
            CType(Me.ParentForm, frmProfilesMain).TabControl1.SelectedIndex = 5
        End If
    End Sub

    Private Sub Save() Implements IProfileVerticalUserControl.Save

    End Sub

    Private Sub GetData() Implements IProfileVerticalUserControl.GetData

    End Sub

    Private Sub RefreshDependentData() Implements IProfileVerticalUserControl.RefreshDependentData

    End Sub
End Class
